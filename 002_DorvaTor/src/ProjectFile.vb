' One recent project entry holding a name, a file path and a last-opened time, all as plain
' properties.
Option Strict On
Option Explicit On 

Public Class ProjectFile

    Public Sub New()


    End Sub


    ''' <summary>
    ''' Because they start as empty strings, Name and Path are not Nothing unless a caller sets them
    ''' so.
    ''' </summary>
    Private mstrName As String = ""
    Private mstrPath As String = ""
    ''' <summary>
    ''' If never set, this holds Date's default value, Date.MinValue.
    ''' </summary>
    Private mdtmLastOpenedDate As Date

    Public Property Name() As String
        Get
            Name = mstrName
        End Get
        Set(ByVal Value As String)
            mstrName = Value
        End Set
    End Property

    Public Property Path() As String
        Get
            Path = mstrPath
        End Get
        Set(ByVal Value As String)
            mstrPath = Value
        End Set
    End Property
    Public Property LastOpenedDate() As Date
        Get
            LastOpenedDate = mdtmLastOpenedDate
        End Get
        Set(ByVal Value As Date)
            mdtmLastOpenedDate = Value
        End Set
    End Property

End Class
