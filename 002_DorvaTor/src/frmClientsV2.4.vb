Imports System.Text
Imports System.Data.OleDb
Imports DorvaTor.DataAccess

Imports DorvaTor.ElleTro.Utility

Partial Public Class frmClientsV2
    Inherits dlgBaseDialog
    Implements IRefreshable

#Region "Private Member Variables"
#End Region

#Region " Home Purchase Tab Methods "
    ''' <summary>
    ''' Picks the data source first. When the client is shared (by me or to me) and
    ''' mSharedRecordIsNewer is set, it reads the shared copy; in every other case it reads the
    ''' child buyer-info row whose CustomerId matches argObjectId. Each row read overwrites the same
    ''' controls, so if several rows come back, the last one is what the tab shows.
    ''' </summary>
    Private Sub PopulateHomePurchaseTab(ByVal argObjectId As String)

        Dim dr As IDataReader
        Dim cbu As New Client_BuyerInfo(frmMain.objCulture)
        If mSharingStatus = Enumerations.ClientSharingStatus.SharedByMe Or mSharingStatus = Enumerations.ClientSharingStatus.SharedToMe Then
            If mSharedRecordIsNewer Then
                dr = cbu.GetSharedRecord(argObjectId)
            Else
                dr = cbu.GetChildRecord("CustomerId", argObjectId)
            End If
        Else
            dr = cbu.GetChildRecord("CustomerId", argObjectId)
        End If
        ' With no reader, the tab's controls keep whatever values they already held.
        If dr Is Nothing Then
            Exit Sub
        End If
        Do While dr.Read
            txtPurchasePrice.Text = Format(dr("PurchasePrice"), "0.00")
            ' Text columns go through DBNz, but the price, flags and date are read and converted
            ' as stored.
            Dim blnPreQualified As Boolean = dr("PreQualified")
            ' The two branches cover both Boolean values, so the combo always ends on "Yes" or
            ' "No" for a row that is read.
            If blnPreQualified = False Then
                cboPrequalified.SelectedItem = "No"
            ElseIf blnPreQualified = True Then
                cboPrequalified.SelectedItem = "Yes"
            End If
            txtLoanOfficer.Text = DBNz(dr("LoanOfficerName"))
            txtLoanCompanyName.Text = DBNz(dr("CompanyName"))
            txtLoanCompanyAddress.Text = DBNz(dr("CompanyAddress"))
            txtLoanCompanyTelephone.Text = DBNz(dr("BusinessTelephone"))
            txtLoanCompanyFax.Text = DBNz(dr("BusinessFax"))
            txtLoanCompanyEmail.Text = DBNz(dr("EmailAddress"))

            cboPurchaseDate.Value = dr("PurchaseDate")
            txtHomePurchaseNotes.Text = DBNz(dr("HomePurchaseNotes"))
            chkIsPurchased.Checked = dr("IsPurchased")
            chkRealRemindPurchaseDate.Checked = dr("RealRemindPurchaseDate")
            ' The loaded reminder state is kept in mblnRealRemind_PurchaseDateEnabled, separate
            ' from the checkbox, which the user may change later.
            mblnRealRemind_PurchaseDateEnabled = chkRealRemindPurchaseDate.Checked
            optOverrideStdFees.Checked = dr("OverrideStandardFees")
            ' Runs after optOverrideStdFees is set, so the label message is computed from the
            ' loaded override value.
            SetFeesDisabledLabelMessage()
        Loop
        ' The reader is closed before the business object's data access object.
        dr.Close()
        dr = Nothing
        cbu.DataAccObject.Close()
        cbu = Nothing
    End Sub
#End Region

