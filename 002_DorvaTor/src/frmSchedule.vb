''' <summary>
''' Dialog that creates or edits one SCHEDULE row, named either after an employee on the project or
''' with a custom name, and holding work-day start and end times and a default flag. The constructor
''' loads the employee list first; in edit mode it then fills the controls from the stored record
''' and keeps that record's ID for the later UPDATE. Employee names go into the combo box and their
''' IDs go into mobjEmployeeIDList in the same order, so the combo's SelectedIndex picks the
''' matching ID. The OK button and the "save changes?" prompt on closing both call Save. Save uses
''' Mode to choose between an insert and an UPDATE, each built as SQL text in which QuoteText
''' doubles the quotes inside every string literal.
''' </summary>
Public Class frmSchedule
    Inherits dlgBaseDialog
    ''' <summary>
    ''' Cleared after loading and after OK. Form_Closing asks whether to save only while this is
    ''' True.
    ''' </summary>
    Private mblnDirty As Boolean = False
    Private mblnDoneLoading As Boolean = False
    ''' <summary>
    ''' Holds employee IDs at the same positions as the names bound to cboEmployees. For rows
    ''' ("7","Ann") and ("3","Bob"), selecting index 1 gives ID "3".
    ''' </summary>
    Private mobjEmployeeIDList As New ArrayList
    ''' <summary>
    ''' ID of the record being edited. It is set only in edit mode and goes into the UPDATE's WHERE
    ''' clause.
    ''' </summary>
    Private mobjObjectID As String = ""

    Protected Overrides Function Save() As Boolean

        ' Any other mode saves nothing.
        If Mode = Enumerations.DialogMode.NewRecord Then
            SaveSchedule()
        ElseIf Mode = Enumerations.DialogMode.EditRecord Then
            ReSaveSchedule()
        End If

    End Function

    Private Sub InitStoredScheduleList()
        Dim objDataAccess = New DataAccess(frmMain.objCulture.DatabaseConnString)
        Dim objDataReader As OleDb.OleDbDataReader
        Dim alTmp As New ArrayList

        Try
            ' The ORDER BY fixes the name order, and both the combo list and the ID list are
            ' filled in that same order.
            objDataReader = objDataAccess.blnExecuteSQL("SELECT ID, FullName FROM EMPLOYEES_ON_PROJECT ORDER BY FullName", False)
            If objDataReader Is Nothing Then
                Return
            End If
            ' The names go into a temporary list so the combo is bound once, after reading
            ' finishes.
            While objDataReader.Read
                alTmp.Add(DataAccess.DBNz(objDataReader.Item("FullName")))
                mobjEmployeeIDList.Add(objDataReader.Item("ID"))
            End While
            cboEmployees.BeginUpdate()
            cboEmployees.DataSource = alTmp
            cboEmployees.EndUpdate()

            ' When the project has no employees, only custom-named schedules are left.
            If cboEmployees.Items.Count = 0 Then
                DisableEmployeeBasedSchedules()
            End If
        Catch ex As Exception
            Return
        Finally
            objDataAccess.Close()
            objDataAccess = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Forces the custom-name option, shows an info icon beside the empty combo explaining why, and
    ''' moves the cursor to the name box.
    ''' </summary>
    Private Sub DisableEmployeeBasedSchedules()
        optUseEmployeeName.Enabled = False
        optUseEmployeeName.Checked = False
        optUseCustomName.Checked = True
        InfoProvider.SetIconPadding(cboEmployees, 5)
        InfoProvider.SetIconAlignment(cboEmployees, System.Windows.Forms.ErrorIconAlignment.MiddleRight)
        InfoProvider.SetError(cboEmployees, "There are no Employees assigned to this Project.  Employee based Schedules cannot be created.")
        txtCustomName.Select()
    End Sub

    ''' <summary>
    ''' Fills the employee list before PopulateData, because PopulateData selects an employee by
    ''' name from that list.
    ''' </summary>
    Sub New(ByVal argMode As Enumerations.DialogMode, Optional ByVal ObjectId As String = Nothing)

        ' This call is required by the designer.
        MyBase.New(argMode, "Schedule")
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        InitStoredScheduleList()

        If argMode = Enumerations.DialogMode.EditRecord Then
            If ObjectId IsNot Nothing Then
                PopulateData(ObjectId)
                mobjObjectID = ObjectId
            End If
            ' The title uses whichever option PopulateData checked, with either the custom name or
            ' the selected employee name.
            If optUseCustomName.Checked Then
                Me.Text = "Edit Schedule - " & Me.txtCustomName.Text
            ElseIf optUseEmployeeName.Checked Then
                Me.Text = "Edit Schedule - " & cboEmployees.SelectedItem
            End If
        End If
        mblnDoneLoading = True
    End Sub

    Private Sub PopulateData(ByVal ObjectId As String)

        Dim objBusinessObject = New BusinessObject(frmMain.objCulture, "SCHEDULE", frmMain.objCulture.DatabaseConnString)
        Dim objDataReader As OleDb.OleDbDataReader

        objDataReader = objBusinessObject.GetRecord(ObjectId)
        ' Copies the fields of the returned record into the controls, choosing the employee or
        ' custom-name layout from IsEmployeeBased.
        While objDataReader.Read
            If CBool(objDataReader.Item("IsEmployeeBased")) Then
                ' A null or empty EmployeeID selects the empty string instead of looking up a
                ' name.
                If IsDBNull(objDataReader.Item("EmployeeID")) OrElse CStr(objDataReader.Item("EmployeeID")) = "" Then
                    cboEmployees.SelectedItem = ""
                Else
                    ' Finds the employee's FullName by ID in the project database and selects that
                    ' name in the combo.
                    cboEmployees.SelectedItem = Culture.GetTextField("EMPLOYEES_ON_PROJECT", "FullName", "ID=""" & QuoteText(CStr(objDataReader.Item("EmployeeID"))) & """", frmMain.objCulture.CurrentProject.ProjectConnString, "", "")
                End If

                optUseEmployeeName.Checked = True
                optUseCustomName.Checked = False
            Else
                Me.txtCustomName.Text = DataAccess.DBNz(objDataReader.Item("Descr"))
                optUseEmployeeName.Checked = False
                optUseCustomName.Checked = True
            End If

            Me.dtmStartTime.Value = objDataReader.Item("WorkDayStartTime")
            Me.dtmEndTime.Value = objDataReader.Item("WorkDayEndTime")
            Me.chkIsDefault.Checked = objDataReader.Item("IsDefault")
        End While
        objDataReader.Close()
        objDataReader = Nothing
        objBusinessObject.DataAccObject.Close()
        objBusinessObject = Nothing

        ' Filling the controls above is not treated as a user edit.
        Me.mblnDirty = False
    End Sub

    ''' <summary>
    ''' Inserts a new schedule after checking that the chosen option has a name or an employee. It
    ''' returns False on a failed check or an exception.
    ''' </summary>
    Private Function SaveSchedule() As Boolean
        If optUseCustomName.Checked And txtCustomName.Text.Length = 0 Then
            MessageBox.Show("You must type a Name for this Schedule", "Schedule Name Required", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        If optUseEmployeeName.Checked And cboEmployees.SelectedItem Is Nothing Then
            MessageBox.Show("You must select an Employee for this Schedule", "Employee Required", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        Dim obj = New Schedule(frmMain.objCulture)
        Dim blnIsDefault As String

        ' Clears the default flag on every schedule before this record is written as the default,
        ' so only this one stays marked.
        If chkIsDefault.Checked = True Then
            blnIsDefault = "True"
            ClearDefaultSchedule()
        Else
            blnIsDefault = "False"
        End If

        Try
            If optUseCustomName.Checked Then
                ' Values in order: name, start time, end time, empty employee ID, an empty field,
                ' default flag, and False for IsEmployeeBased. Dates are wrapped in CDATE so the
                ' text is read as a date.
                obj.Save("""" & QuoteText(txtCustomName.Text) & """,CDATE(""" & dtmStartTime.Value.ToString & """),CDATE(""" & dtmEndTime.Value.ToString & """),"""",""""," & blnIsDefault & ", False")
            ElseIf optUseEmployeeName.Checked Then
                ' Same value order with the name left empty. The employee ID comes from
                ' mobjEmployeeIDList at the combo's selected index, and IsEmployeeBased is True.
                obj.Save("""""" & ",CDATE(""" & dtmStartTime.Value.ToString & """),CDATE(""" & dtmEndTime.Value.ToString & """),""" & QuoteText(mobjEmployeeIDList.Item(cboEmployees.SelectedIndex).ToString) & """,""""," & blnIsDefault & ", True")
            End If
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Edit-mode counterpart of SaveSchedule. It runs the same checks and default clearing, then
    ''' builds a SET ... WHERE clause for the stored ID.
    ''' </summary>
    Private Function ReSaveSchedule() As Boolean
        If optUseCustomName.Checked And txtCustomName.Text.Length = 0 Then
            MessageBox.Show("You must type a Name for this Schedule", "Schedule Name Required", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        If optUseEmployeeName.Checked And cboEmployees.SelectedItem Is Nothing Then
            MessageBox.Show("You must select an Employee for this Schedule", "Employee Required", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        Dim obj = New Schedule(frmMain.objCulture)
        Dim blnIsDefault As String
        Dim cmd As String = ""

        If chkIsDefault.Checked = True Then
            blnIsDefault = "True"
            ClearDefaultSchedule()
        Else
            blnIsDefault = "False"
        End If


        ' Each branch writes every column and blanks the field the other option uses. Switching an
        ' employee schedule to a custom name therefore clears its EmployeeID.
        If optUseCustomName.Checked Then
            cmd = "SET Descr = """ & QuoteText(txtCustomName.Text) & """, WorkDayStartTime = CDATE(""" _
            & dtmStartTime.Value.ToString & """), WorkDayEndTime = CDATE(""" & dtmEndTime.Value.ToString & """), " _
            & "EmployeeID = """", IsDefault = " & blnIsDefault & ", IsEmployeeBased = False " _
            & "WHERE ID = """ & QuoteText(mobjObjectID) & """"
        ElseIf optUseEmployeeName.Checked Then
            cmd = "SET Descr = """", WorkDayStartTime = CDATE(""" _
            & dtmStartTime.Value.ToString & """), WorkDayEndTime = CDATE(""" & dtmEndTime.Value.ToString & """), " _
            & "EmployeeID = """ & QuoteText(mobjEmployeeIDList.Item(cboEmployees.SelectedIndex).ToString) & """, IsDefault = " & blnIsDefault & ", IsEmployeeBased = True " _
            & "WHERE ID = """ & QuoteText(mobjObjectID) & """"
        End If

        obj.ReSave(cmd)

    End Function

    ''' <summary>
    ''' Doubles each double quote so the value fits inside a double-quoted SQL literal. For example,
    ''' ab"c becomes ab""c, and Nothing becomes an empty string.
    ''' </summary>
    Private Shared Function QuoteText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("""", """""")
    End Function

    ''' <summary>
    ''' Sets IsDefault to False on every SCHEDULE row, with no WHERE clause.
    ''' </summary>
    Private Sub ClearDefaultSchedule()
        Dim objDataAccess = New DataAccess(frmMain.objCulture.DatabaseConnString)
        objDataAccess.blnExecuteSQL("UPDATE SCHEDULE SET IsDefault = False", False)
        objDataAccess.Close()
        objDataAccess = Nothing
    End Sub

    Private Sub Field_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCustomName.Validating
        ' Controls tagged "[IgnoreValidation]" skip the check.
        If sender.tag = "[IgnoreValidation]" Then Exit Sub
        Dim theMsg As String = ""

        ' Blocks leaving the name box while it is empty and the custom-name option is chosen.
        ' Setting e.Cancel keeps the focus there.
        If optUseCustomName.Checked And txtCustomName.Text.Length = 0 Then
            theMsg = "Type a Name for the new Schedule, or assign the Schedule to an Employee"
            e.Cancel = True
        End If


        ' An empty message clears both the hint label and the error icon once the input is valid.
        lblHintOrError.Text = theMsg
        ErrorProvider1.SetIconPadding(sender, 5)
        ErrorProvider1.SetIconAlignment(sender, ErrorIconAlignment.MiddleRight)
        ErrorProvider1.SetError(sender, theMsg)
    End Sub

    ''' <summary>
    ''' This handler and the next mirror each other: the checked option's input is enabled and
    ''' focused, and the other input is disabled.
    ''' </summary>
    Private Sub optUseEmployeeName_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optUseEmployeeName.CheckedChanged
        cboEmployees.Enabled = Me.optUseEmployeeName.Checked
        txtCustomName.Enabled = Not Me.optUseEmployeeName.Checked
        If optUseEmployeeName.Checked Then
            cboEmployees.Focus()
        End If

    End Sub

    Private Sub optUseCustomName_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optUseCustomName.CheckedChanged
        txtCustomName.Enabled = Me.optUseCustomName.Checked
        cboEmployees.Enabled = Not Me.optUseCustomName.Checked
        If optUseCustomName.Checked Then
            txtCustomName.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Clearing the dirty flag before Close stops Form_Closing from asking again.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Save()
        mblnDirty = False
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs for every close, including OK and Cancel.
    ''' </summary>
    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' The prompt appears only for unsaved edits and only when save warnings are not
        ' suppressed.
        If mblnDirty And Not frmMain.objCulture.SuppressSaveWarnings Then
            Select Case MessageBox.Show("Changes to this Schedule record have not been saved.  Do you wish to save your changes?", "Save Schedule", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                Case System.Windows.Forms.DialogResult.Cancel
                    e.Cancel = True
                Case System.Windows.Forms.DialogResult.Yes
                    ' Yes saves and reports OK to the caller. Cancel keeps the dialog open, and No
                    ' closes it without saving.
                    Save()
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Case System.Windows.Forms.DialogResult.No
                    'Don't save;
            End Select
        End If
    End Sub
End Class
