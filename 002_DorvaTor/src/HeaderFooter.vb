Option Explicit On 

''' <summary>
''' Left, center and right text for a page footer. All three start as "" rather than Nothing.
''' </summary>
Public Class Footer
    ''' <summary>
    ''' Starts as "" so a slot that was never assigned reads back as an empty string. The setter
    ''' accepts Nothing, so this default holds only until a caller assigns a value.
    ''' </summary>
    Private mstrCenterText As String = ""
    Private mstrRightText As String = ""
    Private mstrLeftText As String = ""

    ''' <summary>
    ''' A plain pass-through with no trimming or checks. Whatever is assigned, Nothing included, is
    ''' what the getter returns. RightText and LeftText behave the same way.
    ''' </summary>
    Public Property CenterText() As String
        Get
            Return mstrCenterText
        End Get
        Set(ByVal Value As String)
            mstrCenterText = Value
        End Set
    End Property

    Public Property RightText() As String
        Get
            Return mstrRightText
        End Get
        Set(ByVal Value As String)
            mstrRightText = Value
        End Set
    End Property

    Public Property LeftText() As String
        Get
            Return mstrLeftText
        End Get
        Set(ByVal Value As String)
            mstrLeftText = Value
        End Set
    End Property

End Class

''' <summary>
''' Same three slots for a page header. Each starts as "".
''' </summary>
Public Class Header
    ''' <summary>
    ''' Starts as "" for the same reason as in Footer. Header keeps its own copies of these fields,
    ''' so a value set here does not appear in a Footer.
    ''' </summary>
    Private mstrCenterText As String = ""
    Private mstrRightText As String = ""
    Private mstrLeftText As String = ""

    ''' <summary>
    ''' A plain pass-through like the Footer properties. Assigning Nothing replaces the "" default.
    ''' </summary>
    Public Property CenterText() As String
        Get
            Return mstrCenterText
        End Get
        Set(ByVal Value As String)
            mstrCenterText = Value
        End Set
    End Property

    Public Property RightText() As String
        Get
            Return mstrRightText
        End Get
        Set(ByVal Value As String)
            mstrRightText = Value
        End Set
    End Property

    Public Property LeftText() As String
        Get
            Return mstrLeftText
        End Get
        Set(ByVal Value As String)
            mstrLeftText = Value
        End Set
    End Property

End Class
