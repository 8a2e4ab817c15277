Imports System.Runtime.InteropServices

''' <summary>
''' Reads the serial number of a drive's volume (as eight hex digits), which identifies the
''' computer for the licence file check.
''' </summary>
Public Class Volume
    <DllImport("kernel32.dll", CharSet:=CharSet.Auto, SetLastError:=True)>
    Private Shared Function GetVolumeInformation(ByVal rootPathName As String, ByVal volumeNameBuffer As System.Text.StringBuilder, ByVal volumeNameSize As Integer,
                                                 ByRef volumeSerialNumber As UInteger, ByRef maximumComponentLength As UInteger, ByRef fileSystemFlags As UInteger,
                                                 ByVal fileSystemNameBuffer As System.Text.StringBuilder, ByVal fileSystemNameSize As Integer) As Boolean
    End Function

    Public Function GetVolumeSerial(ByVal drive As String) As String
        Dim serial As UInteger
        GetVolumeInformation(drive & ":\", Nothing, 0, serial, 0, 0, Nothing, 0)
        Return serial.ToString("X8")
    End Function
End Class
