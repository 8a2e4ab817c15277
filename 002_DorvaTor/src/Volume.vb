''' <summary>
''' Reads the serial number of the volume that holds the program's data (the user's application data
''' folder), as eight hex digits: its file system's id, the same from start to start. It identifies
''' the computer for the licence file check. There are no drive letters here: the drive is that folder's.
''' </summary>
Public Class Volume
    Public Function GetVolumeSerial(ByVal drive As String) As String
        Dim stat As New Mono.Unix.Native.Statvfs
        Mono.Unix.Native.Syscall.statvfs(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), stat)
        Return CUInt(stat.f_fsid And &HFFFFFFFFUL).ToString("X8")
    End Function
End Class
