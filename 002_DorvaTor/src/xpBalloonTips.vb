' Balloon tooltips are shown over Windows Forms controls through the Win32 tooltip control.
' xpBalloonTipManager keeps one xpBalloonTip per control in an xpBalloonTip_HashTable keyed by
' that control. It hides every tip when the form's message listener reports a move, and re-raises
' each tip's show, pop and link-click events with the control as argument. Each xpBalloonTip keeps
' its settings in fields until Show, which discards any earlier window, creates a fresh tooltip
' window, registers the control as a tracked tool, positions the balloon and activates it. Hide
' deactivates the tool and destroys the window, so settings changed between shows take effect on
' the next Show.
Imports System.Windows.Forms
Imports System.Runtime.InteropServices

Public Class xpBalloonTipManager

    ''' <summary>
    ''' Each of these events carries the control of the tip that raised it.
    ''' </summary>
    Public Event tipShow(ByVal iParent As Control)
    Public Event tipPop(ByVal iParent As Control)
    Public Event tipLinkClick(ByVal iParent As Control)

    ' Class Fields
    Private cFrmParent As Form
    ''' <summary>
    ''' Wraps the parent form; only its move event is handled here, and that handler hides every
    ''' registered tip.
    ''' </summary>
    Private WithEvents cTPMParentMesssages As toolTipParentMessages
    ''' <summary>
    ''' Keys are the controls passed to addBalloonTip, and each value is the tip built for that
    ''' control.
    ''' </summary>
    Private cBTHBalloonTips As xpBalloonTip_HashTable

    ' Read only properties
    Public ReadOnly Property parentForm() As Form
        Get
            Return (cFrmParent)
        End Get
    End Property

    Public ReadOnly Property balloonTips() As xpBalloonTip_HashTable
        Get
            Return cBTHBalloonTips
        End Get
    End Property


    ' Class constructors
    Public Sub New(ByVal iParentForm As Form)

        Me.cBTHBalloonTips = New xpBalloonTip_HashTable
        Me.cFrmParent = iParentForm
        Me.cTPMParentMesssages = New toolTipParentMessages(Me.cFrmParent)
    End Sub

    ' Class methods
    Public Sub addBalloonTip(ByVal iControl As Control)

        ' The tip is not returned to the caller; it is reached later through balloonTips with the
        ' control as key, e.g. balloonTips(TextBox1).Show().
        Dim pBTpCurTip As New xpBalloonTip(iControl)

        With pBTpCurTip

            ' Wiring the tip's events to private forwarders lets a caller subscribe once on the
            ' manager and still learn which control raised each event.
            AddHandler .tipShow, AddressOf Me.pBTpCurTip_tipShow
            AddHandler .tipPop, AddressOf Me.pBTpCurTip_tipPop
            AddHandler .tipLinkClick, AddressOf Me.pBTpCurTip_linkClick
        End With

        ' Hashtable.Add throws ArgumentException when the control is already a key, so each
        ' control can be added only once, and by then the handlers above are already attached.
        Me.balloonTips.add(iControl, pBTpCurTip)


    End Sub

    ''' <summary>
    ''' Looks up each key and hides its tip; Hide leaves the table unchanged, so the enumeration
    ''' stays valid, and a tip that was never shown still receives Hide.
    ''' </summary>
    Public Sub hideAllTips()

        Dim tipEnum As System.Collections.ICollection = Me.balloonTips.keys
        Dim tipIterator As System.Collections.IEnumerator = tipEnum.GetEnumerator


        While tipIterator.MoveNext

            Dim pBTpCurTip As xpBalloonTip = Me.balloonTips(tipIterator.Current)
            pBTpCurTip.Hide()

        End While
    End Sub

    'Class event handlers
    Private Sub cTPMParentMesssages_move() Handles cTPMParentMesssages.move

        'Note: The sample does not hide the tool-tip when the window is moved.
        '      This is how I would have it work
        Me.hideAllTips()

    End Sub
    Private Sub pBTpCurTip_tipShow(ByVal iParent As Control)

        RaiseEvent tipShow(iParent)

    End Sub


    Private Sub pBTpCurTip_tipPop(ByVal iParent As Control)

        RaiseEvent tipPop(iParent)

    End Sub

    Private Sub pBTpCurTip_linkClick(ByVal iParent As Control)

        RaiseEvent tipLinkClick(iParent)

    End Sub


End Class

''' <summary>
''' Typed wrapper over Hashtable that casts stored values back to xpBalloonTip.
''' </summary>
Public Class xpBalloonTip_HashTable


    Private cHteObjects As Hashtable
    Public Sub New()

        Me.cHteObjects = New Hashtable

    End Sub

    ''' <summary>
    ''' Reading a missing key yields Nothing, which CType passes through; assigning adds the key or
    ''' replaces its tip, whereas add throws on a duplicate.
    ''' </summary>
    Default Public Property item(ByVal iKey As Object) As xpBalloonTip

        Get
            item = CType(Me.cHteObjects.Item(iKey), xpBalloonTip)

        End Get

        Set(ByVal value As xpBalloonTip)
            Me.cHteObjects.Item(iKey) = value
        End Set
    End Property

    Public ReadOnly Property keys As System.Collections.ICollection

        Get
            Return (Me.cHteObjects.Keys)
        End Get

    End Property
    Public ReadOnly Property values() As System.Collections.ICollection

        Get
            Return (Me.cHteObjects.Values)
        End Get

    End Property

    Public Sub add(ByVal iKey As Object, ByVal iTip As xpBalloonTip)

        Me.cHteObjects.Add(iKey, iTip)
    End Sub

    Public Function contains(ByVal iKey As Object) As Boolean

        contains = Me.cHteObjects.Contains(iKey)

    End Function
    Public Sub remove(ByVal iKey As Object)
        Me.cHteObjects.Remove(iKey)
    End Sub
    Public Sub clear()
        Me.cHteObjects.Clear()
    End Sub

