Imports System.IO
Imports System.Reflection

''' <summary>
''' Outlook jobs through the program's own classes, over the Outlook stand-in: its folder (named by
''' OFFICE_STANDIN_DIR) is fed with item files the way a run feeds it.
''' </summary>
Public Class OutlookTests
    Implements IDisposable

    Private ReadOnly mstrFolder As String = Path.Combine(Path.GetTempPath(), "outlook-tests-" & Guid.NewGuid.ToString("N"))

    Public Sub New()
        Environment.SetEnvironmentVariable("OFFICE_STANDIN_DIR", mstrFolder)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("OFFICE_STANDIN_DIR", Nothing)
        If Directory.Exists(mstrFolder) Then Directory.Delete(mstrFolder, True)
    End Sub

    Private Sub Feed(ByVal FolderName As String, ByVal EntryID As String, ByVal Xml As String)
        Dim strDir As String = Path.Combine(mstrFolder, "Outlook", "Personal Folders", FolderName)
        Directory.CreateDirectory(strDir)
        File.WriteAllText(Path.Combine(strDir, EntryID & ".xml"), Xml)
    End Sub

    <Fact>
    Public Sub GetAllContactsReadsEveryContactOfTheContactsFolder()
        Feed("Contacts", "1", "<ContactItem><FirstName>Ann</FirstName><LastName>Lee</LastName><MailingAddressStreet>1 High St</MailingAddressStreet><MailingAddressCity>Leeds</MailingAddressCity><HomeTelephoneNumber>555-0101</HomeTelephoneNumber></ContactItem>")
        Feed("Contacts", "2", "<ContactItem><FirstName>Bob</FirstName><LastName>Ray</LastName><BusinessAddressCity>York</BusinessAddressCity><MobileTelephoneNumber>555-0202</MobileTelephoneNumber></ContactItem>")

        Dim contacts As ArrayList = New DorvaTor.OutlookImporter().GetAllContacts()

        Assert.Equal(2, contacts.Count)
        Assert.Equal({"Ann Lee 1 High St Leeds 555-0101", "Bob Ray York 555-0202"},
            From c In contacts.Cast(Of Object)() Select CStr(Join({c.FirstName, c.LastName, c.MailingAddressStreet, c.MailingAddressCity, c.HomeTelephoneNumber, c.BusinessAddressCity, c.MobileTelephoneNumber}.Where(Function(s) s IsNot Nothing).ToArray)))
    End Sub

    <Fact>
    Public Sub GetAllContactsOfAnEmptyFolderIsNothing()
        ' frmImportOutlookContacts tells the user there are no contacts when it gets Nothing.
        Assert.Null(New DorvaTor.OutlookImporter().GetAllContacts())
    End Sub

    <Fact>
    Public Sub ImportOfADateRangeTakesOnlyTheAppointmentsWithinIt()
        ' The schedule is kept in the main window's database.
        Dim objForms As Object = GetType(DorvaTor.frmMain).Assembly.GetType("DorvaTor.My.MyProject").GetProperty("Forms", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Dim objMain As Object = BaseDialogTests.WithUserFolder(Function() objForms.GetType().GetProperty("frmMain").GetValue(objForms))
        CType(GetType(DorvaTor.frmMain).GetField("objCulture", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(objMain), DorvaTor.Culture).DatabaseConnString = DatabaseTests.FreshDatabase()
        ' Showing recurs each Monday and Wednesday; Year end falls on the range's last day.
        Feed("Calendar", "a1", "<AppointmentItem><Subject>Showing</Subject><Start>2026-12-20T10:00:00</Start><End>2026-12-20T11:00:00</End><RecurrencePattern><RecurrenceType>olRecursWeekly</RecurrenceType>" &
             "<DayOfWeekMask>olMonday olWednesday</DayOfWeekMask><PatternStartDate>2026-12-20T00:00:00</PatternStartDate><PatternEndDate>2027-01-31T00:00:00</PatternEndDate><Duration>60</Duration></RecurrencePattern></AppointmentItem>")
        Feed("Calendar", "a2", "<AppointmentItem><Subject>Closing</Subject><Start>2027-01-04T09:00:00</Start><End>2027-01-04T09:30:00</End></AppointmentItem>")
        Feed("Calendar", "a3", "<AppointmentItem><Subject>Year end</Subject><Start>2026-12-31T09:00:00</Start><End>2026-12-31T10:00:00</End></AppointmentItem>")

        ' The user picks the date range in the import window and presses Import.
        Using frm As New DorvaTor.frmImportOutlookCalendar
            frm.Show()
            Dim find = Function(name As String) frm.Controls.Find(name, True)(0)
            CType(find("optImportSelectedRange"), System.Windows.Forms.RadioButton).Checked = True
            CType(find("dtmStartDate"), Object).Value = #12/1/2026#
            CType(find("dtmEndDate"), Object).Value = #12/31/2026#
            CType(find("btnImport"), System.Windows.Forms.Button).PerformClick()
        End Using

        Dim objSchedule As New Janus.Windows.Schedule.Schedule
        DorvaTor.ScheduleHelper.GetAppointments(objSchedule)
        Dim lstAppointments As List(Of Janus.Windows.Schedule.ScheduleAppointment) = objSchedule.Appointments.Cast(Of Janus.Windows.Schedule.ScheduleAppointment)().ToList()
        Assert.Equal({"Showing", "Year end"}, lstAppointments.Select(Function(a) a.Text).OrderBy(Function(t) t))
        Assert.Equal(Janus.Windows.Schedule.ScheduleDayOfWeek.Monday Or Janus.Windows.Schedule.ScheduleDayOfWeek.Wednesday, lstAppointments.First(Function(a) a.Text = "Showing").RecurrencePattern.DayOfWeek)
    End Sub

    <Fact>
    Public Sub OpenInOutlookSendsTheMessageThroughOutlook()
        ' Outlook is taken as installed, in the version its CurVer key names, as an installed Outlook registers.
        Using key = Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Outlook.Application\CurVer")
            key.SetValue("", "Outlook.Application.12")
        End Using

        Assert.True(New DorvaTor.EmailMessage("Open house", "ann@example.com", "me@example.com", "<p>Sunday</p>", True).OpenInOutlook(True))

        Dim sent As String = File.ReadAllText(Directory.GetFiles(Path.Combine(mstrFolder, "Outlook", "Personal Folders", "Outbox")).Single)
        Assert.Contains("<To>ann@example.com</To>", sent)
        Assert.Contains("<Subject>Open house</Subject>", sent)
        Assert.Contains("<HTMLBody>&lt;p&gt;Sunday&lt;/p&gt;</HTMLBody>", sent)
        Assert.Contains("<BodyFormat>olFormatHTML</BodyFormat>", sent)
    End Sub

End Class
