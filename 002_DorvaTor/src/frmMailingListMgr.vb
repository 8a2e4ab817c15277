''' <summary>
''' The mailing lists (MAILINGLIST), opened from Manage, Mailing Lists; added and edited through
''' frmMailingList.
''' </summary>
Public Class frmMailingListMgr
    Inherits frmGridListMgrBase

    Public Sub New(ByRef argCulture As Culture)
        MyBase.New(argCulture, "Mailing List", "Mailing Lists", "SELECT ID, Name AS [Mailing List], Description FROM MAILINGLIST ORDER BY Name", _
                   "Manage the mailing lists that imported email addresses are kept in.")
        ClipboardSlot = "ClipboardMailingList"
        ListSQL = "SELECT Name AS [Mailing List], Description FROM MAILINGLIST ORDER BY Name"
    End Sub

    Protected Overrides Function NewBusinessObject() As BusinessObject
        Return New MailingList(CultureObject)
    End Function

    Friend Overrides Sub NewRecord()
        ShowDetail(New frmMailingList(Enumerations.DialogMode.NewRecord, Nothing))
    End Sub

    Friend Overrides Sub EditRecord()
        If SelectedID() Is Nothing Then Exit Sub
        ShowDetail(New frmMailingList(Enumerations.DialogMode.EditRecord, SelectedID()))
    End Sub
End Class
