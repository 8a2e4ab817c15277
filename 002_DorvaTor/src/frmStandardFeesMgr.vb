''' <summary>
''' The standard fee schedule (STANDARDFEES) deducted from a gross commission, opened from Manage,
''' Standard Fees. Fees are added and edited through frmStandardFee.
''' </summary>
Public Class frmStandardFeesMgr
    Inherits frmGridListMgrBase

    Private Const COLUMNS As String = "STANDARDFEES.FeeName AS [Fee Name], STANDARDFEES.Description, STANDARDFEES.Amount, " & _
        "STANDARDFEES.IsPercentage AS [Percentage], ACCOUNTLEVEL1.AccountName AS [Account], ACCOUNTLEVEL2.AccountName AS [Sub-Account], " & _
        "STANDARDFEES.CreateExpenseEntry AS [Expense Entry] FROM (STANDARDFEES LEFT JOIN ACCOUNTLEVEL1 ON STANDARDFEES.AccountID = ACCOUNTLEVEL1.ID) " & _
        "LEFT JOIN ACCOUNTLEVEL2 ON STANDARDFEES.SubAccountID = ACCOUNTLEVEL2.ID ORDER BY STANDARDFEES.FeeName"

    Public Sub New(ByRef argCulture As Culture)
        MyBase.New(argCulture, "Standard Fee", "Standard Fees", "SELECT STANDARDFEES.ID, " & COLUMNS, _
                   "Manage the fees deducted from every gross commission, unless a client or listing has its own.")
        ListSQL = "SELECT " & COLUMNS
    End Sub

    Protected Overrides Function NewBusinessObject() As BusinessObject
        Return New StandardFee(CultureObject, Enumerations.FeeType.Standard)
    End Function

    Friend Overrides Sub NewRecord()
        ShowDetail(New frmStandardFee(Enumerations.DialogMode.NewRecord, Nothing))
    End Sub

    Friend Overrides Sub EditRecord()
        If SelectedID() Is Nothing Then Exit Sub
        ShowDetail(New frmStandardFee(Enumerations.DialogMode.EditRecord, SelectedID()))
    End Sub
End Class
