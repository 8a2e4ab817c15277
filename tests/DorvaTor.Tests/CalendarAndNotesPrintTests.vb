Imports System.Drawing.Printing
Imports System.Reflection
Imports System.Windows.Forms

'The schedule saved from a task list while the Calendar tab is open, and the Notes tab's print.
<Collection("User folder")>
Public Class CalendarAndNotesPrintTests

    <Fact>
    Public Sub AppointmentSavedFromATaskListSurvivesTheOpenCalendarsNextSave()
        Dim frm As DorvaTor.frmMain = MainWindowTests.MainWindow()
        'The Calendar tab opened from the button bar on this database (one another test left open is closed first).
        If frm.tabBaseCollection.ContainsKey("Calendar") Then frm.tabBaseCollection("Calendar").CloseTab()
        Dim bar As Janus.Windows.ButtonBar.ButtonBar = CType(frm.Controls.Find("buttonbarMain", True)(0), Janus.Windows.ButtonBar.ButtonBar)
        GetType(DorvaTor.frmMain).GetMethod("buttonbarMain_ItemClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {bar, New Janus.Windows.ButtonBar.ItemEventArgs(bar.Groups("Tasks & Schedule").Items("Calendar"))})
        Dim objCalendar As DorvaTor.tabSchedule = CType(frm.tabBaseCollection("Calendar"), DorvaTor.tabSchedule)
        Try
            Using objCalls As New DorvaTor.tabTasks(DorvaTor.Enumerations.TaskTypeGroups.PhoneCallsToMake, "")
                TaskTabsTests.AnsweringWindow(Of DorvaTor.AppointmentForm)(Sub(f) TaskTabsTests.SaveAppointmentAs(f, "Call Mrs Novak"), AddressOf objCalls.NewRecord)
            End Using
            TaskTabsTests.AnsweringWindow(Of DorvaTor.AppointmentForm)(Sub(f) TaskTabsTests.SaveAppointmentAs(f, "Viewing at Elm St"), AddressOf objCalendar.NewAppointment)
        Finally
            objCalendar.CloseTab()
        End Try

        Dim objStored As New Janus.Windows.Schedule.Schedule
        DorvaTor.ScheduleHelper.GetAppointments(objStored)
        Assert.Equal({"Call Mrs Novak", "Viewing at Elm St"}, objStored.Appointments.Cast(Of Janus.Windows.Schedule.ScheduleAppointment)().Select(Function(a) a.Text).OrderBy(Function(s) s).ToArray())
    End Sub

    'The pages the Notes tab's document draws for the given texts.
    Private Shared Function PrintedPages(ByVal tab As DorvaTor.tabNotes, ByVal name As String, ByVal general As String, ByVal details As String) As Bitmap()
        For Each objText In {New With {.Box = "txtProjectName", .Text = name}, New With {.Box = "txtGeneral", .Text = general}, New With {.Box = "txtDetails", .Text = details}}
            CType(GetType(DorvaTor.tabNotes).GetProperty(objText.Box, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(tab), TextBox).Text = objText.Text
        Next
        Dim objDocument As PrintDocument = CType(GetType(DorvaTor.tabNotes).GetProperty("PrintDocument1", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(tab), PrintDocument)
        Dim objController As New PreviewPrintController()
        objDocument.PrintController = objController
        objDocument.Print()
        Return objController.GetPreviewPageInfo().Select(Function(p) CType(p.Image, Bitmap)).ToArray()
    End Function

    'The lines of text on a page: the runs of rows that hold ink.
    Private Shared Function TextLines(ByVal page As Bitmap) As Integer
        Dim intLines As Integer = 0
        Dim blnInk As Boolean = False
        For y As Integer = 0 To page.Height - 1
            Dim intRow As Integer = y
            Dim blnRow As Boolean = Enumerable.Range(0, page.Width).Any(Function(x) page.GetPixel(x, intRow).GetBrightness() < 0.5)
            If blnRow And Not blnInk Then intLines += 1
            blnInk = blnRow
        Next
        Return intLines
    End Function

    <Fact>
    Public Sub NotesPrintDrawsTheNameTheGeneralNotesAndTheDetailsOnAsManyPagesAsTheyNeed()
        Using tab As New DorvaTor.tabNotes(BaseDialogTests.MainWindowDatabase())
            Assert.Equal({0}, PrintedPages(tab, "", "", "").Select(AddressOf TextLines).ToArray())
            Assert.Equal({4}, PrintedPages(tab, "Smith file", "Wants a house near the mill", "Call the bank" & vbCrLf & "Book a visit").Select(AddressOf TextLines).ToArray())

            Dim colPages As Bitmap() = PrintedPages(tab, "Smith file", "Wants a house near the mill", String.Join(vbCrLf, Enumerable.Range(1, 150).Select(Function(i) "Call the bank " & i)))
            Assert.True(colPages.Length > 1)
            Assert.Equal(152, colPages.Sum(AddressOf TextLines))
        End Using
    End Sub

End Class
