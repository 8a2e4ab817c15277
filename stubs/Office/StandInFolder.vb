' Stand-in helper for the Office host programs (Excel, Outlook), which can't run here: the folder where
' the stand-ins keep what Office would hold (contacts, calendar, outbox, exported sheets) as plain files.
' It is named by the environment variable OFFICE_STANDIN_DIR, else ApplicationData/OfficeStandIn.
Namespace OfficeStandIn
    Friend Module StandInFolder
        Public Function FolderPath() As String
            Dim strPath As String = Environment.GetEnvironmentVariable("OFFICE_STANDIN_DIR")
            If String.IsNullOrEmpty(strPath) Then
                strPath = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "OfficeStandIn")
            End If
            Directory.CreateDirectory(strPath)
            Return strPath
        End Function
    End Module
End Namespace
