Imports System.Text
Imports System.Data.OleDb
Imports DorvaTor.Enumerations

Partial Public Class frmClientsV2
    Inherits dlgBaseDialog
    Implements IRefreshable

#Region " Fees Grid Management "
    ''' <summary>
    ''' Rebinds the fees grid to the standard fee schedule. With argResetColumns False it keeps the
    ''' user's column widths and row, so the first call needs True.
    ''' </summary>
    Private Sub RefreshFeesGrid(Optional ByVal argResetColumns As Boolean = False)
        Me.SuspendLayout()

        Dim intOldFeeColWidth As Integer
        Dim intOldDescriptionColWidth As Integer
        Dim intOldAmountColWidth As Integer
        Dim intOldActiveRow As Integer

        If argResetColumns = False Then
            intOldFeeColWidth = gridFees.RootTable.Columns("Fee").Width
            intOldDescriptionColWidth = gridFees.RootTable.Columns("Description").Width
            intOldAmountColWidth = gridFees.RootTable.Columns("Amount").Width
            intOldActiveRow = gridFees.Row
        End If

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Dim objConnection As New OleDbConnection
        Dim objDataAdapter As New OleDbDataAdapter
        Dim objDataSet As New DataSet

        Dim objCommand As New StringBuilder
        objCommand.Append("SELECT STANDARDFEES.ID AS [ID], STANDARDFEES.FeeName AS [Fee], STANDARDFEES.Description AS [Description], ")
        objCommand.Append("STANDARDFEES.Amount AS [Amount], STANDARDFEES.IsPercentage AS [Percentage] ")
        objCommand.Append("FROM STANDARDFEES ORDER BY STANDARDFEES.FeeName;")

        objConnection.ConnectionString = frmMain.objCulture.DatabaseConnString
        objDataAdapter.SelectCommand = New OleDbCommand(objCommand.ToString(), objConnection)

        Try
            objDataAdapter.Fill(objDataSet)
        Catch oleEx As System.Data.OleDb.OleDbException
            MessageBox.Show("A database error occurred during grid refresh: " + oleEx.Message, "Database Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.ResumeLayout()
            Exit Sub
        End Try

        gridFees.ClearStructure()
        gridFees.SetDataBinding(objDataSet, objDataSet.Tables(0).TableName)
        gridFees.RetrieveStructure()
        gridFees.RootTable.Columns("Percentage").ColumnType = Janus.Windows.GridEX.ColumnType.CheckBox

        gridFees.RootTable.Columns("ID").Visible = False
        If argResetColumns Then
            gridFees.RootTable.Columns("Fee").Width = 150
            gridFees.RootTable.Columns("Description").Width = 300
            gridFees.RootTable.Columns("Amount").Width = 75
        Else
            gridFees.RootTable.Columns("Fee").Width = intOldFeeColWidth
            gridFees.RootTable.Columns("Description").Width = intOldDescriptionColWidth
            gridFees.RootTable.Columns("Amount").Width = intOldAmountColWidth
            If intOldActiveRow <= gridFees.RowCount - 1 Then
                gridFees.Row = intOldActiveRow
            End If
        End If

        Me.ResumeLayout()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        objConnection.Close()
        objConnection = Nothing
    End Sub

    ''' <summary>
    ''' Tells why the fees listed are not deducted: the settings leave fees out of the commission
    ''' calculations, or this client's own fees replace the standard ones.
    ''' </summary>
    Private Sub SetFeesDisabledLabelMessage()
        If frmMain.objCulture.CommissionCalcsIncludeStandardFees = False Then
            lblFeesDisabled.Text = "Fees are not deducted: the settings leave them out of remuneration calculations."
        ElseIf optOverrideStdFees.Checked Then
            lblFeesDisabled.Text = "The Standard Fees are not deducted: this client's own fees replace them."
        Else
            lblFeesDisabled.Text = ""
        End If
    End Sub
#End Region

#Region " Commission Calculations "
    ''' <summary>
    ''' The option buttons are set only for the first true flag; the text fields are always
    ''' overwritten.
    ''' </summary>
    Private Sub PopulateCommissionUI(ByRef objUI As CommissionRates, ByVal Commission As ICommission)
        frmListing.PopulateCommissionUI(objUI, Commission)
    End Sub

    ''' <summary>
    ''' Works out the gross remuneration on the purchase price from the first true flag of the
    ''' commission, then lists it, less taxes, expenses and fees, in the remuneration grid.
    ''' </summary>
    Private Sub CalculateCommission(ByVal Commission As ICommission, ByVal argCommissionType As CommissionOnWhat)
        If Not IsNumeric(txtPurchasePrice.Text) Then
            txtPurchasePrice.Text = "0"
        End If
        Dim dblBasePrice As Double = CDbl(txtPurchasePrice.Text)
        Dim objCommissionCalculator As New CommissionCalculator(Commission, dblBasePrice)
        Dim dtCommissionGrid As New DataTable("CommissionGrid")
        dtCommissionGrid.Columns.Add("Description", GetType(String))
        dtCommissionGrid.Columns.Add("Amount", GetType(Double))
        dtCommissionGrid.Rows.Add("Purchase Price", dblBasePrice)

        If Commission.IsTiered Then
            mdblTotalGrossCommission = objCommissionCalculator.GetTieredCommission()
            dtCommissionGrid.Rows.Add("First " & Format(Commission.Tier1Ceiling, "C") & " @ " & CStr(Commission.Tier1Rate) & "%", objCommissionCalculator.GetTier1Commission())
            dtCommissionGrid.Rows.Add("Remaining @ " & CStr(Commission.Tier2Rate) & "%", objCommissionCalculator.GetTier2Commission())
        ElseIf Commission.IsFixedRate Then
            mdblTotalGrossCommission = objCommissionCalculator.GetFixedRateCommission()
            dtCommissionGrid.Rows.Add("Fixed Rate @ " & Commission.FixedRate & "%", mdblTotalGrossCommission)
        ElseIf Commission.IsFlatFee Then
            mdblTotalGrossCommission = Commission.FlatFee
            dtCommissionGrid.Rows.Add("Flat Fee", mdblTotalGrossCommission)
        Else
            Exit Sub
        End If
        dtCommissionGrid.Rows.Add("Gross Remuneration", mdblTotalGrossCommission)

        If frmMain.objCulture.CommissionCalcsIncludeGST Then
            dtCommissionGrid.Rows.Add("GST on Gross @ " & CStr(frmMain.objCulture.CommissionGSTRate) & " %", frmMain.objCulture.CommissionGSTRate / 100 * mdblTotalGrossCommission)
        End If
        If frmMain.objCulture.CommissionCalcsIncludeStateProvTax Then
            dtCommissionGrid.Rows.Add("Other Tax on Gross @ " & CStr(frmMain.objCulture.CommissionStateProvTaxRate) & " %", frmMain.objCulture.CommissionStateProvTaxRate / 100 * mdblTotalGrossCommission)
        End If

        Dim dblExpenses As Double = 0
        If frmMain.objCulture.CommissionCalcsIncludeExpenses Then
            dblExpenses = Client_HomeInfo.GetExpensesForListing(If(mobjObjectID, ""), argCommissionType)
            dtCommissionGrid.Rows.Add("Less Expenses", dblExpenses)
        End If

        ' The client's own purchase fees replace the standard ones when the override is chosen.
        Dim dblFees As Double = 0
        If frmMain.objCulture.CommissionCalcsIncludeStandardFees Then
            dblFees = CommissionCalculator.GetTotalFeesForClient(optOverrideStdFees.Checked, If(mobjObjectID, ""), mdblTotalGrossCommission)
            dtCommissionGrid.Rows.Add("Less Fees", dblFees)
        End If

        Dim dblNetRemuneration As Double = mdblTotalGrossCommission - dblExpenses - dblFees
        Dim dblTaxes As Double = 0
        If frmMain.objCulture.CommissionCalcsIncludeTax Then
            dblTaxes = frmMain.objCulture.CommissionTaxRateDefault / 100 * dblNetRemuneration
            dtCommissionGrid.Rows.Add("Net Remuneration", dblNetRemuneration)
            dtCommissionGrid.Rows.Add("Less Taxes @ " & CStr(frmMain.objCulture.CommissionTaxRateDefault) & "%", dblTaxes)
            dtCommissionGrid.Rows.Add("Total Remuneration After Taxes", dblNetRemuneration - dblTaxes)
        Else
            dtCommissionGrid.Rows.Add("Net Remuneration (Not-Taxable)", dblNetRemuneration)
            dtCommissionGrid.Rows.Add("Total Remuneration", dblNetRemuneration)
        End If

        gridCommissionPurchase.ClearStructure()
        gridCommissionPurchase.SetDataBinding(dtCommissionGrid, "")
        gridCommissionPurchase.RetrieveStructure()
        gridCommissionPurchase.RootTable.Columns("Amount").TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        gridCommissionPurchase.RootTable.Columns("Amount").FormatString = "C"
    End Sub
#End Region

End Class
