' Shows contact records from a CSV source in a grid, lets the user map each column to a client or
' other-contact field and tick the records to import, then turns the ticked rows into mapper
' objects on a background worker. The constructor builds one text column per field of the first
' record, a frozen combo-box mapping row and one row per record. Each change to a mapping combo is
' cached in mColTypes. The validation steps in btnOK_Click and the worker's CreateMappings read
' that cache instead of the combo text. When the worker finishes, the collected mappers and any
' chosen group IDs go to frmImportingContactsDialog, and this form closes.
Imports System.Data.OleDb
Imports System.ComponentModel
Imports DorvaTor.Enumerations


''' <summary>
''' The grid keeps one layout throughout. Row 0 is the mapping row, with a combo box in every column
''' from 1 on. Column 0 holds each row's import tick, read as Cells(0).Value = True. Each row from 1
''' on holds one record, in the order of m_objACTContacts, with field n in column n + 1.
''' </summary>
Public Class frmImportACTContacts
    Implements IRefreshable

#Region "Member Variables"
    Private m_dataSet As DataSet
    Private m_dataAdapter As OleDbDataAdapter
    ''' <summary>
    ''' This is set only at the end of a constructor that received records. Until then
    ''' optClients_CheckedChanged does nothing, so with a missing or empty list the option buttons
    ''' have no effect.
    ''' </summary>
    Private m_blnDoneLoading As Boolean = False
    ''' <summary>
    ''' Each element is a String array holding one record's fields. The first element's length fixes
    ''' the number of grid columns, so no later record may hold more fields than the first.
    ''' </summary>
    Private m_objACTContacts As New ArrayList
    ''' <summary>
    ''' CreateMappings fills this on the worker thread with one ClientMapper per ticked row, and
    ''' RunWorkerCompleted passes it to frmImportingContactsDialog.
    ''' </summary>
    Private m_objMappedClients As New ArrayList
    ''' <summary>
    ''' CreateMappings fills this with one OtherContactMapper per ticked row when m_Type is
    ''' OtherContact, and RunWorkerCompleted hands it to the import dialog.
    ''' </summary>
    Private m_objMappedOtherContacts As New ArrayList
    ''' <summary>
    ''' This picks the mapping-row choices, the required-field rule, the CreateMappings branch and
    ''' which list the worker fills. Only optClients_CheckedChanged assigns it.
    ''' </summary>
    Private m_Type As ContactMapperType
    ''' <summary>
    ''' Holds the field type for each grid column, indexed like the columns. Element 0, the tick
    ''' column, stays None. The others follow the combo choices through dataGrid_CellValueChanged,
    ''' so later steps never read the combo cells.
    ''' </summary>
    Private mColTypes() As ImportContactFieldTypes
    ''' <summary>
    ''' Holds the group IDs picked through the groups menu. They are handed to the import dialog
    ''' only for clients and are cleared when the Other Contacts option is chosen.
    ''' </summary>
    Private mstrGroupsIDsToAssign As String = ""
#End Region

#Region "Constructors"
    ''' <summary>
    ''' Expects argACTContacts to hold String arrays. The description reflects whichever option
    ''' InitializeComponent left checked. A missing or empty list stops right after the titles are
    ''' set, leaving an empty grid.
    ''' </summary>
    Public Sub New(ByVal argACTContacts As ArrayList)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Dim strDescript As String
        ' Add any initialization after the InitializeComponent() call.
        strDescript = "Complete the missing data for the selected Contact.  These details will be used to create a new "
        If optClients.Checked Then
            strDescript = strDescript & "Client."
        ElseIf optOtherContacts.Checked Then
            strDescript = strDescript & "Other Contact."
        End If
        lblDescription.Text = strDescript
        Me.Text = Me.Text & " CSV"
        lblTitle.Text = lblTitle.Text & " CSV"
        m_objACTContacts = argACTContacts
        If m_objACTContacts Is Nothing Then Exit Sub
        If m_objACTContacts.Count = 0 Then Exit Sub
        ' The order matters. Columns must exist before SetupHeaderRow fills row 0 and mColTypes,
        ' and the mapping row must sit at index 0 before RefreshACTContactRows writes records from
        ' row 1.
        BuildColumns()
        SetupHeaderRow()
        RefreshACTContactRows()
        dataGrid.AutoResizeRows(DataGridViewAutoSizeRowsMode.AllCells)
        m_blnDoneLoading = True
    End Sub
#End Region

