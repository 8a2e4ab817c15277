Imports Janus.Windows.GridEX

''' <summary>
''' The other contacts and suppliers (CONTACTS), opened from Manage, Suppliers. Each field is typed
''' in the grid.
''' </summary>
Public Class frmContactMgr
    Inherits frmGridListMgrBase

    Private Const COLUMNS As String = "ContactName AS [Contact Name], BusinessName AS [Business Name], Telephone, Cellular, " & _
        "FaxNumber AS [Fax], EmailAddress AS [Email Address], Address, City, ProvState AS [Prov/State], Country, " & _
        "PostCode AS [Post Code], WebsiteURL AS [Website], Notes FROM CONTACTS ORDER BY ContactName"

    Public Sub New(ByRef argCulture As Culture)
        MyBase.New(argCulture, "Contact", "Contacts", "SELECT ID, " & COLUMNS, _
                   "Manage your other contacts: suppliers, lawyers, inspectors and so on. Type in a cell to change it.")
        gridManage.AllowEdit = InheritableBoolean.True
        ClipboardSlot = "ClipboardOtherContacts"
        ListSQL = "SELECT " & COLUMNS
    End Sub

    Protected Overrides Function NewBusinessObject() As BusinessObject
        Return New Contact(CultureObject)
    End Function

    Friend Overrides Sub NewRecord()
        AddGridRow("Contact Name", "New Contact")
    End Sub
End Class
