''' <summary>
''' A vCalendar 1.0 document (the .vcs format Outlook imports): ToString writes every event with
''' its times in UTC.
''' </summary>
Public Class VCalendar
    Public Events As New List(Of vEvent)

    Public Class vEvent
        Public UID As String
        Public DTStart As Date
        Public DTEnd As Date
        Public Summary As String
        Public Description As String

        Public Overrides Function ToString() As String
            Dim sb As New System.Text.StringBuilder
            sb.Append("BEGIN:VEVENT" & vbCrLf)
            sb.Append("UID:" & UID & vbCrLf)
            sb.Append("DTSTART:" & FormatDate(DTStart) & vbCrLf)
            sb.Append("DTEND:" & FormatDate(DTEnd) & vbCrLf)
            sb.Append("SUMMARY;ENCODING=QUOTED-PRINTABLE:" & Escape(Summary) & vbCrLf)
            sb.Append("DESCRIPTION;ENCODING=QUOTED-PRINTABLE:" & Escape(Description) & vbCrLf)
            sb.Append("END:VEVENT" & vbCrLf)
            Return sb.ToString()
        End Function

        Private Shared Function FormatDate(ByVal value As Date) As String
            Return value.ToUniversalTime().ToString("yyyyMMdd\THHmmss\Z", Globalization.CultureInfo.InvariantCulture)
        End Function

        ' Quoted-printable keeps line breaks and "=" inside one property line.
        Private Shared Function Escape(ByVal value As String) As String
            Return If(value, "").Replace("=", "=3D").Replace(vbCrLf, "=0D=0A").Replace(vbLf, "=0A")
        End Function
    End Class

    Public Overrides Function ToString() As String
        Dim sb As New System.Text.StringBuilder
        sb.Append("BEGIN:VCALENDAR" & vbCrLf)
        sb.Append("PRODID:-//DorvaTor//Calendar//EN" & vbCrLf)
        sb.Append("VERSION:1.0" & vbCrLf)
        For Each objEvent As vEvent In Events
            sb.Append(objEvent.ToString())
        Next
        sb.Append("END:VCALENDAR" & vbCrLf)
        Return sb.ToString()
    End Function
End Class
