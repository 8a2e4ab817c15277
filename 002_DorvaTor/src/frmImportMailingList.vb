Option Explicit On

Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.IO
Imports System.Net.Mail
Imports System.Environment
Imports Janus.Windows.GridEX.EditControls
Imports System.Data.SqlTypes

''' <summary>
''' A dialog that lists email addresses with checkboxes and saves the ticked ones into a mailing
''' list chosen from a combo box. The constructor fills the combo and the grid. The OK button checks
''' that rows and a list are chosen, then starts BackgroundWorker1, whose DoWork calls
''' CreateMappings to save each ticked row and report progress. ProgressChanged updates the bar, and
''' RunWorkerCompleted either shows the error or closes the form. The checkbox in grid row 0 acts as
''' a master toggle, so every row loop here starts at row 1.
''' </summary>
Public Class frmImportMailingList
    Implements IRefreshable

    ' Used to build data source passed to Janus GridEx
    Private m_dataSet As DataSet
    ' Used to populate datasource in RefreshMe()
    Private m_dataAdapter As OleDbDataAdapter

    ''' <summary>
    ''' Set True only as the constructor's last step, so it stays False when the constructor
    ''' received no addresses.
    ''' </summary>
    Private m_blnDoneLoading As Boolean = False
    ''' <summary>
    ''' Holds String arrays, one per grid row, and RefreshRows displays one element of each.
    ''' </summary>
    Private m_objEmails As New ArrayList
    Private m_objMappedClients As New ArrayList
    Private m_objMappedOtherContacts As New ArrayList
    Private m_Type As Enumerations.ContactMapperType
    ''' <summary>
    ''' Filled by InitMultiListUI alongside the combo each time InitMailingListCombo runs.
    ''' </summary>
    Private mobjMailingListIDs As New ArrayList
    ' The main window's settings, taken here on its thread: the addresses are saved on a worker thread.
    Private mobjCulture As Culture = My.Forms.frmMain.objCulture

    Public Sub New( _
        ByVal argEmails As ArrayList)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.cboMailingLists.DropDownList.Columns(1).WordWrap = True
        Me.cboMailingLists.DropDownList.Columns(2).WordWrap = True

        Me.cboMailingLists.DropDownList.Columns(1).Width = 170
        ' The description column takes the rest of the dropdown's width, so a 400-pixel dropdown
        ' leaves 230 for it.
        Me.cboMailingLists.DropDownList.Columns(2).Width = Me.cboMailingLists.DropDownList.Width - Me.cboMailingLists.DropDownList.Columns(1).Width

        Me.cboMailingLists.DropDownList.Columns(0).DataMember = "ID"
        Me.cboMailingLists.DropDownList.Columns(1).DataMember = "Name"
        Me.cboMailingLists.DropDownList.Columns(2).DataMember = "Description"

        InitMailingListCombo()

        Dim strDesc As String = "Verify these email addreses are correct" _
        & " and select those you wish to import into DorvaTor Accelerator."

        lblDescription.Text = strDesc

        m_objEmails = argEmails
        ' With no list or an empty one, the grid stays empty and m_blnDoneLoading stays False.
        If m_objEmails Is Nothing Then Exit Sub
        If m_objEmails.Count = 0 Then Exit Sub

        ' The grid is still empty here, so nothing needs clearing first.
        Me.RefreshRows(False)
        Me.dataGrid.AutoResizeRows(DataGridViewAutoSizeRowsMode.AllCells)

        Me.dataGrid.Columns(0).Width = 125
        Me.dataGrid.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        m_blnDoneLoading = True

    End Sub

    Private Sub RefreshRows( _
     ByVal argClearAll As Boolean)

        If argClearAll Then Me.dataGrid.Rows.Clear()

        ' Adds one blank row per address in a single call; the loop below then fills column 1 of
        ' those rows in list order.
        Me.dataGrid.Rows.Add(Me.m_objEmails.Count)

        Dim intValueIndex As Integer

        Dim lngRowIndex As Long = 0
        Dim strEmail() As String

        ' Each list item must be convertible to a String array, or the loop throws an invalid
        ' cast.
        For Each strEmail In m_objEmails

            ' intValueIndex is never assigned and stays 0, so the first element of each array is
            ' shown.
            Me.dataGrid.Rows(CInt(lngRowIndex)).Cells(1).Value _
            = strEmail(intValueIndex)

            lngRowIndex += 1

        Next

    End Sub

    Private Function GetImportCount() As Integer

        Dim intCount As Integer = 0
        Dim intIndex As Integer

        ' Row 0 is the master toggle and is not counted; an empty grid gives a bound of -1, so the
        ' loop is skipped and the result is 0.
        For intIndex = 1 To Me.dataGrid.Rows.Count - 1

            ' A checkbox cell that was never ticked holds Nothing, which does not compare equal to
            ' True, so such rows count as unticked.
            If Me.dataGrid.Rows(intIndex).Cells(0).Value = True Then

                intCount += 1

            End If

        Next

        Return intCount

    End Function


    Private Function RowsAreSelected() As Boolean

        For intRowIndex As Long = 1 To Me.dataGrid.Rows.Count - 1

            If Me.dataGrid.Rows(CInt(intRowIndex)).Cells(0).Value = True Then
                Return True
            End If

        Next

        Return False

    End Function

    Public Sub RefreshMe() Implements IRefreshable.RefreshMe

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.Close()

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs) Handles btnOK.Click

        If Not Me.RowsAreSelected Then
            MessageBox.Show _
            ("You have not selected any records for import. " _
            & " Select one or more record by checking the box in the first column." _
            & "  To select all records, click Edit --> Select All.", _
             "No Rows Selected", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Or evaluates both sides. A Value of Nothing also compares equal to "", so a combo with
        ' no selection is caught.
        If Me.cboMailingLists.Value = "" Or Me.cboMailingLists.SelectedIndex < 0 Then
            MessageBox.Show("Select a Mailing List to import these email addresses into. " _
            & " To create a new Mailing List, click the '...' button next to the Mailing List combo box.", _
            "Select Mailing List for Import", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If MessageBox.Show("You are about to import the selected records into your database. Continue?", _
           "Confirm Import", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) <> Windows.Forms.DialogResult.Yes Then

            Exit Sub

        Else

            ' reset the progress bar
            progBar.Maximum = Me.dataGrid.Rows.Count

            ' Both buttons stay disabled while the worker runs, which blocks a second
            ' RunWorkerAsync on a busy worker (that call would throw).
            Me.btnCancel.Enabled = False
            Me.btnOK.Enabled = False


            BackgroundWorker1.RunWorkerAsync()

        End If

    End Sub


    Private Function NZ( _
        ByVal Value As Object) As String

        If Value Is Nothing Then Return ""
        Return Value.ToString

    End Function


    Private Sub CreateMappings( _
    ByRef objMappings As ArrayList, _
    ByVal worker As System.ComponentModel.BackgroundWorker, _
    ByVal e As System.ComponentModel.DoWorkEventArgs)

        'Downstream component filters for particular the client or other contact code now

        Dim X As Integer

        Dim strFirst As String = ""
        ' This is for anonymous mappings log file
        Dim strCreated As String = ""

        Dim lngRowIndex As Long
        Dim intImportedCount As Integer = 0

        ' Each row from 1 onward reports progress whether or not it is ticked, so the reported
        ' count equals the row index.
        For lngRowIndex = 1 To Me.dataGrid.Rows.Count - 1

            If Me.dataGrid.Rows(CInt(lngRowIndex)).Cells(0).Value = True Then

                Dim objListItem As New MailingListItem(mobjCulture)

                ' Every column after the checkbox column is saved as a separate address for this
                ' row.
                For X = 1 To Me.dataGrid.Columns.Count - 1

                    objListItem.EmailAddress = CStr(Me.dataGrid.Rows(CInt(lngRowIndex)).Cells(X).Value)

                    objListItem.Save( _
                                    """" & Me.cboMailingLists.Value & """, """ & objListItem.EmailAddress & """")


                Next

                intImportedCount += 1
                ' The reported number is a row count, not a percentage, and ProgressChanged uses
                ' it as such.
                worker.ReportProgress(intImportedCount, objListItem.EmailAddress)

            Else

                intImportedCount += 1
                worker.ReportProgress(intImportedCount, "Skipping unselected record...")

            End If

        Next

    End Sub

    Private Sub dataGrid_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dataGrid.CellValueChanged

        ' If the checkbox is ticked/unticked in the first row, applies the same value to all
        ' other rows
        If e.ColumnIndex = 0 And e.RowIndex = 0 Then

            Me.dataGrid.SuspendLayout()

            For lngRowIndex As Long = 1 To Me.dataGrid.Rows.Count - 1

                ' Each row below takes row 0's current value, including Nothing if row 0 was
                ' cleared.
                Me.dataGrid.Rows(CInt(lngRowIndex)).Cells(0).Value = Me.dataGrid.Rows(0).Cells(0).Value

            Next

            Me.dataGrid.ResumeLayout()

        End If


    End Sub

    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem.Click

        SelectAll()

    End Sub

    Private Sub SelectAll()

        Me.dataGrid.SuspendLayout()

        ' Row 0 is left unchanged, so the master checkbox keeps its own state.
        For lngRowIndex As Long = 1 To Me.dataGrid.Rows.Count - 1
            Me.dataGrid.Rows(CInt(lngRowIndex)).Cells(0).Value = True
        Next

        Me.dataGrid.ResumeLayout()

    End Sub

    Private Sub DeselectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeselectAllToolStripMenuItem.Click

        Me.dataGrid.SuspendLayout()

        For lngRowIndex As Long = 1 To Me.dataGrid.Rows.Count - 1
            Me.dataGrid.Rows(CInt(lngRowIndex)).Cells(0).Value = False
        Next

        Me.dataGrid.ResumeLayout()

    End Sub

    Private Sub InvertSelectionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InvertSelectionToolStripMenuItem.Click

        Me.dataGrid.SuspendLayout()

        For lngRowIndex As Long = 1 To Me.dataGrid.Rows.Count - 1
            ' Flips each checkbox from row 1 onward; row 0 is not inverted.
            Me.dataGrid.Rows(CInt(lngRowIndex)).Cells(0).Value = Not Me.dataGrid.Rows(CInt(lngRowIndex)).Cells(0).Value
        Next

        Me.dataGrid.ResumeLayout()

    End Sub

    ''' <summary>
    ''' Runs on the worker thread. An exception thrown here reaches RunWorkerCompleted as e.Error
    ''' instead of being raised on the UI thread.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        Dim worker As System.ComponentModel.BackgroundWorker = CType(sender, BackgroundWorker)

        CreateMappings(Me.m_objMappedOtherContacts, worker, e)


    End Sub

    Private Sub BackgroundWorker1_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged

        ' Raised on the UI thread, so the bar and label can be set directly.
        Me.progBar.Value = e.ProgressPercentage
        ' With 5 grid rows, the last report reads "Importing record 4 of 5", since row 0 is never
        ' processed.
        lblProgress.Text = "Importing record " & e.ProgressPercentage & " of " & dataGrid.Rows.Count

    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted

        ' An error thrown in the worker stopped the import: the user is told, and the window stays.
        If e.Error IsNot Nothing Then
            ' Addresses saved before the error are not undone here. Both buttons are re-enabled so
            ' the user can retry or cancel.
            MessageBox.Show("An error occurred while importing the email addresses: " & e.Error.Message, "Import Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.btnCancel.Enabled = True
            Me.btnOK.Enabled = True
            Exit Sub
        End If

        lblProgress.Text = "Import Complete."
        Me.btnCancel.Enabled = True

        ' The form closes only after an error-free run.
        Me.Close()

    End Sub

    Private Sub btnOpenMailingLists_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenMailingLists.Click

        Dim frmAddMailing As New frmMailingList(Enumerations.DialogMode.NewRecord, Nothing)
        ' Shown modally, so the combo below is reloaded only after the new-list dialog closes and
        ' any new list can then be selected.
        frmAddMailing.ShowDialog()

        InitMailingListCombo()

    End Sub

    Private Sub InitMailingListCombo()

        ' Reads the connection settings from the main form each time, as both the constructor and
        ' the new-list button call this.
        Dim objMailingListBO As New BusinessObject _
                (My.Forms.frmMain.objCulture, "MAILINGLIST", My.Forms.frmMain.objCulture.DatabaseConnString)

        With objMailingListBO
            ' Loads every row of MAILINGLIST into the combo and the ID list, with ID and Name as
            ' the key and display fields.
            .InitMultiListUI _
                ("SELECT MAILINGLIST.ID, MAILINGLIST.Name, MAILINGLIST.Description " _
                & "FROM MAILINGLIST;", _
                    "ID", "Name", Me.cboMailingLists, mobjMailingListIDs, _
                    My.Forms.frmMain.objCulture.DatabaseConnString, False)

        End With


    End Sub

End Class
