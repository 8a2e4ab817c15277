''' <summary>
''' A named mailing list with a description, stored in the MAILINGLIST table through BusinessObject
''' as the Name and Description columns.
''' </summary>
Public Class MailingList
    Inherits BusinessObject

    Const TABLENAME = "MAILINGLIST"

    Dim mstrName As String
    Property Name() As String
        Get
            Name = Me.mstrName
        End Get
        Set(ByVal Value As String)
            Me.mstrName = Value
        End Set
    End Property
    Dim mstrDescription As String
    Property Description() As String
        Get
            Description = Me.mstrDescription
        End Get
        Set(ByVal Value As String)
            Me.mstrDescription = Value
        End Set
    End Property

    ''' <summary>
    ''' The connection string is read from frmMain.objCulture, not from argCulture.
    ''' </summary>
    Public Sub New(ByRef argCulture As Culture)
        MyBase.New(argCulture, TABLENAME, frmMain.objCulture.DatabaseConnString)
        Me.ColumnList = "Name,Description"
    End Sub

End Class
