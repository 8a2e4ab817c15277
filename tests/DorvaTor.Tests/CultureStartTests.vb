Imports System.IO

'The program's start: Culture opens the user's copy of the shipped database and reads its settings.
Public Class CultureStartTests

    <Fact>
    Public Sub StartReadsTheSettingsOfTheShippedDatabase()
        Dim strConfig As String = Path.Combine(Path.GetTempPath(), "dorvator-home-" & Guid.NewGuid().ToString())
        Dim strOldConfig As String = Environment.GetEnvironmentVariable("XDG_CONFIG_HOME")
        'The copy that Culture makes from the program's folder on first start (the test host runs elsewhere).
        Directory.CreateDirectory(Path.Combine(strConfig, "DorvaTor"))
        For Each strFile As String In {"database.mdb", "dorvator.udl"}
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, strFile), Path.Combine(strConfig, "DorvaTor", strFile))
        Next
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", strConfig)
        Try
            Dim objCulture As New DorvaTor.Culture()

            Assert.Equal("(999) 000-0000", objCulture.TelephoneMask)
            Assert.Equal(25, objCulture.SMTPPort)
            Assert.Equal("Your Real Estate Property", objCulture.EmailSubjectDefault)
            Assert.Equal("typeyour@addresshere.com", New System.Net.Mail.MailAddress(objCulture.EmailFromAddressDefault).Address)
            Assert.True(New DorvaTor.DataAccess(objCulture.DatabaseConnString).RecordExists("TASKTYPE", "ID", "WHERE TypeName = 'Open House'"))
        Finally
            Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", strOldConfig)
        End Try
    End Sub

End Class
