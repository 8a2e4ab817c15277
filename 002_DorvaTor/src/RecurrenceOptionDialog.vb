''' <summary>
''' Asks whether an action on one occurrence of a recurring appointment applies to that occurrence
''' only or to the whole series. The answer is ApplyToTheSeries once DialogResult is OK.
''' </summary>
Public Class RecurrenceOptionDialog
    Inherits System.Windows.Forms.Form

    Private ReadOnly lblQuestion As New Label With {.AutoSize = True, .MaximumSize = New Size(320, 0)}
    Private ReadOnly rdbOccurrence As New RadioButton With {.AutoSize = True, .Checked = True}
    Private ReadOnly rdbSeries As New RadioButton With {.AutoSize = True}

    Public Sub New()
        Text = "Recurring Appointment"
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
        panel.Controls.AddRange(New Control() {lblQuestion, rdbOccurrence, rdbSeries, buttons})
        Controls.Add(panel)
        AcceptButton = btnOK
        CancelButton = btnCancel
    End Sub

    Public ReadOnly Property ApplyToTheSeries As Boolean
        Get
            Return rdbSeries.Checked
        End Get
    End Property

    ''' <summary>Asks about the appointment with this subject, for deleting it or else for opening it.</summary>
    Public Sub ShowRecurrenceOptionDialog(ByVal subject As String, ByVal deleting As Boolean)
        Dim verb As String = If(deleting, "delete", "open")
        lblQuestion.Text = """" & subject & """ is a recurring appointment. Do you want to " & verb & " only this occurrence or the series?"
        rdbOccurrence.Text = StrConv(verb, VbStrConv.ProperCase) & " this occurrence"
        rdbSeries.Text = StrConv(verb, VbStrConv.ProperCase) & " the series"
        ShowDialog()
    End Sub
End Class
