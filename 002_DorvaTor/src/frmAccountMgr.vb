Imports Janus.Windows.GridEX

''' <summary>
''' The chart of accounts (ACCOUNTLEVEL1), opened from Manage, Accounts. Accounts are added and
''' edited through frmAccount; the Sub-Accounts task opens frmSubAccountMgr on the selected account.
''' </summary>
Public Class frmAccountMgr
    Inherits frmGridListMgrBase

    Public Sub New(ByRef argCulture As Culture)
        MyBase.New(argCulture, "Account", "Accounts", _
                   "SELECT ACCOUNTLEVEL1.ID, ACCOUNTLEVEL1.AccountName AS [Account Name], ACCOUNTTYPE.Type AS [Account Type], " & _
                   "ACCOUNTLEVEL1.Description, ACCOUNTLEVEL1.GLCode AS [GL Code] FROM ACCOUNTLEVEL1 LEFT JOIN ACCOUNTTYPE " & _
                   "ON ACCOUNTLEVEL1.AccountTypeID = ACCOUNTTYPE.ID ORDER BY ACCOUNTLEVEL1.AccountName", _
                   "Manage the income and expense Accounts that accounting entries are filed under. Each Account can hold Sub-Accounts.")
        ClipboardSlot = "ClipboardAcct"
        ListSQL = "SELECT ACCOUNTLEVEL1.AccountName AS [Account Name], ACCOUNTTYPE.Type AS [Account Type], ACCOUNTLEVEL1.Description, " & _
                  "ACCOUNTLEVEL1.GLCode AS [GL Code] FROM ACCOUNTLEVEL1 LEFT JOIN ACCOUNTTYPE ON ACCOUNTLEVEL1.AccountTypeID = ACCOUNTTYPE.ID " & _
                  "ORDER BY ACCOUNTLEVEL1.AccountName"
        barTasks.Groups("groupTasks").Items.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarItem() { _
            New Janus.Windows.ExplorerBar.ExplorerBarItem With {.Key = "SubAccounts", .Text = "Sub-Accounts of this Account",
            .Icon = barTasks.Groups("groupTasks").Items("Edit").Icon}})
    End Sub

    Protected Overrides Function NewBusinessObject() As BusinessObject
        Return New AccountLevel1(CultureObject)
    End Function

    Friend Overrides Sub NewRecord()
        ShowDetail(New frmAccount(Enumerations.DialogMode.NewRecord, Nothing))
    End Sub

    Friend Overrides Sub EditRecord()
        If SelectedID() Is Nothing Then Exit Sub
        ShowDetail(New frmAccount(Enumerations.DialogMode.EditRecord, SelectedID()))
    End Sub

    Protected Overrides Sub TaskClick(ByVal argKey As String)
        If argKey <> "SubAccounts" OrElse SelectedID() Is Nothing Then Exit Sub
        Dim frmSubAccounts As New frmSubAccountMgr(CultureObject, SelectedID(), gridManage.SelectedItems(0).GetRow.Cells("Account Name").Text)
        frmSubAccounts.Show()
    End Sub

    Protected Overrides Function DeletionOK(ByVal argRow As GridEXRow) As Boolean
        Dim enmProblem As Enumerations.AccountingPeriodReferentialIntegrities
        If AccountLevel1.DeletionOK(argRow.Cells(0).Text, frmMain.objCulture.DatabaseConnString, enmProblem) Then Return True

        Dim strReferences As String = "Sub-Account"
        If enmProblem = Enumerations.AccountingPeriodReferentialIntegrities.AccountingEntryIncome Then
            strReferences = "Income Accounting Entry"
        ElseIf enmProblem = Enumerations.AccountingPeriodReferentialIntegrities.AccountingEntryExpense Then
            strReferences = "Expense Accounting Entry"
        End If
        MessageBox.Show(argRow.Cells("Account Name").Text & " cannot be deleted because it is referenced by one or more " & _
                        strReferences & " records.", "Account Has References", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Return False
    End Function
End Class
