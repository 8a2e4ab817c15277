Imports System.IO

'The program's start copies the shipped database into the user's folder, and the main window's
'Culture, made once for the whole run, keeps the folder it found. The tests that go through it share
'one fresh copy, made the first time one of them asks (XDG_CONFIG_HOME points at it from then on).
Friend Module TestUserFolder
    Private m_blnMade As Boolean

    Friend Sub UseFreshCopy()
        If m_blnMade Then Return
        Dim strConfig As String = Path.Combine(Path.GetTempPath(), "dorvator-home-" & Guid.NewGuid().ToString())
        Directory.CreateDirectory(Path.Combine(strConfig, "DorvaTor"))
        For Each strFile As String In {"database.mdb", "dorvator.udl"}
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, strFile), Path.Combine(strConfig, "DorvaTor", strFile))
        Next
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", strConfig)
        m_blnMade = True
    End Sub
End Module