#Region "Column/Row Setup"
    ''' <summary>
    ''' Adds one text column per field of the first record, after column 0, which this method does
    ''' not create, and then sizes mColTypes to match.
    ''' </summary>
    Private Sub BuildColumns()
        Dim objRawLine() As String
        Dim x As Long

        objRawLine = CType(m_objACTContacts(0), String())

        ' SuspendLayout and ResumeLayout bracket the bulk column adds so the grid lays itself out
        ' once rather than per column.
        dataGrid.SuspendLayout()
        For x = 0 To objRawLine.Length - 1
            dataGrid.Columns.Add(CreateNewColumn(x))
        Next
        dataGrid.ResumeLayout()
        ' ReDim with upper bound Length gives Length + 1 elements, one per grid column including
        ' column 0. With 5 fields, the grid has columns 0 to 5 and mColTypes has indices 0 to 5.
        ReDim mColTypes(objRawLine.Length)
    End Sub

    ''' <summary>
    ''' Builds the frozen mapping row at index 0 and resets every column type to None. With Reset,
    ''' the old mapping row is removed first, so a rebuild replaces it instead of stacking a second
    ''' one. Without Reset, no mapping row may exist yet.
    ''' </summary>
    Private Sub SetupHeaderRow(Optional ByVal Reset As Boolean = False)
        Dim aRow As New DataGridViewRow
        Dim cbo As DataGridViewComboBoxCell
        Dim x As Integer

        aRow.Frozen = True
        aRow.DefaultCellStyle = dataGrid.RowHeadersDefaultCellStyle
        aRow.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        aRow.Visible = True
        If Reset Then
            dataGrid.Rows.RemoveAt(0)
        End If
        dataGrid.Rows.Insert(0, aRow)
        ' Column 0 gets no combo box. It keeps the column's own cell, whose value
        ' dataGrid_CellValueChanged copies to every record as a select all or none.
        mColTypes(0) = ImportContactFieldTypes.None
        dataGrid.SuspendLayout()
        For x = 1 To (dataGrid.Columns.Count - 1)
            cbo = New DataGridViewComboBoxCell
            ' The item list depends on m_Type at the time of the call, so after a type change the
            ' row must be rebuilt, as optClients_CheckedChanged does.
            cbo.Items.AddRange(GetHeaderComboBoxItems)
            ' Every column starts at item 0, '(Not Imported)', which matches the None stored just
            ' below.
            cbo.Value = cbo.Items(0).ToString
            dataGrid.Rows(0).Cells(x) = cbo
            mColTypes(x) = ImportContactFieldTypes.None
        Next
        dataGrid.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Returns the field names offered in the mapping row: 16 for clients and 15 for other
    ''' contacts, each list starting with '(Not Imported)'. The texts must match GetColTypeFromText
    ''' and the literals in RequiredFieldsArePresent exactly, since columns are typed and checked by
    ''' string comparison.
    ''' </summary>
    Private Function GetHeaderComboBoxItems() As Object()
        Select Case m_Type
            Case ContactMapperType.Client
                Dim Items(15) As Object
                Items(0) = "(Not Imported)"
                Items(1) = "First Name"
                Items(2) = "Last Name"
                Items(3) = "Address 1"
                Items(4) = "Address 2"
                Items(5) = "City"
                Items(6) = "Prov/State"
                Items(7) = "Country"
                Items(8) = "Post Code"
                Items(9) = "Telephone"
                Items(10) = "Cellular"
                Items(11) = "Fax"
                Items(12) = "Email"
                Items(13) = "Client #"
                Items(14) = "Employer/Company"
                Items(15) = "Notes"
                Return Items
            Case ContactMapperType.OtherContact
                Dim Items(14) As Object
                Items(0) = "(Not Imported)"
                Items(1) = "Contact Name"
                Items(2) = "Business Name"
                Items(3) = "Business Address"
                Items(4) = "City"
                Items(5) = "Prov/State"
                Items(6) = "Country"
                Items(7) = "Post Code"
                Items(8) = "Telephone"
                Items(9) = "Cellular"
                Items(10) = "Fax"
                Items(11) = "Email"
                Items(12) = "Website"
                Items(13) = "Secondary Contact"
                Items(14) = "Notes"
                Return Items
            Case Else
                Return Nothing
        End Select
    End Function

    ''' <summary>
    ''' Column names are zero-based and captions one-based: colIndex 0 gives the name 'col0' and the
    ''' caption 'Field 1'.
    ''' </summary>
    Private Function CreateNewColumn(ByVal colIndex As Long) As DataGridViewColumn
        Dim colNew As New DataGridViewTextBoxColumn
        ' Sorting stays off so that row 0 remains the mapping row and row y keeps record y - 1 of
        ' m_objACTContacts, which every loop here assumes.
        colNew.SortMode = DataGridViewColumnSortMode.NotSortable
        colNew.Name = "col" & colIndex
        colNew.HeaderText = "Field " & colIndex + 1
        Return colNew
    End Function

    ''' <summary>
    ''' Adds one grid row per record after the mapping row and copies field x of each record into
    ''' column x + 1. With argClearAll, the grid is emptied and the mapping row rebuilt first, so
    ''' data rows again start at index 1.
    ''' </summary>
    Private Sub RefreshACTContactRows(Optional ByVal argClearAll As Boolean = False)
        Dim Values() As String
        Dim x As Integer
        ' Starts at 1 because row 0 is the mapping row.
        Dim y As Long = 1

        If argClearAll Then
            dataGrid.Rows.Clear()
            SetupHeaderRow()
        End If
        ' All rows are added in one call, and the loop then fills them in list order. For example,
        ' the third record lands in row 3.
        dataGrid.Rows.Add(m_objACTContacts.Count)
        For Each Values In m_objACTContacts
            For x = 0 To Values.Length - 1
                dataGrid.Rows(y).Cells(x + 1).Value = Values(x)
            Next
            y += 1
        Next
    End Sub
    ''' <summary>
    ''' Compares each mapped column's choice with every column to its right and fails on the first
    ''' match, while '(Not Imported)' may repeat freely. For example, columns 2 and 5 both set to
    ''' 'City' returns False.
    ''' </summary>
    Private Function NoDuplicateFields() As Boolean
        Dim x, y As Integer
        Dim CurrentText, TextValue As String
        For x = 1 To (dataGrid.Columns.Count - 1)
            CurrentText = CType(dataGrid.Rows(0).Cells(x).Value, String)
            If CurrentText <> "(Not Imported)" Then
                For y = (x + 1) To (dataGrid.Columns.Count - 1)
                    TextValue = CType(dataGrid.Rows(0).Cells(y).Value, String)
                    If CurrentText = TextValue Then
                        Return False
                    End If
                Next
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Counts ticked record rows, passing over the mapping row. CheckIfImportViolatesTrial adds
    ''' this count to the stored customer count.
    ''' </summary>
    Private Function GetImportCount() As Integer
        Dim intCount As Integer = 0
        Dim x As Integer

        For x = 1 To dataGrid.Rows.Count - 1
            If dataGrid.Rows(x).Cells(0).Value = True Then intCount += 1
        Next

        Return intCount

    End Function

    ''' <summary>
    ''' Checks the mapping row for the fields each type needs: both 'First Name' and 'Last Name' for
    ''' clients, and 'Contact Name' for other contacts. It shows its own warning, so btnOK_Click
    ''' only stops on False. Any other m_Type passes.
    ''' </summary>
    Private Function RequiredFieldsArePresent() As Boolean
        Dim x As Integer
        Dim blnHasFirstName As Boolean = False
        Dim blnHasLastName As Boolean = False
        Dim blnHasContactName As Boolean = False
        Select Case m_Type
            Case ContactMapperType.Client
                For x = 1 To (dataGrid.Columns.Count - 1)
                    If dataGrid.Rows(0).Cells(x).Value = "First Name" Then
                        blnHasFirstName = True
                        Exit For
                    End If
                Next
                If blnHasFirstName = False Then
                    MessageBox.Show("You must select one column for the First Name field.", "First Name Required", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If
                For x = 1 To (dataGrid.Columns.Count - 1)
                    If dataGrid.Rows(0).Cells(x).Value = "Last Name" Then
                        blnHasLastName = True
                        Exit For
                    End If
                Next
                If blnHasLastName = False Then
                    MessageBox.Show("You must select one column for the Last Name field.", "Last Name Required", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If
            Case ContactMapperType.OtherContact
                For x = 1 To (dataGrid.Columns.Count - 1)
                    If dataGrid.Rows(0).Cells(x).Value = "Contact Name" Then
                        blnHasContactName = True
                        Exit For
                    End If
                Next
                If blnHasContactName = False Then
                    MessageBox.Show("You must select one column for the Contact Name field.", "Contact Name Required", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If
        End Select
        'All required checks passed
        Return True
    End Function

    ''' <summary>
    ''' Returns True at the first column mapped to anything other than '(Not Imported)'. When no
    ''' column is mapped, the function ends without a Return and yields False, the Boolean default.
    ''' </summary>
    Private Function AtLeastOneFieldSelected() As Boolean
        Dim x As Integer
        Dim TextValue As String
        For x = 1 To (dataGrid.Columns.Count - 1)
            TextValue = CType(dataGrid.Rows(0).Cells(x).Value, String)
            If TextValue <> "(Not Imported)" Then
                Return True
            End If
        Next
    End Function

    ''' <summary>
    ''' Returns True as soon as any record row is ticked. The mapping row at index 0 is never
    ''' examined.
    ''' </summary>
    Private Function RowsAreSelected() As Boolean
        Dim x As Long
        For x = 1 To dataGrid.Rows.Count - 1
            If dataGrid.Rows(x).Cells(0).Value = True Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Checks every data cell against its column's cached type from mColTypes and stops at the
    ''' first cell ColumnDataIsValid rejects. The outer loop starts at 1 to pass over the mapping
    ''' row.
    ''' </summary>
    Private Function AllColumnTypesAreOK() As Boolean
        Dim y As Long
        Dim x As Integer
        For y = 1 To dataGrid.Rows.Count - 1
            For x = 1 To dataGrid.Columns.Count - 1
                If Not ColumnDataIsValid(mColTypes(x), CType(dataGrid.Rows(y).Cells(x).Value, String)) Then Return False
            Next
        Next
        Return True
    End Function

    Private Function ColumnDataIsValid(ByVal colType As ImportContactFieldTypes, ByVal Value As String) As Boolean
        Select Case colType

            Case Else
                Return True

        End Select

    End Function
#End Region

    Public Sub RefreshMe() Implements IRefreshable.RefreshMe

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs whenever optClients turns on or off, and the branch taken follows whichever option is
    ''' checked at that moment. Either branch rebuilds the mapping row with the new type's items, so
    ''' all column choices are lost and mColTypes returns to None.
    ''' </summary>
    Private Sub optClients_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optClients.CheckedChanged
        ' Ignored during construction and when no records were loaded, since the grid then has no
        ' mapping row to rebuild.
        If m_blnDoneLoading = False Then Exit Sub
        Dim strDescript As String
        strDescript = "Complete the missing data for the selected Contact.  These details will be used to create a new "
        If optClients.Checked Then
            strDescript = strDescript & "Client."
            ' m_Type must be set before SetupHeaderRow, because the combo items are chosen from
            ' it.
            m_Type = ContactMapperType.Client
            GroupsToolStripMenuItem.Enabled = True
            SetupHeaderRow(True)
        ElseIf optOtherContacts.Checked Then
            strDescript = strDescript & "Other Contact."
            m_Type = ContactMapperType.OtherContact
            ' Group assignment applies only to clients, so the menu is disabled and any chosen
            ' groups and their label are dropped.
            GroupsToolStripMenuItem.Enabled = False
            lblProgress.Text = ""
            mstrGroupsIDsToAssign = Nothing
            SetupHeaderRow(True)
        End If
        lblDescription.Text = strDescript
    End Sub

    ''' <summary>
    ''' Each failing check shows a warning and returns, leaving the grid as it was so the user can
    ''' correct it and press OK again. RequiredFieldsArePresent shows its own warning.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        'Check each column for data type and seleted field type...
        'Step 1 - Check if at least one row is marked for import
        If Not RowsAreSelected() Then
            MessageBox.Show("You have not selected any records for import.  Select one or more record by checking the box in the first column.  To select all records, click Edit --> Select All.", _
                       "No Rows Selected", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        'Step 2 - Check if at least one column is selected for import
        If Not AtLeastOneFieldSelected() Then
            MessageBox.Show("At least one column must be assigned to a field.", "No Columns Selected for Import", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        'Step 3 - Check if multiple Imported columns are set to the same field.
        If Not NoDuplicateFields() Then
            MessageBox.Show("Two or more columns have been assigned to the same field setting.  Each column must be unique or set to (Not Imported).", _
                            "Duplicate Fields", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        'Step 4 - Check for minimum required data (First and Last name for clients, Contact Name for Other Contacts)
        If Not RequiredFieldsArePresent() Then Exit Sub

        'Step 5 - Check that the data from the CSV file matches the selected field types
        If Not AllColumnTypesAreOK() Then
            MessageBox.Show("Some of the data you are trying to import does not match the type of data expected for its field setting.  For example, you may be trying to import non-dates into the Date of Birth field, etc.", _
                            "Invalid Data", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        'Step 6 - Check for trial limits
        If m_Type = ContactMapperType.Client Then
            If CheckIfImportViolatesTrial() Then
                MessageBox.Show("Importing these clients would violate the client limit for the " & frmMain.objCulture.VersionInfo.Description & " version. Please upgrade DorvaTor Accelerator to import additional clients.", _
                                "Upgrade DorvaTor Accelerator", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        End If

        'Confirm import
        If MessageBox.Show("You are about to import the selected records into your database. Continue?", _
                            "Confirm Import", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) <> DialogResult.Yes Then Exit Sub
        ' ProgressPercentage is used as a record counter, not a percent, so the bar's maximum is
        ' the row count. With 10 records the grid has 11 rows, and the worker reports at most 10.
        progBar.Maximum = dataGrid.Rows.Count
        ' Both buttons are disabled so neither can close the form or start the worker again while
        ' it runs. RunWorkerAsync throws when the BackgroundWorker is already busy.
        btnCancel.Enabled = False
        btnOK.Enabled = False
        BackgroundWorker1.RunWorkerAsync()

    End Sub

    ''' <summary>
    ''' The count with filter '1=1' covers every CUSTOMER row and is fetched before the trial test,
    ''' so it runs for every version. For a trial, the result is True when stored plus ticked rows
    ''' exceed MaxClients; otherwise the function ends without a Return and yields False.
    ''' </summary>
    Private Function CheckIfImportViolatesTrial() As Boolean
        Dim lngCurrentCustomers As Integer = CInt(Culture.GetRecordCount("CUSTOMER", "1=1", frmMain.objCulture.DatabaseConnString))

        If frmMain.objCulture.VersionInfo.IsVersionTrial = True Then
            ' For example, 45 stored, 10 ticked and a limit of 50 gives 55 > 50, so True.
            If lngCurrentCustomers + Me.GetImportCount > frmMain.objCulture.VersionInfo.MaxClients Then Return True Else Return False
        End If

    End Function

    ''' <summary>
    ''' Turns a missing cell value into an empty string so Mid and the mapper properties always
    ''' receive text.
    ''' </summary>
    Private Function NZ(ByVal Value As Object) As String
        If Value Is Nothing Then Return ""
        Return Value.ToString
    End Function

    ''' <summary>
    ''' Runs on the worker thread and appends one mapper per ticked row to objMappings, reading each
    ''' cell by its column's cached type in mColTypes. Text is cut with Mid: Mid(s, 1, 50) keeps the
    ''' first 50 characters and leaves shorter text unchanged. Unknown countries and provinces are
    ''' created through Country and Province as a side effect.
    ''' </summary>
    Private Sub CreateMappings(ByRef objMappings As ArrayList, ByVal worker As BackgroundWorker, ByVal e As DoWorkEventArgs)
        Dim clientMap As ClientMapper
        Dim otherContactMap As OtherContactMapper
        Dim x As Integer
        Dim y As Long
        ' These are declared once for all rows. Every row visits the same mapped columns, so a
        ' mapped Country or Prov/State column overwrites them per row, and an unmapped one leaves
        ' them empty.
        Dim strProvState As String = ""
        Dim strCountry As String = ""
        ' The running count passed to ReportProgress. For clients it counts every record row,
        ' ticked or not; for other contacts it counts only ticked rows.
        Dim i As Integer = 0
        Select Case m_Type
            Case ContactMapperType.Client
                For y = 1 To dataGrid.Rows.Count - 1
                    If dataGrid.Rows(y).Cells(0).Value = True Then
                        clientMap = New ClientMapper
                        clientMap.Checked = True
                        For x = 1 To dataGrid.Columns.Count - 1
                            Select Case mColTypes(x)
                                Case ImportContactFieldTypes.Address1
                                    clientMap.Address1 = Mid(NZ(dataGrid.Rows(y).Cells(x).Value), 1, 50)
                                Case ImportContactFieldTypes.Address2
                                    clientMap.Address2 = Mid(NZ(dataGrid.Rows(y).Cells(x).Value), 1, 50)
                                Case ImportContactFieldTypes.BizAddress
                                    'Do Nothing
                                Case ImportContactFieldTypes.Cellular
                                    clientMap.Cellular = NZ(dataGrid.Rows(y).Cells(x).Value)
                                Case ImportContactFieldTypes.City
                                    clientMap.City = Mid(NZ(dataGrid.Rows(y).Cells(x).Value), 1, 50)
                                Case ImportContactFieldTypes.ClientNum
                                    clientMap.ClientNum = Mid(NZ(dataGrid.Rows(y).Cells(x).Value), 1, 50)
                                Case ImportContactFieldTypes.Country
                                    strCountry = Mid(NZ(dataGrid.Rows(y).Cells(x).Value), 1, 50)
                                Case ImportContactFieldTypes.Email
                                    clientMap.EmailAddress = Mid(NZ(dataGrid.Rows(y).Cells(x).Value), 1, 255)
                                Case ImportContactFieldTypes.FirstName
                                    ' A blank or missing first name becomes the literal 'First
                                    ' Name', so every client gets a non-empty first name. Last
                                    ' Name below follows the same rule.
                                    If (dataGrid.Rows(y).Cells(x).Value = "") Or dataGrid.Rows(y).Cells(x).Value Is Nothing Then
                                        clientMap.FirstName = "First Name"
                                    Else
                                        clientMap.FirstName = Mid(dataGrid.Rows(y).Cells(x).Value.ToString, 1, 255)
                                    End If
                                Case ImportContactFieldTypes.LastName
                                    If (dataGrid.Rows(y).Cells(x).Value = "") Or dataGrid.Rows(y).Cells(x).Value Is Nothing Then
                                        clientMap.LastName = "Last Name"
                                    Else
                                        clientMap.LastName = Mid(dataGrid.Rows(y).Cells(x).Value.ToString, 1, 255)
                                    End If
                                Case ImportContactFieldTypes.PostCode
                                    clientMap.PostCode = Mid(NZ(dataGrid.Rows(y).Cells(x).Value), 1, 50)
                                Case ImportContactFieldTypes.Notes
                                    clientMap.Notes = NZ(dataGrid.Rows(y).Cells(x).Value)
                                Case ImportContactFieldTypes.ProvinceState
                                    ' A missing cell clears the province, so the province falls
                                    ' back to the user's default further down.
                                    If Not dataGrid.Rows(y).Cells(x).Value Is Nothing Then
                                        strProvState = Mid(dataGrid.Rows(y).Cells(x).Value.ToString, 1, 50)
                                    Else
                                        strProvState = ""
                                    End If
                                Case ImportContactFieldTypes.Telephone
                                    clientMap.Telephone = NZ(dataGrid.Rows(y).Cells(x).Value)
                                Case ImportContactFieldTypes.Fax
                                    clientMap.Fax = NZ(dataGrid.Rows(y).Cells(x).Value)
                                Case ImportContactFieldTypes.EmployerCompany
                                    clientMap.EmployerCompany = NZ(dataGrid.Rows(y).Cells(x).Value)
                                Case Else
                                    'Do Nothing
                            End Select
                        Next
                        ' The country is settled before the province because CreateProvince needs
                        ' the country name. A blank country takes the user's default, and an
                        ' unknown one is created first.
                        clientMap.Country = strCountry
                        If clientMap.Country = "" Or clientMap.Country Is Nothing Then
                            clientMap.Country = CStr(frmMain.objCulture.UserCountryAsText)
                        Else
                            If Country.CountryExists(clientMap.Country) = False Then _
                                Country.CreateCountry(clientMap.Country)
                        End If
                        'END COUNTRY SECTION
                        'BEGIN PROVINCE SECTION
                        clientMap.ProvinceState = strProvState
                        ' The province follows the same rule: a blank takes the user's province,
                        ' and an unknown name is created under the country just settled.
                        If clientMap.ProvinceState = "" Or clientMap.ProvinceState Is Nothing Then
                            clientMap.ProvinceState = CStr(frmMain.objCulture.UserProvinceAsText)
                        Else
                            If Province.ProvExists(clientMap.ProvinceState) = False Then _
                                Province.CreateProvince(clientMap.ProvinceState, clientMap.Country)
                        End If
                        'END PROVINCE SECTION
                        objMappings.Add(clientMap)
                        i += 1
                        ' Reports the running count and passes the client's full name as the user
                        ' state.
                        worker.ReportProgress(i, clientMap.FirstName & " " & clientMap.LastName)
                    Else
                        i += 1
                        ' Unticked rows still advance the count, so for clients the reported value
                        ' reaches the number of record rows.
                        worker.ReportProgress(i, "Skipping unselected record...")
                    End If
                Next
            Case ContactMapperType.OtherContact
                For y = 1 To dataGrid.Rows.Count - 1
                    ' Unlike the client branch, unticked rows here report nothing, so the count
                    ' tracks only converted records.
                    If dataGrid.Rows(y).Cells(0).Value = True Then
                        otherContactMap = New OtherContactMapper
                        otherContactMap.Checked = True
                        For x = 1 To dataGrid.Columns.Count - 1
                            Select Case mColTypes(x)
                                Case ImportContactFieldTypes.BizAddress
                                    ' Other-contact limits differ from the client ones: address
                                    ' 100, cellular 25, most other fields 50 or 255, and notes
                                    ' uncut.
                                    otherContactMap.Address = Mid(NZ(dataGrid.Rows(y).Cells(x).Value), 1, 100)
                                Case ImportContactFieldTypes.BusinessName
                                    otherContactMap.BusinessName = Mid(NZ(dataGrid.Rows(y).Cells(x).Value), 1, 255)
                                Case ImportContactFieldTypes.Cellular
                                    otherContactMap.Cellular = Mid(NZ(dataGrid.Rows(y).Cells(x).Value), 1, 25)
                                Case ImportContactFieldTypes.City
                                    otherContactMap.City = Mid(NZ(dataGrid.Rows(y).Cells(x).Value), 1, 50)
                                Case ImportContactFieldTypes.ContactName
                                    ' A blank or missing contact name becomes the literal 'Contact
                                    ' Name', keeping the required field non-empty.
                                    If (dataGrid.Rows(y).Cells(x).Value = "") Or dataGrid.Rows(y).Cells(x).Value Is Nothing Then
                                        otherContactMap.ContactName = "Contact Name"
                                    Else
                                        otherContactMap.ContactName = Mid(dataGrid.Rows(y).Cells(x).Value.ToString, 1, 255)
                                    End If
                                Case ImportContactFieldTypes.Country
                                    strCountry = Mid(NZ(dataGrid.Rows(y).Cells(x).Value), 1, 50)
                                Case ImportContactFieldTypes.Email
                                    otherContactMap.EmailAddress = Mid(NZ(dataGrid.Rows(y).Cells(x).Value), 1, 255)
                                Case ImportContactFieldTypes.Fax
                                    otherContactMap.FaxNumber = Mid(NZ(dataGrid.Rows(y).Cells(x).Value), 1, 50)
                                Case ImportContactFieldTypes.Notes
                                    otherContactMap.Notes = NZ(dataGrid.Rows(y).Cells(x).Value)
                                Case ImportContactFieldTypes.PostCode
                                    otherContactMap.PostCode = Mid(NZ(dataGrid.Rows(y).Cells(x).Value), 1, 50)
                                Case ImportContactFieldTypes.ProvinceState
                                    If Not dataGrid.Rows(y).Cells(x).Value Is Nothing Then
                                        strProvState = Mid(dataGrid.Rows(y).Cells(x).Value.ToString, 1, 50)
                                    Else
                                        strProvState = ""
                                    End If
                                Case ImportContactFieldTypes.SecondaryContact
                                    otherContactMap.SecondName = Mid(NZ(dataGrid.Rows(y).Cells(x).Value), 1, 50)
                                Case ImportContactFieldTypes.Telephone
                                    otherContactMap.Telephone = Mid(NZ(dataGrid.Rows(y).Cells(x).Value), 1, 50)
                                Case ImportContactFieldTypes.Website
                                    otherContactMap.WebsiteURL = Mid(NZ(dataGrid.Rows(y).Cells(x).Value), 1, 255)
                                Case Else
                                    'Do Nothing
                            End Select
                        Next
                        otherContactMap.Country = strCountry
                        ' The country and province are resolved as in the client branch: the
                        ' user's defaults for blanks, and new records for unknown names.
                        If otherContactMap.Country = "" Or otherContactMap.Country Is Nothing Then
                            otherContactMap.Country = CStr(frmMain.objCulture.UserCountryAsText)
                        Else
                            If Country.CountryExists(otherContactMap.Country) = False Then _
                                Country.CreateCountry(otherContactMap.Country)
                        End If
                        'END COUNTRY SECTION
                        'BEGIN PROVINCE SECTION
                        otherContactMap.ProvState = strProvState
                        If otherContactMap.ProvState = "" Or otherContactMap.ProvState Is Nothing Then
                            otherContactMap.ProvState = CStr(frmMain.objCulture.UserProvinceAsText)
                        Else
                            If Province.ProvExists(otherContactMap.ProvState) = False Then _
                                Province.CreateProvince(otherContactMap.ProvState, otherContactMap.Country)
                        End If
                        'END PROVINCE SECTION
                        objMappings.Add(otherContactMap)
                        i += 1
                        worker.ReportProgress(i, otherContactMap.ContactName)
                    End If
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Fires for every cell change, including record cells written by RefreshACTContactRows, which
    ''' match neither branch below.
    ''' </summary>
    Private Sub dataGrid_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dataGrid.CellValueChanged
        'If user is clicking column header, handle unique scenarios
        If e.ColumnIndex = 0 And e.RowIndex = 0 Then
            dataGrid.SuspendLayout()
            For y As Long = 1 To dataGrid.Rows.Count - 1
                dataGrid.Rows(y).Cells(0).Value = dataGrid.Rows(0).Cells(0).Value
            Next
            dataGrid.ResumeLayout()
        End If

        'Set column types appropriately, so they can be checked later without the ComboBox being present
        If e.RowIndex = 0 And e.ColumnIndex <> 0 Then
            If dataGrid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value <> "(Not Imported)" Then
                dataGrid.SuspendLayout()
                mColTypes(e.ColumnIndex) = GetColTypeFromText(CType(dataGrid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value, String))
                dataGrid.ResumeLayout()
            Else
                dataGrid.SuspendLayout()
                mColTypes(e.ColumnIndex) = ImportContactFieldTypes.None
                dataGrid.ResumeLayout()

            End If
        End If
    End Sub

    ''' <summary>
    ''' Maps a combo text to its field type by exact match. Text not listed yields the enum's
    ''' default value, because the function then ends without a Return.
    ''' </summary>
    Private Function GetColTypeFromText(ByVal argText As String) As ImportContactFieldTypes
        Select Case argText
            Case "First Name"
                Return ImportContactFieldTypes.FirstName
            Case "Last Name"
                Return ImportContactFieldTypes.LastName
            Case "Address 1"
                Return ImportContactFieldTypes.Address1
            Case "Address 2"
                Return ImportContactFieldTypes.Address2
            Case "Business Address"
                Return ImportContactFieldTypes.BizAddress
            Case "City"
                Return ImportContactFieldTypes.City
            Case "Prov/State"
                Return ImportContactFieldTypes.ProvinceState
            Case "Country"
                Return ImportContactFieldTypes.Country
            Case "Post Code"
                Return ImportContactFieldTypes.PostCode
            Case "Telephone"
                Return ImportContactFieldTypes.Telephone
            Case "Cellular"
                Return ImportContactFieldTypes.Cellular
            Case "Employer/Company"
                Return ImportContactFieldTypes.EmployerCompany
            Case "Client #"
                Return ImportContactFieldTypes.ClientNum
            Case "Notes"
                Return ImportContactFieldTypes.Notes
            Case "Email"
                Return ImportContactFieldTypes.Email
            Case "Website"
                Return ImportContactFieldTypes.Website
            Case "Secondary Contact"
                Return ImportContactFieldTypes.SecondaryContact
            Case "Fax"
                Return ImportContactFieldTypes.Fax
            Case "Contact Name"
                Return ImportContactFieldTypes.ContactName
            Case "Business Name"
                Return ImportContactFieldTypes.BusinessName
        End Select
    End Function

    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem.Click
        SelectAll()
    End Sub

    ''' <summary>
    ''' Ticks every record row and leaves the mapping row's column-0 cell unchanged.
    ''' </summary>
    Private Sub SelectAll()
        Dim y As Long
        dataGrid.SuspendLayout()
        For y = 1 To dataGrid.Rows.Count - 1
            dataGrid.Rows(y).Cells(0).Value = True
        Next
        dataGrid.ResumeLayout()
    End Sub


    ''' <summary>
    ''' Clears the tick on every record row, starting at 1 so the mapping row is left alone.
    ''' </summary>
    Private Sub DeselectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeselectAllToolStripMenuItem.Click
        Dim y As Long
        dataGrid.SuspendLayout()
        For y = 1 To dataGrid.Rows.Count - 1
            dataGrid.Rows(y).Cells(0).Value = False
        Next
        dataGrid.ResumeLayout()
    End Sub


    ''' <summary>
    ''' Flips each record row's tick with a late-bound Not on the cell value, skipping the mapping
    ''' row.
    ''' </summary>
    Private Sub InvertSelectionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InvertSelectionToolStripMenuItem.Click
        Dim y As Long
        dataGrid.SuspendLayout()
        For y = 1 To dataGrid.Rows.Count - 1
            dataGrid.Rows(y).Cells(0).Value = Not dataGrid.Rows(y).Cells(0).Value
        Next
        dataGrid.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Fills the mapped-client or mapped-other-contact list for the current m_Type. Any exception
    ''' thrown here reaches RunWorkerCompleted as e.Error.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim worker As BackgroundWorker = CType(sender, BackgroundWorker)
        If m_Type = ContactMapperType.Client Then
            CreateMappings(m_objMappedClients, worker, e)
        ElseIf m_Type = ContactMapperType.OtherContact Then
            CreateMappings(m_objMappedOtherContacts, worker, e)
        End If
    End Sub


    ''' <summary>
    ''' e.ProgressPercentage carries CreateMappings' running count, which stays within
    ''' progBar.Maximum since that was set to the full row count.
    ''' </summary>
    Private Sub BackgroundWorker1_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged
        progBar.Value = e.ProgressPercentage
        lblProgress.Text = "Converting record " & CStr(e.ProgressPercentage) & " of " & dataGrid.Rows.Count
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' An error thrown in the worker stopped the conversion: the user is told, and the window stays.
        If e.Error IsNot Nothing Then
            MessageBox.Show("An error occurred while converting the contacts: " & e.Error.Message, "Import Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            btnCancel.Enabled = True
            btnOK.Enabled = True
            Exit Sub
        End If
        lblProgress.Text = "Starting Import..."
        ' Group IDs are passed only for clients. For other contacts they were already cleared when
        ' that option was chosen.
        If m_Type = ContactMapperType.Client Then
            Dim frmMapped As New frmImportingContactsDialog(m_objMappedClients, m_Type, _
                                                          frmMain.tabBaseCollection)
            frmMapped.GroupsToAssign = mstrGroupsIDsToAssign
            btnCancel.Enabled = True
            Me.Close()
            frmMapped.ShowDialog()
        Else
            Dim frmMapped As New frmImportingContactsDialog(m_objMappedOtherContacts, m_Type, _
                                                          frmMain.tabBaseCollection)
            btnCancel.Enabled = True
            Me.Close()
            frmMapped.ShowDialog()
        End If
    End Sub


    ''' <summary>
    ''' Lets the user pick groups for imported clients. OK with a non-empty selection stores the ID
    ''' list and shows the matching group names; Cancel or an empty selection clears both the IDs
    ''' and the label.
    ''' </summary>
    Private Sub AssignImportedRecordToGroupsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AssignImportedRecordToGroupsToolStripMenuItem.Click
        Dim frmGroupAssignment As New frmGroupAssignment
        If frmGroupAssignment.ShowDialog = DialogResult.OK Then
            If frmGroupAssignment.SelectedGroupIDsList <> "" Then
                lblProgress.Text = "Imported Clients will be assigned to the following Groups: " & Client.GetGroupAssignmentsFromGroupIDs(frmGroupAssignment.SelectedGroupIDsList)
                mstrGroupsIDsToAssign = frmGroupAssignment.SelectedGroupIDsList
            Else
                lblProgress.Text = ""
                mstrGroupsIDsToAssign = ""
            End If
        Else
            lblProgress.Text = ""
            mstrGroupsIDsToAssign = ""
        End If
    End Sub
End Class