#Region " Notes Grid Management "
    ''' <summary>
    ''' Reloads this client's comments, newest first. When argResetColumns is False, the current
    ''' column widths and active row are captured before the grid is rebuilt and put back
    ''' afterwards, because ClearStructure/RetrieveStructure recreate the columns. That path reads
    ''' the Date and Comment columns before the rebuild, so the grid must already have them; a first
    ''' load passes True.
    ''' </summary>
    Private Sub RefreshNotesGrid(Optional ByVal argResetColumns As Boolean = False)
        ' Layout is resumed on both the error exit and the normal path.
        Me.SuspendLayout()

        Dim intOldDateColWidth As Integer
        Dim intOldCommentColWidth As Integer
        Dim intOldActiveRow As Integer

        If argResetColumns = False Then
            intOldDateColWidth = gridNotes.RootTable.Columns("Date").Width
            intOldCommentColWidth = gridNotes.RootTable.Columns("Comment").Width
            intOldActiveRow = gridNotes.Row
        End If

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Dim objConnection As New OleDbConnection
        Dim objDataAdapter As New OleDbDataAdapter
        Dim objDataSet As New DataSet

        Dim objCommand As New StringBuilder
        objCommand.Append("SELECT CLIENTCOMMENTS.ID AS [ID], CLIENTCOMMENTS.CommentDate as [Date], CLIENTCOMMENTS.Comment AS [Comment] ")
        objCommand.Append("FROM CLIENTCOMMENTS WHERE CLIENTCOMMENTS.ClientID = ? ")
        objCommand.Append("ORDER BY CLIENTCOMMENTS.CommentDate DESC;")

        objConnection.ConnectionString = frmMain.objCulture.DatabaseConnString
        objDataAdapter.SelectCommand = New OleDbCommand(objCommand.ToString(), objConnection)
        ' OleDb parameters are positional, so the "?" name is only a placeholder. An unset
        ' ObjectID is sent as an empty string rather than Nothing.
        objDataAdapter.SelectCommand.Parameters.AddWithValue("?", If(ObjectID, ""))

        Try
            ' Fill opens the closed connection itself and closes it again when done.
            objDataAdapter.Fill(objDataSet)
        Catch oleEx As System.Data.OleDb.OleDbException
            ' On failure the cursor and layout are restored and the grid keeps its previous
            ' contents and structure.
            MessageBox.Show("A database error occurred during grid refresh: " + oleEx.Message, "Database Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.ResumeLayout()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            Exit Sub '<-- Major error on Load, cant continue
        End Try

        ' The grid columns come from the SELECT aliases ID, Date and Comment, so the column names
        ' used below depend on those aliases.
        gridNotes.ClearStructure()
        gridNotes.SetDataBinding(objDataSet, objDataSet.Tables(0).TableName)
        gridNotes.RetrieveStructure()
        gridNotes.RootTable.Columns("Date").FormatString = "MMM-dd-yyyy hh:mm tt"

        If argResetColumns Then
            'Hide Clinet ID Column
            gridNotes.RootTable.Columns("ID").Visible = False
            gridNotes.RootTable.Columns("Date").Width = 100
            gridNotes.RootTable.Columns("Comment").Width = 300
        Else
            'Hide Clinet ID Column
            gridNotes.RootTable.Columns("ID").Visible = False
            ' Restores the widths captured before the rebuild.
            gridNotes.RootTable.Columns("Date").Width = intOldDateColWidth
            gridNotes.RootTable.Columns("Comment").Width = intOldCommentColWidth
            ' Restores the old row only if that index still exists; e.g. old row 5 with RowCount
            ' now 5 (rows 0 to 4) is skipped, as after a deletion.
            If intOldActiveRow <= gridNotes.RowCount - 1 Then
                gridNotes.Row = intOldActiveRow
            End If
        End If

        'Set preview rows to display comments immediately
        gridNotes.RootTable.PreviewRow = True
        ' Preview rows show up to 10 lines of comment text under each record.
        gridNotes.RootTable.PreviewRowLines = 10

        gridNotes.RootTable.Columns("Comment").WordWrap = True
        gridNotes.RootTable.Columns("Comment").MaxLines = 10
        gridNotes.RootTable.Columns("Comment").MinLines = 1

        Me.ResumeLayout()

        ' Builds the group-box caption: 0 rows gives "0 Comments", 1 gives "1 Comment.
        ' Double-click...", 3 gives "3 Comments. Double-click...".
        If objDataSet.Tables(0).Rows.Count = 0 Then
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            gridNotes.BuiltInTexts(Janus.Windows.GridEX.GridEXBuiltInText.GroupByBoxInfoText) = "0 Comments"
        Else
            gridNotes.BuiltInTexts(Janus.Windows.GridEX.GridEXBuiltInText.GroupByBoxInfoText) = CType(objDataSet.Tables(0).Rows.Count, String) & " Comment"
            If objDataSet.Tables(0).Rows.Count > 1 Then
                gridNotes.BuiltInTexts(Janus.Windows.GridEX.GridEXBuiltInText.GroupByBoxInfoText) &= "s"
            End If

            gridNotes.BuiltInTexts(Janus.Windows.GridEX.GridEXBuiltInText.GroupByBoxInfoText) &= ". Double-click a Comment to open/edit it."
        End If
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        objConnection.Close()
        objConnection = Nothing
    End Sub
    ''' <summary>
    ''' Only the first selected item's row type is checked, which filters out selections that start
    ''' on a non-record row. One frmClientNote is opened per selected row, keyed by Cells(0), the
    ''' hidden ID column. A single selection is modal, so the refresh waits for it. With several
    ''' selections the windows are modeless, so the refresh runs immediately and does not wait for
    ''' those edits.
    ''' </summary>
    Private Sub EditNote()

        If gridNotes.SelectedItems.Count = 0 Then Exit Sub
        If gridNotes.SelectedItems(0).RowType <> Janus.Windows.GridEX.RowType.Record Then Exit Sub

        For intCount As Integer = 0 To gridNotes.SelectedItems.Count - 1
            Dim frm As New frmClientNote(Enumerations.DialogMode.EditRecord, ObjectID, gridNotes.SelectedItems(intCount).GetRow().Cells(0).Text)

            If gridNotes.SelectedItems.Count = 1 Then
                frm.ShowInTaskbar = False
                frm.ShowDialog()
            Else
                frm.ShowInTaskbar = True
                frm.Show()
            End If
        Next

        RefreshNotesGrid()
    End Sub

    ''' <summary>
    ''' A new client must have an ObjectID before a comment can reference it. The grid is refreshed
    ''' only when the note dialog returns OK.
    ''' </summary>
    Private Sub AddNewNote()
        If Not SavedBeforeAdding("Comments") Then Exit Sub

        Dim objEntityNote As New frmClientNote(Enumerations.DialogMode.NewRecord, ObjectID, Nothing)

        If objEntityNote.ShowDialog() = Windows.Forms.DialogResult.OK Then
            RefreshNotesGrid()
        End If
    End Sub

    ''' <summary>
    ''' A new client is saved, if the user agrees, before records of it (argWhat) are added; False
    ''' when it stays unsaved.
    ''' </summary>
    Private Function SavedBeforeAdding(ByVal argWhat As String) As Boolean
        ' The prompt and save happen only for a new-record dialog that has no ObjectID yet. A new
        ' record that already has an ID, or an edit-mode dialog, goes straight to the mode change.
        If Mode = Enumerations.DialogMode.NewRecord Then
            If ObjectID = "" Then
                If MessageBox.Show("This Client record must be saved before adding " & argWhat & " to it.  Do you want to save this Client now?", "Save Client", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) <> Windows.Forms.DialogResult.Yes Then
                    Return False
                End If
                If Save() = False Then
                    Return False
                End If
            End If
        End If
        ' Reached only when the client exists, so the dialog is switched to edit mode from here
        ' on.
        Mode = Enumerations.DialogMode.EditRecord
        Return True
    End Function

    Private Sub DeleteNote()
        If DeleteSelectedRows(gridNotes, New ClientComment(frmMain.objCulture)) Then RefreshNotesGrid()
    End Sub

    ''' <summary>
    ''' After asking, deletes the grid's selected records (their ID in the first column) through the
    ''' business object; False when nothing was deleted.
    ''' </summary>
    Friend Shared Function DeleteSelectedRows(ByVal argGrid As Janus.Windows.GridEX.GridEX, ByVal argRecord As BusinessObject) As Boolean

        ' Shared, so any grid whose first column holds record IDs can use it with a matching
        ' business object. Both prompts default to No (Button2).
        If argGrid.SelectedItems.Count = 0 Then Return False
        If argGrid.SelectedItems.Count > 1 Then
            If MessageBox.Show("Really delete these " & argGrid.SelectedItems.Count & " records?", "Confirm Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Return False
        Else
            If MessageBox.Show("Really delete this record?", "Confirm Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Return False
        End If

        ' The same business object is reused; its ObjectID is replaced before each Delete call.
        ' After confirmation, True is returned once the loop completes.
        For intCount As Integer = 0 To argGrid.SelectedItems.Count - 1
            argRecord.ObjectID = argGrid.SelectedItems(intCount).GetRow().Cells(0).Text
            argRecord.Delete()
        Next
        Return True
    End Function

    Private Sub btnAddNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNote.Click
        AddNewNote()
    End Sub

    Private Sub btnEditNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditNote.Click
        EditNote()
    End Sub

    Private Sub btnDeleteNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteNote.Click
        DeleteNote()
    End Sub

    ''' <summary>
    ''' Double-click and the Edit button both go through EditNote, so they behave identically.
    ''' </summary>
    Private Sub gridNotes_RowDoubleClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowActionEventArgs) Handles gridNotes.RowDoubleClick
        EditNote()
    End Sub
#End Region

#Region " Flag management and validation "
    Private Sub SetActiveFlags(ByVal ActiveStatus As Boolean)
        chkActiveStatus.Checked = ActiveStatus
    End Sub
    Private Sub SetHotProspectFlags(ByVal IsHotProspect As Boolean)
        chkHotProspect.Checked = IsHotProspect
    End Sub
#End Region

#Region " Validation and Save "
    ''' <summary>
    ''' Example: He said "hi" becomes He said ""hi"". Nothing is treated as an empty string.
    ''' </summary>
    Private Shared Function QuoteLiteral(ByVal argValue As String) As String
        'Double embedded quotes so the value stays inside its quoted literal
        Return If(argValue, "").Replace("""", """""")
    End Function

    ''' <summary>
    ''' Empty boxes are first set to "0" so they pass IsNumeric and are saved as zero; this change
    ''' stays visible on the form. The second pass stops at the first non-numeric box in array
    ''' order, and the message names it by its Tag.
    ''' </summary>
    Private Function ValidateNumericFields() As Boolean
        'Valid empty numeric fields
        For Each txt As TextBox In New TextBox() {txtSquareFootageBuyer, txtNumBedroomsBuyer, txtNumFullBathBuyer, txtNumHalfBathBuyer, txtSalary, txtPurchasePrice, txtMinPrice, txtMaxPrice}
            If txt.Text.Length = 0 Then
                txt.Text = "0"
            End If
        Next
        'Valid non-empty numeric fields
        For Each txt As TextBox In New TextBox() {txtSquareFootageBuyer, txtNumBedroomsBuyer, txtNumFullBathBuyer, txtNumHalfBathBuyer, txtSalary, txtPurchasePrice, txtMinPrice, txtMaxPrice}
            If IsNumeric(txt.Text) = False Then
                MessageBox.Show("The " & txt.Tag & " field requires a numeric entry.", "Numeric Data Required", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
        Next
        Return True
    End Function
    ''' <summary>
    ''' Steps run in a fixed order: required names, numeric fields, province and country lookup,
    ''' client row, group assignment, buyer-info row, then optional commissions. Each failure exits
    ''' and returns False. Rows saved by earlier steps remain saved, and ObjectID stays set once the
    ''' client row exists.
    ''' </summary>
    Public Function SaveClient() As Boolean
        ' Assigning the function name makes every Exit Function below return False.
        SaveClient = False
        Dim strValue As String = ""
        Dim strCountryValue As String = ""

        'Validate client fields
        If txtLastName.Text.Length = 0 Then
            MessageBox.Show("A Last Name is required for a Client record", "Required Field", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Function
        End If

        If txtFirstName.Text.Length = 0 Then
            MessageBox.Show("A First Name is required for a Client record", "Required Field", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Function
        End If

        If ValidateNumericFields() = False Then
            Exit Function
        End If

        'Check for the selected province/state
        If cboProvState.SelectedIndex = -1 Then
            strValue = ""
        Else
            ' mobjProvinceIDs is indexed by the combo's SelectedIndex, so its entries must stay in
            ' the same order as the combo's items.
            strValue = mobjProvinceIDs(cboProvState.SelectedIndex).ToString
        End If

        'Check for the selected Country
        If cboCountry.SelectedIndex = -1 Then
            strCountryValue = ""
        Else
            ' The same parallel-list rule holds for mobjCountryIDs and cboCountry.
            strCountryValue = mobjCountryIDs(cboCountry.SelectedIndex).ToString
        End If

        '--------SAVE CLIENT INFO RECORD---------
#Region "Save Client Info Tables 1"

        'Create a new instance of the client object
        Dim objClient As New Client(frmMain.objCulture)
        ' Written into two value positions, each paired with a Now timestamp.
        Dim strImportFlag As String = "IMPORT"
        ' Builds one comma-separated list of literals. Strings are quoted and escaped with
        ' QuoteLiteral, dates are wrapped in CDATE() using current-culture text, numbers go
        ' through SqlNumber, and Booleans become True/False via CType. Positions must match the
        ' order Client.Save expects; the final value is the constant 0.
        If objClient.Save("""" & QuoteLiteral(txtFirstName.Text) & """,""" & QuoteLiteral(txtLastName.Text) & """,""" & QuoteLiteral(mobjClientTypes(cboType.SelectedIndex).ToString) & """, " & _
        """" & QuoteLiteral(txtAddress1.Text) & """, """ & QuoteLiteral(txtAddress2.Text) & """, """ & QuoteLiteral(txtCity.Text) & _
        """, """ & QuoteLiteral(strCountryValue) & """, """ & QuoteLiteral(strValue) & """, """ & _
        QuoteLiteral(txtPostCode.Text) & """, """ & QuoteLiteral(txtTelephone.Text) & """, CDATE(""" & cboDateOfBirth.Value.ToShortDateString & """), """ & QuoteLiteral(txtEmailAddress.Text) & """, """ & QuoteLiteral(txtClientNum.Text) & """, """ & _
       QuoteLiteral(mobjPayFreqs(cboPayFreq.SelectedIndex).ToString) & """, " & SqlNumber(txtSalary.Text) & ", """ & QuoteLiteral(txtCell.Text) & """, CDATE(""" & Now.ToString & """), """ & strImportFlag & """, CDATE(""" & Now.ToString & """), """ & strImportFlag & """, """ & QuoteLiteral(txtTelephone.Mask.ToString) & """, """ & QuoteLiteral(txtCell.Mask) & """, """ & QuoteLiteral(txtPostCode.Mask) & """, " & CType(chkOverridePurchase.Checked, String) & ", " & CType(chkHotProspect.Checked, String) & ", " & CType(chkActiveStatus.Checked, String) & ", """ & QuoteLiteral(txtFax.Text) & """, """ & QuoteLiteral(txtFax.Mask) & """, """ & QuoteLiteral(txtEmployerOrCompany.Text) & """, " & CType(0, String)) = False Then
            objClient = Nothing
            Exit Function
        End If

        ' The new ID is passed in the same double-quoted form used in the Save literals.
        Client.AssignToGroup("", """" & objClient.ObjectID & """")

        'Expose the new objectID created
        ObjectID = objClient.ObjectID
#End Region

        '-------SAVE CLIENT_BUYERINFO RECORD
#Region "Save Client_BuyerInfo Tables 2"

        'Convert the combo value into a boolean for True/False to represent Yes/No
        Dim blnPrequalified As Boolean

        ' The comparison is case-insensitive; anything other than "YES" is saved as not
        ' prequalified. SelectedItem must not be Nothing here.
        If cboPrequalified.SelectedItem.ToString.ToUpper = "YES" Then
            blnPrequalified = True
        Else
            blnPrequalified = False
        End If

        Dim objConstructBuyer As New Client_BuyerInfo(frmMain.objCulture)
        ' The client's new ObjectID goes first, linking this row to the client. Booleans
        ' concatenated directly render as True/False, the same as the CType calls above.
        If objConstructBuyer.Save("""" & objClient.ObjectID & """, """ & _
         QuoteLiteral(txtPrimaryCity.Text) & """, """ & QuoteLiteral(mobjProvincePrimaryIDs(cboProvStatePrimary.SelectedIndex).ToString) & """, """ & _
         QuoteLiteral(txtSecondaryCity.Text) & """, """ & QuoteLiteral(mobjProvinceSecondaryIDs(cboProvStateSecondary.SelectedIndex).ToString) & """, """ & _
         QuoteLiteral(txtNeighbourhoodBuyer.Text) & """, """ & QuoteLiteral(txtMLSAreas.Text) & """, """ & QuoteLiteral(txtSchoolDistrict.Text) & """, " & _
         SqlNumber(txtMinPrice.Text) & ", " & SqlNumber(txtMaxPrice.Text) & ", """ & QuoteLiteral(mobjPropertyTypeBuyerIDs(cboPropTypeBuyer.SelectedIndex).ToString) & """, """ & _
         QuoteLiteral(txtLotSizeBuyer.Text) & """, """ & QuoteLiteral(txtBuyerNotes.Text) & """, " & SqlNumber(txtSquareFootageBuyer.Text) & ", " & _
         SqlNumber(txtNumBedroomsBuyer.Text) & ", " & SqlNumber(txtNumFullBathBuyer.Text) & ", " & SqlNumber(txtNumHalfBathBuyer.Text) & ", """ & _
         QuoteLiteral(mobjParkingTypeBuyerIDs(cboParkingBuyer.SelectedIndex).ToString) & """, """ & QuoteLiteral(cboRentOrOwnBuyer.SelectedItem.ToString) & """, """ & _
         QuoteLiteral(cboPlanningToBuy.SelectedItem.ToString) & """, CDATE(""" & cboPurchaseDate.Value.ToShortDateString & """), " & SqlNumber(txtPurchasePrice.Text) & ", " & _
         blnPrequalified & ", """ & QuoteLiteral(txtLoanOfficer.Text) & """, """ & QuoteLiteral(txtLoanCompanyName.Text) & """, """ & _
         QuoteLiteral(txtLoanCompanyAddress.Text) & """, """ & QuoteLiteral(txtLoanCompanyTelephone.Text) & """, """ & QuoteLiteral(txtLoanCompanyFax.Text) & """, """ & QuoteLiteral(txtLoanCompanyEmail.Text) & """, """ & _
         QuoteLiteral(txtHomePurchaseNotes.Text) & """, " & chkIsPurchased.Checked & ", """ & _
         QuoteLiteral(mobjHomeStyleTypeBuyerIDs(cboHomeStyleBuyer.SelectedIndex).ToString) & """, " & chkRealRemindPurchaseDate.Checked & ", " & optOverrideStdFees.Checked) = False Then
            objConstructBuyer = Nothing
            Exit Function
        End If
#End Region

#Region "Save Fees CheckList Item"
        ' The sale commission and the purchase commission are saved independently, each only when
        ' its own flag is set; a failure in the first skips the second.
        If mblnUseCustomCommission Then
            'Call to save custom commission information associated with this client
            If SaveClientCommission(Enumerations.ClientCommissionBasedOnType.CommissionOnSale, objClient.ObjectID) = False Then
                Exit Function
            End If
        End If
        If mblnUseCustomCommissionPurchase Then
            'Call to save custom commission information associated with this client
            If SaveClientCommission(Enumerations.ClientCommissionBasedOnType.CommissionOnPurchase, objClient.ObjectID) = False Then
                Exit Function
            End If
        End If
#End Region
        ' True is returned only after every step, including any commission saves, has succeeded.
        Return True
    End Function
#End Region
End Class
