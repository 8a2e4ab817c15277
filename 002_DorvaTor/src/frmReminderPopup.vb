''' <summary>
''' Shows one due reminder. Dismiss marks it displayed; Snooze shows it again after the chosen span;
''' Delete removes it. Each closes the window and refreshes the open Reminders tab. With PlaySound
''' "True" the reminder sound beside the program plays when the window opens.
''' </summary>
Public Class frmReminderPopup
    Inherits System.Windows.Forms.Form

    Private ReadOnly mstrID As String
    Private ReadOnly mblnPlaySound As Boolean
    Private ReadOnly mobjTabs As Dictionary(Of String, tabTabBase)
    Private ReadOnly cboSnooze As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 100}

    Public Sub New(ByVal argID As String, ByVal argTitle As String, ByVal argDescription As String, ByVal argClientID As String, ByVal argPlaySound As String, ByVal argTabs As Dictionary(Of String, tabTabBase))
        mstrID = argID
        mblnPlaySound = argPlaySound = True.ToString()
        mobjTabs = argTabs
        Text = "Reminder - " & argTitle
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        TopMost = True
        StartPosition = FormStartPosition.CenterScreen
        AutoSize = True
        AutoSizeMode = AutoSizeMode.GrowAndShrink
        Dim lblTitle As New Label With {.Text = argTitle, .AutoSize = True, .Font = New Font(Font, FontStyle.Bold)}
        Dim lblDescription As New Label With {.Text = argDescription, .AutoSize = True, .MaximumSize = New Size(360, 0)}
        Dim lblClient As New Label With {.AutoSize = True}
        If argClientID <> "" Then lblClient.Text = Culture.GetTextField("CUSTOMER", "LastName & ', ' & FirstName As ClientName", "ID=""" & Replace(argClientID, """", """""") & """", frmMain.objCulture.DatabaseConnString, "ClientName", "").ToString()
        cboSnooze.Items.AddRange(New Object() {"5 minutes", "15 minutes", "30 minutes", "1 hour", "1 day", "1 week", "30 days"})
        cboSnooze.SelectedIndex = 0
        Dim btnDismiss As New Button With {.Text = "Dismiss"}
        Dim btnSnooze As New Button With {.Text = "Snooze"}
        Dim btnDelete As New Button With {.Text = "Delete"}
        AddHandler btnDismiss.Click, Sub() Finish(Sub() Reminder.ResetReminder(mstrID))
        AddHandler btnSnooze.Click, Sub() Finish(Sub() Reminder.SnoozeReminder(mstrID, Now.Add(Reminder.GetSnoozeLevel(cboSnooze.Text))))
        AddHandler btnDelete.Click, Sub() Finish(Sub() Reminder.DeleteReminder(mstrID))
        Dim buttons As New FlowLayoutPanel With {.AutoSize = True, .WrapContents = False}
        buttons.Controls.AddRange(New Control() {btnDismiss, cboSnooze, btnSnooze, btnDelete})
        Dim panel As New FlowLayoutPanel With {.FlowDirection = FlowDirection.TopDown, .AutoSize = True, .Padding = New Padding(8)}
        panel.Controls.AddRange(New Control() {lblTitle, lblClient, lblDescription, buttons})
        Controls.Add(panel)
        AcceptButton = btnDismiss
    End Sub

    Private Sub Finish(ByVal action As Action)
        action()
        If mobjTabs IsNot Nothing Then
            For Each objTab As tabTabBase In mobjTabs.Values
                If InStr(objTab.TabPage.Key, "Reminders") > 0 Then objTab.RefreshMe()
            Next
        End If
        DialogResult = DialogResult.OK
    End Sub

    Private Sub frmReminderPopup_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        Dim strSound As String = IO.Path.Combine(Application.StartupPath, "reminder.wav")
        If mblnPlaySound AndAlso IO.File.Exists(strSound) Then
            Try
                My.Computer.Audio.Play(strSound)
            Catch ex As Exception
                ' A machine without sound shows the reminder silently.
            End Try
        End If
    End Sub
End Class
