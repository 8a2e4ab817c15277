Imports Janus.Windows.Schedule

''' <summary>
''' Sets, changes or removes how an appointment repeats: daily, weekly on chosen days, monthly on
''' its day of the month or yearly on its date, every so many days, weeks, months or years, with or
''' without an end date. OK or Remove Recurrence close the dialog with DialogResult.OK.
''' </summary>
Public Class RecurrenceForm
    Inherits System.Windows.Forms.Form

    Private ReadOnly cboType As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 100}
    Private ReadOnly numInterval As New NumericUpDown With {.Minimum = 1, .Maximum = 99, .Width = 50}
    Private ReadOnly chkDays(6) As CheckBox
    Private ReadOnly chkEndBy As New CheckBox With {.Text = "End by", .AutoSize = True}
    Private ReadOnly dtpEnd As New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Width = 110}
    Private mAppointment As ScheduleAppointment

    Public Sub New()
        Text = "Appointment Recurrence"
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = FormStartPosition.CenterParent
        AutoSize = True
        AutoSizeMode = AutoSizeMode.GrowAndShrink
        cboType.Items.AddRange(New Object() {"Daily", "Weekly", "Monthly", "Yearly"})
        Dim panel As New FlowLayoutPanel With {.FlowDirection = FlowDirection.TopDown, .AutoSize = True, .Padding = New Padding(8)}
        panel.Controls.Add(Row(New Label With {.Text = "Repeats", .AutoSize = True}, cboType, New Label With {.Text = "every", .AutoSize = True}, numInterval))
        Dim days As New FlowLayoutPanel With {.AutoSize = True}
        For i As Integer = 0 To 6
            chkDays(i) = New CheckBox With {.Text = Globalization.DateTimeFormatInfo.CurrentInfo.AbbreviatedDayNames(i), .AutoSize = True}
            days.Controls.Add(chkDays(i))
        Next
        panel.Controls.Add(days)
        panel.Controls.Add(Row(chkEndBy, dtpEnd))
        Dim btnOK As New Button With {.Text = "OK", .DialogResult = DialogResult.OK}
        Dim btnCancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}
        Dim btnRemove As New Button With {.Text = "Remove Recurrence", .AutoSize = True, .DialogResult = DialogResult.OK}
        panel.Controls.Add(Row(btnOK, btnCancel, btnRemove))
        Controls.Add(panel)
        AcceptButton = btnOK
        CancelButton = btnCancel
        AddHandler btnOK.Click, AddressOf btnOK_Click
        AddHandler btnRemove.Click, Sub() mAppointment.RecurrencePattern = Nothing
        AddHandler cboType.SelectedIndexChanged, Sub() SetDaysEnabled()
    End Sub

    Private Shared Function Row(ByVal ParamArray items As Control()) As FlowLayoutPanel
        Dim panel As New FlowLayoutPanel With {.AutoSize = True, .WrapContents = False}
        panel.Controls.AddRange(items)
        Return panel
    End Function

    ''' <summary>Shows the appointment's pattern, or a weekly one on its own day, and waits for the user.</summary>
    Public Sub ShowRecurrenceForm(ByVal appointment As ScheduleAppointment)
        mAppointment = appointment
        Dim pattern As RecurrencePattern = appointment.RecurrencePattern
        If pattern Is Nothing Then
            cboType.SelectedIndex = 1
            chkDays(appointment.StartTime.DayOfWeek).Checked = True
            dtpEnd.Value = appointment.StartTime.Date.AddMonths(3)
        Else
            Select Case pattern.RecurrenceType
                Case RecurrenceType.Daily : cboType.SelectedIndex = 0
                Case RecurrenceType.Weekly : cboType.SelectedIndex = 1
                Case RecurrenceType.Monthly, RecurrenceType.MonthNth : cboType.SelectedIndex = 2
                Case Else : cboType.SelectedIndex = 3
            End Select
            numInterval.Value = Math.Max(1, Math.Min(99, pattern.Interval))
            For i As Integer = 0 To 6
                chkDays(i).Checked = (pattern.DayOfWeek And CType(1 << i, ScheduleDayOfWeek)) <> 0
            Next
            chkEndBy.Checked = pattern.RecurrenceEndMode = RecurrenceEndMode.EndByDate
            dtpEnd.Value = pattern.PatternEndDate
        End If
        SetDaysEnabled()
        ShowDialog()
    End Sub

    Private Sub SetDaysEnabled()
        For Each chk As CheckBox In chkDays
            chk.Enabled = cboType.SelectedIndex = 1
        Next
    End Sub

    ''' <summary>A weekly pattern needs at least one day; the pattern starts on the appointment's date and time.</summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim days As ScheduleDayOfWeek = 0
        For i As Integer = 0 To 6
            If chkDays(i).Checked Then days = days Or CType(1 << i, ScheduleDayOfWeek)
        Next
        If cboType.SelectedIndex = 1 AndAlso days = 0 Then
            MessageBox.Show(Me, "Choose at least one day of the week.", Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            DialogResult = DialogResult.None
            Return
        End If
        Dim start As Date = If(mAppointment.MasterAppointment, mAppointment).StartTime
        Dim pattern As New RecurrencePattern With {
            .RecurrenceType = {RecurrenceType.Daily, RecurrenceType.Weekly, RecurrenceType.Monthly, RecurrenceType.Yearly}(cboType.SelectedIndex),
            .Interval = CInt(numInterval.Value),
            .DayOfWeek = days,
            .DayOfMonth = start.Day,
            .MonthOfYear = start.Month,
            .PatternStartDate = start.Date,
            .PatternEndDate = dtpEnd.Value.Date,
            .RecurrenceEndMode = If(chkEndBy.Checked, RecurrenceEndMode.EndByDate, RecurrenceEndMode.NoEndDate),
            .StartTime = start.TimeOfDay,
            .EndTime = start.Add(mAppointment.Duration).TimeOfDay,
            .Duration = mAppointment.Duration}
        mAppointment.RecurrencePattern = pattern
    End Sub
End Class
