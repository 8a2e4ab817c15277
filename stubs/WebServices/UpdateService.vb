Imports System.IO

' Stand-in for the update service (proxy AppUpdateSvc.AppUpdate). It serves the releases in a folder,
' one folder a release: <releases folder>/<AppCode>/<version>/ holding the installer setup.exe, the
' release notes notes.txt and, for a mandatory update, an empty file named mandatory.
Public Class UpdateService
    Inherits SoapService

    Private ReadOnly m_strFolder As String

    Public Sub New(ByVal strReleasesFolder As String)
        m_strFolder = Path.GetFullPath(strReleasesFolder)
    End Sub

    Protected Overrides Function Invoke(ByVal strOperation As String, ByVal objParameters As XElement, ByVal objAddress As Uri) As XElement()
        Dim strAppCode As String = objParameters.Element(Tns + "AppCode").Value
        Dim objReleases As Dictionary(Of Version, String) = Releases(strAppCode)
        Select Case strOperation
            Case "GetNextVersionAvailable"
                'The highest release above the caller's version, or "" when the caller is up to date.
                Dim objCurrent As New Version(objParameters.Element(Tns + "CurrentVersion").Value)
                Dim objNext As Version = objReleases.Keys.Where(Function(v) v > objCurrent).Max()
                Dim strNotes As String = ""
                If objNext IsNot Nothing AndAlso File.Exists(Path.Combine(objReleases(objNext), "notes.txt")) Then strNotes = File.ReadAllText(Path.Combine(objReleases(objNext), "notes.txt"))
                Return {New XElement(Tns + "GetNextVersionAvailableResult", If(objNext Is Nothing, "", objNext.ToString())),
                        New XElement(Tns + "MandatoryUpdateFlag", objNext IsNot Nothing AndAlso File.Exists(Path.Combine(objReleases(objNext), "mandatory"))),
                        New XElement(Tns + "ReleaseNotes", strNotes)}
            Case "GetDownloadURL"
                'Where on this server the release's installer is downloaded from.
                Dim strRelease As String = objReleases(New Version(objParameters.Element(Tns + "VersionToDownload").Value))
                Dim strPath As String = String.Join("/", {strAppCode, Path.GetFileName(strRelease), "setup.exe"}.Select(AddressOf Uri.EscapeDataString))
                Return {New XElement(Tns + "GetDownloadURLResult", New Uri(objAddress, "/" & strPath).ToString())}
        End Select
        Throw New NotSupportedException("No operation " & strOperation)
    End Function

    Protected Overrides Function FileAt(ByVal objAddress As Uri) As String
        Return Path.Combine(m_strFolder, Uri.UnescapeDataString(objAddress.AbsolutePath.TrimStart("/"c)))
    End Function

    'The releases of the application: each version and its folder.
    Private Function Releases(ByVal strAppCode As String) As Dictionary(Of Version, String)
        Dim objReleases As New Dictionary(Of Version, String)
        Dim strApp As String = Path.Combine(m_strFolder, strAppCode)
        If Not Directory.Exists(strApp) Then Return objReleases
        For Each strRelease As String In Directory.GetDirectories(strApp)
            Dim objVersion As Version = Nothing
            If Version.TryParse(Path.GetFileName(strRelease), objVersion) Then objReleases(objVersion) = strRelease
        Next
        Return objReleases
    End Function

End Class
