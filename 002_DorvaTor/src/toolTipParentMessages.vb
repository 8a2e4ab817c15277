Option Strict On
Option Explicit On

''' <summary>
''' Subclasses a parent control's window so that its messages can be watched and turned into .NET
''' events.
''' </summary>
Public Class toolTipParentMessages : Inherits NativeWindow

	' This code will allow the control to hook into WM_NOTIFY messages so the
	' associated messages can be parsed out for TTN_SHOW and TTN_POP events.

	Public Structure NMHDR
		''' <summary>
		''' The field order and types mirror the Win32 NMHDR header (sender window, id, notification
		''' code) so that GetLParam can marshal the structure correctly.
		''' </summary>
		Public hwndFrom As IntPtr
		Public idfrom As IntPtr
		Public code As Integer
	End Structure


	Public Event show()
	Public Event pop()
	Public Event linkClick()
	Public Event move()
	Public Event mouseClickEvent()


	Const WM_MOVE As Integer = &H3
	Const WM_NOTIFY As Integer = &H4E
	Const WM_LBUTTONUP As Integer = &H202
	Const WM_MBUTTONUP As Integer = &H208
	Const WM_RBUTTONUP As Integer = &H205
	Const WM_LBUTTONDBLCLK As Integer = &H203
	Const WM_MBUTTONDBLCLK As Integer = &H209
	Const WM_RBUTTONDBLCLK As Integer = &H206

	''' <summary>
	''' With TTN_FIRST at -520, the codes work out to TTN_SHOW = -521, TTN_POP = -522 and
	''' TTN_LINKCLICK = -523.
	''' </summary>
	Const TTN_FIRST As Integer = -520 - 0
	Const TTN_POP As Integer = TTN_FIRST - 2
	Const TTN_SHOW As Integer = TTN_FIRST - 1
	Const TTN_LINKCLICK As Integer = TTN_FIRST - 3

	Private cCtlParent As Windows.Forms.Control


	Public Sub New(ByVal iParent As Windows.Forms.Control)
		cCtlParent = iParent
		' The subclass follows the parent's handle lifecycle: it attaches when the handle is
		' created and releases when it is destroyed. If the parent's handle already exists at
		' construction, nothing is attached until the handle is recreated.
		AddHandler iParent.HandleCreated, New EventHandler(AddressOf OnHandleCreated)
		AddHandler iParent.HandleDestroyed, New EventHandler(AddressOf OnHandleDestroyed)
	End Sub

	Private Sub OnHandleCreated(ByVal sender As Object, ByVal e As EventArgs)
		AssignHandle(CType(sender, Windows.Forms.Control).Handle)
	End Sub

	Private Sub OnHandleDestroyed(ByVal sender As Object, ByVal e As EventArgs)
		ReleaseHandle()
	End Sub

       <System.Security.Permissions.PermissionSet(System.Security.Permissions.SecurityAction.Demand, Name:="FullTrust")> _
       Protected Overrides Sub WndProc(ByRef m As Windows.Forms.Message)

		Select Case m.Msg
			' Button-up and double-click messages for all three mouse buttons raise the same
			' event. Button-down messages raise nothing.
			Case WM_LBUTTONUP, WM_MBUTTONUP, WM_RBUTTONUP, WM_LBUTTONDBLCLK, WM_MBUTTONDBLCLK, WM_RBUTTONDBLCLK
				RaiseEvent mouseClickEvent()
			Case WM_MOVE
				RaiseEvent move()
			Case WM_NOTIFY
				' Only the code field of the header is examined. Any WM_NOTIFY carrying one of
				' these codes raises the matching event, whatever control sent it.
				Dim iNMHDR As NMHDR = CType(CType(m.GetLParam(GetType(NMHDR)), NMHDR), NMHDR)
				Select Case iNMHDR.code
					Case TTN_POP
						RaiseEvent pop()
					Case TTN_SHOW
						RaiseEvent show()
					Case TTN_LINKCLICK
						RaiseEvent linkClick()
				End Select
		End Select
		' The base procedure is always called, so the parent keeps its normal message handling
		' after the events are raised.
		MyBase.WndProc(m)
	End Sub

End Class
