''' <summary>Lets the user pick a date from a calendar and shows it in the schedule.</summary>
Public Class DateNavigator
    Inherits System.Windows.Forms.Form

    Private ReadOnly calDate As New MonthCalendar With {.MaxSelectionCount = 1}

    Public Sub New()
        Text = "Go to Date"
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = FormStartPosition.CenterParent
        AutoSize = True
        AutoSizeMode = AutoSizeMode.GrowAndShrink
        Dim btnOK As New Button With {.Text = "OK", .DialogResult = DialogResult.OK}
        Dim btnCancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}
        Dim buttons As New FlowLayoutPanel With {.AutoSize = True}
        buttons.Controls.AddRange(New Control() {btnOK, btnCancel})
        Dim panel As New FlowLayoutPanel With {.FlowDirection = FlowDirection.TopDown, .AutoSize = True, .Padding = New Padding(8)}
        panel.Controls.AddRange(New Control() {calDate, buttons})
        Controls.Add(panel)
        AcceptButton = btnOK
        CancelButton = btnCancel
        AddHandler calDate.DateSelected, Sub() DialogResult = DialogResult.OK
    End Sub

    Public Sub ShowDateNavigatorForm(ByVal argSchedule As Janus.Windows.Schedule.Schedule)
        calDate.SetDate(argSchedule.Date)
        If ShowDialog() = DialogResult.OK Then argSchedule.Date = calDate.SelectionStart
    End Sub
End Class
