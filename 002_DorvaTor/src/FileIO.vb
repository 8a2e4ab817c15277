Option Explicit On 

Imports System.IO

Public Class FileIO

    'get the filename from a full path
    Public Shared Function GetFileName(ByVal FullFilePath As String) As String
        If File.Exists(FullFilePath) Then
            Dim objFileInfo As New FileInfo(FullFilePath)
            Return objFileInfo.Name
        Else
            Return ""
        End If

    End Function

    'get the folder from a full path
    Public Shared Function GetFolder(ByVal FullFilePath As String) As String
        If File.Exists(FullFilePath) Then
            Dim objFileInfo As New FileInfo(FullFilePath)
            Return objFileInfo.DirectoryName
        Else
            Return ""
        End If
    End Function

    'get the file extension from a full path
    Public Shared Function GetFileExtension(ByVal FullFilePath As String) As String
        If File.Exists(FullFilePath) Then
            Dim objFileInfo As New FileInfo(FullFilePath)
            Return objFileInfo.Extension
        Else
            Return ""
        End If
    End Function

    'open a file or a web address with the desktop's program for it; under Mono on Unix shell
    'execution never starts xdg-open, so xdg-open is started directly with it as its one argument
    Public Shared Sub OpenWithDesktop(ByVal FileOrURL As String)
        If Environment.OSVersion.Platform <> PlatformID.Unix Then
            Process.Start(FileOrURL)
            Return
        End If
        If File.Exists(FileOrURL) Then FileOrURL = FileOrURL.Replace("\"c, Path.DirectorySeparatorChar)
        Process.Start(New ProcessStartInfo("xdg-open", """" & FileOrURL.Replace("\", "\\").Replace("""", "\""") & """") With {.UseShellExecute = False})
    End Sub

End Class
