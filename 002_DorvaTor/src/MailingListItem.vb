''' <summary>
''' One email address on a mailing list, stored in the MAILINGLISTITEM table. ColumnList also names
''' MailingListID, which has no property in this class.
''' </summary>
Public Class MailingListItem
    Inherits BusinessObject

    Const TABLENAME = "MAILINGLISTITEM"

    Dim mstrEmailAddress As String

    Property EmailAddress() As String
        Get
            EmailAddress = mstrEmailAddress
        End Get
        Set(ByVal Value As String)
            mstrEmailAddress = Value
        End Set
    End Property

    Public Sub New(ByRef argCulture As Culture)
        MyBase.New(argCulture, TABLENAME, argCulture.DatabaseConnString)
        Me.ColumnList = "MailingListID,EmailAddress"
    End Sub

End Class
