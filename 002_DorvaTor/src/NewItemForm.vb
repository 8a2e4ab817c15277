Imports Janus.Windows.TimeLine

''' <summary>
''' Enters a new timeline entry, or changes the one given: its text, start and end. OK puts it on
''' the timeline; an end before the start is refused.
''' </summary>
Public Class NewItemForm
    Inherits System.Windows.Forms.Form

    Private ReadOnly txtText As New TextBox With {.Width = 260}
    Private ReadOnly dtpStart As New DateTimePicker With {.Format = DateTimePickerFormat.Custom, .CustomFormat = "ddd d MMM yyyy HH:mm", .Width = 180}
    Private ReadOnly dtpEnd As New DateTimePicker With {.Format = DateTimePickerFormat.Custom, .CustomFormat = "ddd d MMM yyyy HH:mm", .Width = 180}

    Public Sub New()
        Text = "Timeline Entry"
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = FormStartPosition.CenterParent
        AutoSize = True
        AutoSizeMode = AutoSizeMode.GrowAndShrink
        Dim btnOK As New Button With {.Text = "OK"}
        Dim btnCancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}
        Dim layout As New TableLayoutPanel With {.ColumnCount = 2, .AutoSize = True, .Padding = New Padding(8)}
        layout.Controls.AddRange(New Control() {New Label With {.Text = "Text", .AutoSize = True}, txtText, New Label With {.Text = "Start", .AutoSize = True}, dtpStart, New Label With {.Text = "End", .AutoSize = True}, dtpEnd, btnOK, btnCancel})
        Controls.Add(layout)
        AcceptButton = btnOK
        CancelButton = btnCancel
        AddHandler btnOK.Click, Sub()
                                    If dtpEnd.Value < dtpStart.Value Then
                                        MessageBox.Show(Me, "The end cannot come before the start.", Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                    Else
                                        DialogResult = DialogResult.OK
                                    End If
                                End Sub
    End Sub

    Public Sub ShowNewItemForm(ByVal argTimeLine As TimeLine, ByVal startDate As Date, ByVal endDate As Date, ByVal item As TimeLineItem)
        If item IsNot Nothing Then
            txtText.Text = item.Text
            startDate = item.StartTime
            endDate = item.EndTime
        End If
        dtpStart.Value = startDate
        dtpEnd.Value = endDate
        If ShowDialog() <> DialogResult.OK Then Return
        If item Is Nothing Then
            argTimeLine.Items.Add(New TimeLineItem(dtpStart.Value, dtpEnd.Value, txtText.Text))
        Else
            item.Text = txtText.Text
            item.StartTime = dtpStart.Value
            item.EndTime = dtpEnd.Value
        End If
        argTimeLine.Invalidate()
    End Sub
End Class
