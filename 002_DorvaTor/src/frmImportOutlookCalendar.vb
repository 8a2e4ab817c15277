''' <summary>
''' Lets the user import Outlook calendar entries through OutlookCalendarSync, either all of them or
''' only a chosen date range, and then closes the dialog with a Yes result.
''' </summary>
Public Class frmImportOutlookCalendar

    Private Sub optImportSelectedRange_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optImportSelectedRange.CheckedChanged
        ' The date pickers can be edited only while the range option is selected.
        dtmStartDate.Enabled = optImportSelectedRange.Checked
        dtmEndDate.Enabled = optImportSelectedRange.Checked
    End Sub

    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        Dim importer As New OutlookCalendarSync

        Cursor.Current = Cursors.WaitCursor
        ' If neither option is checked, nothing is imported, but the dialog still closes with Yes.
        If optImportAll.Checked Then
            importer.ImportCalendar()
        ElseIf optImportSelectedRange.Checked Then
            importer.ImportCalendar(dtmStartDate.Value, dtmEndDate.Value)
        End If
        Cursor.Current = Cursors.Default

        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()

    End Sub
End Class