End Class

Public Class xpBalloonTip
    Implements IDisposable

    Enum BalloonPosition As Integer
        Absolute = 0
        Track = 1


    End Enum
    ''' <summary>
    ''' Window class name of the common-controls tooltip, used as ClassName when the message window
    ''' is created.
    ''' </summary>
    Private Const TOOLTIPS_CLASS As String = "tooltips_class32"
    Private Const WS_POPUP As Integer = &H80000000
    Private Const WM_USER As Integer = &H400 'hex value for 1024

    ''' <summary>
    ''' Passed to SetWindowPos to place the tip window above every non-topmost window.
    ''' </summary>
    Private ReadOnly HWND_TOPMOST As IntPtr = New IntPtr(-1)
    'SetWindowPos Flags
    Private Const SWP_NOMOVE As Integer = &H2
    Private Const SWP_NOSIZE As Integer = &H1
    Private Const SWP_NOZORDER As Integer = &H4
    Private Const SWP_NOACTIVATE As Integer = &H10
    'window styles
    Private Const TTS_NOPREFIX As Integer = &H2
    Private Const TTS_BALLOON As Integer = &H40

    Private Const TTS_CLOSE As Integer = &H80
    Private Const TTS_ALWAYSTIP As Integer = &H1
    'tooltip messages
    Private Const TTM_TRACKPOSITION As Integer = WM_USER + 18
    ''' <summary>
    ''' Tooltip messages are offsets from WM_USER, e.g. TTM_SETMAXTIPWIDTH = 1024 + 24 = 1048 and
    ''' TTM_ADDTOOL = 1024 + 50 = 1074.
    ''' </summary>
    Private Const TTM_SETMAXTIPWIDTH As Integer = WM_USER + 24
    Private Const TTM_TRACKACTIVATE As Integer = WM_USER + 17
    Private Const TTM_ADDTOOL As Integer = WM_USER + 50
    Private Const TTM_SETTITLE As Integer = WM_USER + 33
    Private Const TTM_SETTIPBKCOLOR As Integer = WM_USER + 19
    Private Const TTM_SETTIPTEXTCOLOR As Integer = WM_USER + 20
    Private Const TTM_RELAYEVENT As Integer = WM_USER + 7
    'tool info
    Private Const TTF_IDISHWND As Integer = &H1
    ''' <summary>
    ''' TTF_IDISHWND tells the control that uId holds a window handle, not an application id;
    ''' TTF_TRACK makes the tip appear only when activated by TTM_TRACKACTIVATE and placed by
    ''' TTM_TRACKPOSITION.
    ''' </summary>
    Private Const TTF_SUBCLASS As Integer = &H10
    Private Const TTF_TRACK As Integer = &H20
    Private Const TTF_ABSOLUTE As Integer = &H80    'position tool-tip using the coordinates supplied TTM_TRACKPOSITION message. The coordinates must be in screen coordinates.
    Private Const TTF_CENTERTIP As Integer = &H2   '  The tooltip appears below the  specified tool and is horizontally centered. 
    Private Const TTF_TRANSPARENT As Integer = &H100
    Private Const TTF_PARSELINKS As Integer = &H1000  'If the tool-tip control is a balloon tool-tip and the TTF_PARSELINKS flag has been  set, the tool-tip for the tool in which the link is contained parses  the associated text, split it at any white space, and then check the  text for links. When a link is present, it is colored and underlined to  indicate that it is a link


    ''' <summary>
    ''' Where the stem points relative to the control's client area; setBalloonPosition maps each
    ''' value to a screen point.
    ''' </summary>
    Enum BalloonAlignment
        TopLeft = 0
        TopMiddle = 1
        TopRight = 2
        LeftMiddle = 3
        RightMiddle = 4
        BottomLeft = 5
        BottomMiddle = 6
        BottomRight = 7
    End Enum

    ''' <summary>
    ''' Values go unchanged into wParam of TTM_SETTITLE, where they select the title icon: 0 none, 1
    ''' info, 2 warning, 3 error.
    ''' </summary>
    Enum TooltipIcon As Integer
        None = 0
        Info = 1
        Warning = 2
        [Error] = 3
    End Enum

    ''' <summary>
    ''' Field order matches the Win32 RECT; GetClientRect fills all four fields and ClientToScreen
    ''' reads the first two as a point.
    ''' </summary>
    Private Structure RECT
        Dim left As Integer
        Dim top As Integer
        Dim right As Integer
        Dim bottom As Integer
    End Structure

    ' In TOOLINFO.lpszText, VB.NET will not convert the string properly
    ' unless you specify the UnmanagedType for the field.
    <StructLayout(LayoutKind.Sequential)> _
    Private Structure TOOLINFO

        ''' <summary>
        ''' Set from Marshal.SizeOf in setupToolInfo so the control can tell which TOOLINFO layout
        ''' it receives.
        ''' </summary>
        Dim cbSize As Integer
        Dim uFlags As Integer
        Dim hwnd As IntPtr
        Dim uId As IntPtr
        Dim rect As RECT
        Dim hinst As IntPtr
        <MarshalAs(UnmanagedType.LPTStr)> Dim lpszText As String
        Dim lParam As UInteger
    End Structure

    Private WithEvents cTPMParentMessages As toolTipParentMessages


    ''' <summary>
    ''' Owns the tooltip control's window, whose handle exists only between createMsgTool and Hide.
    ''' </summary>
    Private cNWwTipMessages As NativeWindow

    Private cCtlParent As Control
    ''' <summary>
    ''' Rebuilt on every Show by setupToolInfo; display reuses it to address the same tool when
    ''' activating or deactivating.
    ''' </summary>
    Private cTIoInfo As TOOLINFO
    ''' <summary>
    ''' Maximum balloon width in pixels sent with TTM_SETMAXTIPWIDTH; longer text wraps onto more
    ''' lines.
    ''' </summary>
    Private cIntMaxWith As Integer
    Private cStrText As String
    Private cStrTitle As String
    Private cTTIIcon As TooltipIcon
    Private cBAtAlignment As BalloonAlignment
    Private cBlnAbsPos As Boolean
    Private cBlnCentreStem As Boolean
    Private cBlnParseLinks As Boolean
    Private cBlnCloseOnLinkClick As Boolean
    Private cClrBackColour As Color
    Private cClrTextColour As Color
    Private cObjTag As Object

    Private disposed As Boolean = False

    ' The tip belongs to one control: its window carries the tool, and the parent's messages
    ' (moves, clicks, tooltip notifications) show, pop and hide it.
    Public Sub New(ByVal iParent As Control)
        Me.cCtlParent = iParent
        Me.cNWwTipMessages = New NativeWindow
        Me.cTPMParentMessages = New toolTipParentMessages(iParent)
        ' No property sets this width, so every tip wraps at 250 pixels.
        Me.cIntMaxWith = 250
    End Sub

    ''' <summary>
    ''' Releases the native window through Hide; the object stays usable, and a later Show builds
    ''' the window again.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Me.Hide()


    End Sub
    ' Class properties
    Public Property title() As String

        Get
            Return (Me.cStrTitle)
        End Get
        Set(ByVal value As String)
            Me.cStrTitle = value
        End Set

    End Property

    Public Property titleIcon() As TooltipIcon

        Get
            Return (Me.cTTIIcon)
        End Get

        Set(ByVal value As TooltipIcon)
            Me.cTTIIcon = value
        End Set

    End Property

    Public Property text() As String

        Get
            Return (Me.cStrText)
        End Get

        Set(ByVal value As String)
            Me.cStrText = value
        End Set
    End Property

    Public Property parent() As Control

        Get
            Return (Me.cCtlParent)
        End Get

        Set(ByVal value As Control)
            Me.cCtlParent = value
        End Set
    End Property

    Public Property align() As BalloonAlignment

        Get
            Return (Me.cBAtAlignment)
        End Get

        Set(ByVal value As BalloonAlignment)
            Me.cBAtAlignment = value
        End Set

    End Property

    Public Property useAbsolutePositioning() As Boolean

        Get
            Return (Me.cBlnAbsPos)
        End Get

        Set(ByVal value As Boolean)
            Me.cBlnAbsPos = value
        End Set
    End Property

    Public Property centerStem() As Boolean

        Get
            Return (Me.cBlnCentreStem)
        End Get

        Set(ByVal value As Boolean)
            Me.cBlnCentreStem = value
        End Set

    End Property

    Public Property parseLinks() As Boolean

        Get
            Return (Me.cBlnParseLinks)
        End Get

        Set(ByVal value As Boolean)
            Me.cBlnParseLinks = value
        End Set
    End Property

    Public Property closeOnLinkClick() As Boolean

        Get
            Return (Me.cBlnCloseOnLinkClick)
        End Get

        Set(ByVal value As Boolean)
            Me.cBlnCloseOnLinkClick = value
        End Set

    End Property

    Public Property backColour() As Color

        Get
            Return (Me.cClrBackColour)
        End Get

        Set(ByVal value As Color)
            Me.cClrBackColour = value
            ' Sent at once to the current tooltip window; display resends both colours on each
            ' show, so a colour set before Show still applies.
            Me.setToolTipBackColor()
        End Set

    End Property

    Public Property textColour() As Color

        Get
            Return (Me.cClrTextColour)
        End Get

        Set(ByVal value As Color)
            Me.cClrTextColour = value
            ' As with backColour, display reapplies this value every time the tip is shown or
            ' hidden.
            Me.setToolTipTextColor()
        End Set

    End Property

    Public Property tag As Object

        Get
            Return (Me.cObjTag)
        End Get

        Set(ByVal value As Object)
            Me.cObjTag = value
        End Set

    End Property

    ' Class events
    Public Event tipShow(ByVal iParent As Control)
    Public Event tipPop(ByVal iParent As Control)
    Public Event tipLinkClick(ByVal iParent As Control)

    ' Class methods

    Private Sub setupToolInfo()

        Me.cTIoInfo = New TOOLINFO

        Me.cTIoInfo.cbSize = System.Runtime.InteropServices.Marshal.SizeOf(Me.cTIoInfo)
        ' Tracking means the tip appears only when this class activates and places it, not on
        ' hover; subclassing lets the control see the parent's mouse messages without
        ' TTM_RELAYEVENT.
        Me.cTIoInfo.uFlags = TTF_TRACK Or TTF_IDISHWND Or TTF_SUBCLASS
        If Me.cBlnParseLinks Then

            Me.cTIoInfo.uFlags = Me.cTIoInfo.uFlags Or TTF_PARSELINKS
        End If

        If Me.cBlnAbsPos Then

            Me.cTIoInfo.uFlags = Me.cTIoInfo.uFlags Or TTF_ABSOLUTE
        End If

        If Me.cBlnCentreStem Then

            Me.cTIoInfo.uFlags = Me.cTIoInfo.uFlags Or TTF_CENTERTIP

        End If
        ' The tooltip window's own handle serves as the tool id, matching TTF_IDISHWND, so
        ' createMsgTool must run before this method.
        Me.cTIoInfo.uId = Me.cNWwTipMessages.Handle
        ' lpszText is marshaled into a new unmanaged string each time the structure is copied to
        ' native memory.
        Me.cTIoInfo.lpszText = Me.cStrText
        ' The window that receives the tooltip's notifications.
        Me.cTIoInfo.hwnd = Me.cCtlParent.Handle

    End Sub

    Private Sub createMsgTool()

        'This function creates a dummy window to communicate with the tooltip control

        Dim pCtrParams As New CreateParams

        With pCtrParams

            .ClassName = TOOLTIPS_CLASS
            ' TTS_BALLOON gives the rounded shape with a stem, TTS_CLOSE a close button,
            ' TTS_ALWAYSTIP shows the tip even when the owner window is inactive, and TTS_NOPREFIX
            ' keeps ampersands in the text.
            .Style = WS_POPUP Or TTS_BALLOON Or TTS_ALWAYSTIP Or TTS_NOPREFIX Or TTS_CLOSE

        End With

        ' NativeWindow.CreateHandle creates the tooltip window itself and attaches this
        ' NativeWindow to it.
        Me.cNWwTipMessages.CreateHandle(pCtrParams)


    End Sub
    Private Sub createTool()

        'This function does 90% of the work in creating a balloon tool-tip

        Dim pIntPtr As IntPtr
        Dim pStrText As IntPtr
        Dim pIntParentWindowHandle As IntPtr
        pIntParentWindowHandle = Me.cCtlParent.Handle

        ' Reading Control.Handle creates the handle when needed, so this check fails only if no
        ' handle could be obtained, and the throw happens before any native memory is allocated.
        If pIntParentWindowHandle.Equals(IntPtr.Zero) Then

            Throw New Exception("The parent handle has not been set.")

        End If
        'Summary and remarks
        'CreateWindowEx function
        'http://msdn.microsoft.com/library/default.asp?url=/library/en-us/winui/winui/windowsuserinterface/windowing/windows/windowreference/windowfunctions/createwindowex.asp?frame=true
        Me.createMsgTool()
        ' setupToolInfo reads the handle created by the line above, so these two calls must stay
        ' in this order.
        Me.setupToolInfo()

        'A tool tip must be attached to a window
        ' function GetClientRect(hwnd as IntPtr, RECT rect)

        xpBalloonTip.GetClientRect(Me.cCtlParent.Handle, Me.cTIoInfo.rect)
        'Translates the tooltip coordinates to the screen position
        xpBalloonTip.ClientToScreen(Me.cCtlParent.Handle, Me.cTIoInfo.rect)

        'Summary and remarks
        'SetWindowPos function (Windows)
        'http://msdn.microsoft.com/library/default.asp?url=/library/en-us/winui/winui/windowsuserinterface/windowing/windows/windowreference/windowfunctions/setwindowpos.asp?frame=true

        xpBalloonTip.SetWindowPos(Me.cNWwTipMessages.Handle, Me.HWND_TOPMOST, 0, 0, 0, 0, SWP_NOMOVE Or SWP_NOSIZE Or _
                                   SWP_NOACTIVATE)

        'Summary and remarks
        'SendMessage function
        'http://msdn.microsoft.com/library/default.asp?url=/library/en-us/winui/winui/windowsuserinterface/windowing/windows/windowreference/windowfunctions/sendmessage.asp?frame=true
        'Notes:
        '   - Must use Marshal because of %TOOLINFO. Also requires a Type conversation.

        'convert tool info into pointer to pass the pointer
        pIntPtr = System.Runtime.InteropServices.Marshal.AllocHGlobal(System.Runtime.InteropServices.Marshal.SizeOf(Me.cTIoInfo))
        ' fDeleteOld is False because the block is freshly allocated; the lpszText copy made here
        ' is freed later by DestroyStructure.
        System.Runtime.InteropServices.Marshal.StructureToPtr(Me.cTIoInfo, pIntPtr, False)

        ' TTM_ADDTOOL registers the parent control as the tool of this tooltip window.
        xpBalloonTip.SendMessage(Me.cNWwTipMessages.Handle, Me.TTM_ADDTOOL, 0, pIntPtr)

        ' Reading the block back refreshes cTIoInfo from the native copy, including rect, which
        ' setBalloonPosition uses next.
        Me.cTIoInfo = CType(System.Runtime.InteropServices.Marshal.PtrToStructure(pIntPtr, GetType(TOOLINFO)), xpBalloonTip.TOOLINFO)

        'set the tool's max width in pixels
        xpBalloonTip.SendMessage(Me.cNWwTipMessages.Handle, Me.TTM_SETMAXTIPWIDTH, 0, New IntPtr(Me.cIntMaxWith))

        ' The title is marshaled in the platform's default character set, and the next message
        ' carries the icon number as wParam.
        pStrText = System.Runtime.InteropServices.Marshal.StringToHGlobalAuto(Me.cStrTitle)
        xpBalloonTip.SendMessage(Me.cNWwTipMessages.Handle, Me.TTM_SETTITLE, CType(Me.cTTIIcon, Integer), pStrText)
        ' rect holds the control's screen origin in left and top and its client size in right and
        ' bottom.
        Me.setBalloonPosition(Me.cTIoInfo.rect)

        ' Frees the lpszText string made by StructureToPtr before the block itself; the title
        ' buffer is freed last, after TTM_SETTITLE has returned.
        System.Runtime.InteropServices.Marshal.DestroyStructure(pIntPtr, GetType(TOOLINFO))
        System.Runtime.InteropServices.Marshal.FreeHGlobal(pIntPtr)
        System.Runtime.InteropServices.Marshal.FreeHGlobal(pStrText)

    End Sub
    Private Sub setBalloonPosition(ByVal rect As RECT)
        ''http://msdn.microsoft.com/library/default.asp?url=/library/en-us/winui/winui/windowsuserinterface/windowing/windows/windowreference/windowfunctions/sendmessage.asp

        'SendMessage(hwndTT, TTM_TRACKPOSITION, 0, (LPARAM)(DWORD)MAKELONG(x, y)); => on the parent LPARAM

        'The x-coordinate of the tooltip in screen coordinates is specified in the low-order word of 
        ' lParam, while the y-coordinate is specified in the high-order word.

        'Ensure that the coordinates specified by TTM_TRACKPOSITION are set while the mouse cursor 
        'is over or close to the tooltip’s associated tool; otherwise, it is likely that TTM_TRACKPOSITION 
        'will position the tooltip at an undesirable location.

        Dim pIntParam As Integer
        Dim pIntX As Integer, pIntY As Integer
        Dim pPtrIntParam As IntPtr

        ' GetClientRect gives left = top = 0 and right and bottom as client width and height;
        ' ClientToScreen converts only left and top to the screen origin. Adding right or bottom
        ' therefore moves by the full width or height. For example, a control at (100, 200) sized
        ' 80 x 20 gives TopMiddle (140, 200) and BottomRight (180, 220).
        Select Case Me.cBAtAlignment

            Case BalloonAlignment.TopLeft

                pIntX = rect.left
                pIntY = rect.top

            Case BalloonAlignment.TopMiddle

                ' Division binds before addition and yields a Double, so half the width is added
                ' to left; CInt rounds halves to even, e.g. 100 + 81 / 2 = 140.5 becomes 140.
                pIntX = CInt(rect.left + rect.right / 2)
                pIntY = rect.top


            Case BalloonAlignment.TopRight

                pIntX = rect.left + rect.right
                pIntY = rect.top

            Case BalloonAlignment.LeftMiddle

                pIntX = rect.left
                pIntY = CInt(rect.top + rect.bottom / 2)

            Case BalloonAlignment.RightMiddle

                pIntX = rect.left + rect.right
                pIntY = CInt(rect.top + rect.bottom / 2)

            Case BalloonAlignment.BottomLeft

                pIntX = rect.left
                pIntY = rect.top + rect.bottom

            Case BalloonAlignment.BottomMiddle

                pIntX = CInt(rect.left + rect.right / 2)
                pIntY = rect.top + rect.bottom

            Case BalloonAlignment.BottomRight

                pIntX = rect.left + rect.right
                pIntY = rect.top + rect.bottom

        End Select

        ' Packs x into the low 16 bits and y into the high 16 bits, e.g. (140, 200) becomes 200 *
        ' 65536 + 140 = 13107340. An alignment outside the enum leaves both at zero, which places
        ' the balloon at the screen's top-left corner.
        pIntParam = CInt(Me.makeLong(pIntX, pIntY))
        pPtrIntParam = New IntPtr(pIntParam)
        xpBalloonTip.SendMessage(Me.cNWwTipMessages.Handle, Me.TTM_TRACKPOSITION, 0, pPtrIntParam)

    End Sub


    Private Sub setToolTipBackColor()

        Dim pIntColour As Integer

        ' ToWin32 returns a COLORREF with red in the low byte, the form this message expects in
        ' wParam.
        pIntColour = ColorTranslator.ToWin32(Me.backColour)
        xpBalloonTip.SendMessage(Me.cNWwTipMessages.Handle, Me.TTM_SETTIPBKCOLOR, pIntColour, IntPtr.Zero)

    End Sub

    Private Sub setToolTipTextColor()

        Dim pIntColour As Integer

        pIntColour = ColorTranslator.ToWin32(Me.textColour)
        xpBalloonTip.SendMessage(Me.cNWwTipMessages.Handle, Me.TTM_SETTIPTEXTCOLOR, pIntColour, IntPtr.Zero)

    End Sub

    ''' <summary>
    ''' iShow becomes wParam of TTM_TRACKACTIVATE, where 0 deactivates the tool and any nonzero
    ''' value activates it; the TOOLINFO copy identifies which tool is meant.
    ''' </summary>
    Private Sub display(ByVal iShow As Integer)

        Dim pIntPtr As IntPtr
        pIntPtr = System.Runtime.InteropServices.Marshal.AllocHGlobal(System.Runtime.InteropServices.Marshal.SizeOf(Me.cTIoInfo))
        System.Runtime.InteropServices.Marshal.StructureToPtr(Me.cTIoInfo, pIntPtr, False)
        ' Colours are reapplied on every call, including hides, so values set while no window
        ' existed still reach the control.
        Me.setToolTipBackColor()
        Me.setToolTipTextColor()
        xpBalloonTip.SendMessage(Me.cNWwTipMessages.Handle, Me.TTM_TRACKACTIVATE, iShow, pIntPtr)
        System.Runtime.InteropServices.Marshal.DestroyStructure(pIntPtr, GetType(TOOLINFO))
        System.Runtime.InteropServices.Marshal.FreeHGlobal(pIntPtr)

    End Sub

    ''' <summary>
    ''' Both halves pass through loWord, so only their low 16 bits count, and a negative coordinate
    ''' keeps its 16-bit two's-complement form, e.g. x = -10 contributes 65526.
    ''' </summary>
    Private Function makeLong(ByVal iLow As Integer, ByVal iHigh As Integer) As Long


        makeLong = (Me.loWord(iLow) And 65535) Or (65536 * loWord(iHigh))


    End Function

    ''' <summary>
    ''' Sign-extends the low 16 bits: with bit 15 set, the upper bits become ones, so 65526 and -10
    ''' both give -10; otherwise the upper bits are cleared, so 70000 gives 4464.
    ''' </summary>
    Private Function loWord(ByVal iWord As Long) As Integer

        If (CBool(iWord And 32768)) Then

            ' Negative number
            loWord = CInt(iWord Or -65536)
        Else
            ' Positive number
            loWord = CInt(iWord And 65535)
        End If

    End Function
    ' Class methods
    Public Sub Hide()

        ' Deactivating before destroying removes the visible tip; DestroyHandle then releases the
        ' window, and the next Show creates a new one.
        Me.display(0)
        Me.cNWwTipMessages.DestroyHandle()

    End Sub

    Public Sub Show()

        ' Hiding first discards any window left by an earlier Show, so calling Show twice does not
        ' leave two tooltip windows.
        Me.Hide()
        Me.createTool()
        ' CInt(True) is -1 in Visual Basic, a nonzero wParam that activates tracking.
        Me.display(CInt(True))
    End Sub

    ' Class event handlers
    Private Sub cTPMParentMessages_show() Handles cTPMParentMessages.show

        ' Raised when the parent's message listener reports its show event; the manager forwards
        ' it to its own subscribers.
        RaiseEvent tipShow(Me.parent)

    End Sub

    Private Sub cTPMParentMessages_pop() Handles cTPMParentMessages.pop

        RaiseEvent tipPop(Me.parent)

    End Sub

    Private Sub cTPMParentMessages_linkClick() Handles cTPMParentMessages.linkClick

        ' When closeOnLinkClick is set, the window is already gone before tipLinkClick handlers
        ' run.
        If Me.closeOnLinkClick Then

            Me.Hide()
        End If

        RaiseEvent tipLinkClick(Me.parent)

    End Sub

    ''' <summary>
    ''' Moving the parent hides the tip, because the tracked position is a fixed screen point
    ''' computed at Show.
    ''' </summary>
    Private Sub cTPMParentMessages_move() Handles cTPMParentMessages.move

        Me.Hide()

    End Sub

    ''' <summary>
    ''' Any click reported for the parent also hides the tip.
    ''' </summary>
    Private Sub cTPMParentMessages_mouseClickEvent() Handles cTPMParentMessages.mouseClickEvent

        Me.Hide()

    End Sub

    ' External calls
    Private Declare Function SetWindowPos Lib "User32" (ByVal hWnd As IntPtr, ByVal hWndInsertAfter As IntPtr, _
                                                 ByVal X As Integer, ByVal Y As Integer, ByVal cx As Integer, _
                                                 ByVal cy As Integer, ByVal uFlags As Integer) As Integer

    ''' <summary>
    ''' ByRef lets the API fill the structure in place.
    ''' </summary>
    Private Declare Function GetClientRect Lib "User32" (ByVal hWnd As IntPtr, ByRef lpRect As RECT) As Integer

    ''' <summary>
    ''' ClientToScreen converts a point; passing the RECT by reference converts left and top in
    ''' place and leaves right and bottom untouched.
    ''' </summary>
    Private Declare Function ClientToScreen Lib "User32" (ByVal hWnd As IntPtr, ByRef lpRect As RECT) As Integer

    ''' <summary>
    ''' lParam is pointer-sized and carries either a structure address or a packed number such as
    ''' the tracked position.
    ''' </summary>
    Private Declare Function SendMessage Lib "User32" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As IntPtr) As Integer


End Class
