Imports System.IO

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
