Imports System.IO

'The program's first start: Culture copies the shipped database to the user's folder and reads its settings.
Public Class CultureFirstRunTests

    <Fact>
    Public Sub FirstStartCopiesTheShippedDatabaseAndReadsTheSettings()
        Dim strConfig As String = Path.Combine(Path.GetTempPath(), "dorvator-home-" & Guid.NewGuid().ToString())
        Dim strOldConfig As String = Environment.GetEnvironmentVariable("XDG_CONFIG_HOME")
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", strConfig)
        Try
            Dim objCulture As New DorvaTor.Culture()

            Assert.True(File.Exists(Path.Combine(strConfig, "DorvaTor", "database.mdb")))
            Assert.True(File.Exists(Path.Combine(strConfig, "DorvaTor", "dorvator.udl")))
            Assert.Equal("(999) 000-0000", objCulture.TelephoneMask)
            Assert.Equal(25, objCulture.SMTPPort)
            Assert.True(New DorvaTor.DataAccess(objCulture.DatabaseConnString).RecordExists("CULTURE", "KeyName", ""))
        Finally
            Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", strOldConfig)
        End Try
    End Sub

End Class
