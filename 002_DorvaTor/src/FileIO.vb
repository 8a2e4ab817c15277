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

End Class
