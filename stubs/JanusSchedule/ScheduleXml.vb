' Stand-in for the appointment file format of the Janus Schedule control library
' (Janus.Windows.Schedule): this replacement's own XML for SaveAppointments/LoadAppointments. It is
' written in ASCII (other characters as character references).
Imports System.Globalization
Imports System.IO
Imports System.Xml

Friend Module ScheduleXml

    Private ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture

    Friend Sub Save(ByVal schedule As Schedule, ByVal stream As Stream)
        Dim root As New XElement("Schedule")
        Dim fields As New XElement("Fields")
        For Each field As ScheduleField In schedule.Fields
            fields.Add(New XElement("Field", New XAttribute("Key", field.Key), New XAttribute("TypeCode", field.TypeCode.ToString())))
        Next
        root.Add(fields)
        For Each a As ScheduleAppointment In schedule.Appointments
            root.Add(SaveAppointment(a))
        Next
        Dim settings As New XmlWriterSettings With {.Encoding = System.Text.Encoding.ASCII, .Indent = True, .NewLineHandling = NewLineHandling.Entitize, .CloseOutput = False}
        Using writer As XmlWriter = XmlWriter.Create(stream, settings)
            root.WriteTo(writer)
        End Using
    End Sub

    Private Function SaveAppointment(ByVal a As ScheduleAppointment) As XElement
        Dim x As New XElement("Appointment",
            New XAttribute("Key", If(a.Key, "")),
            New XAttribute("Start", a.StartTime.ToString("o", Inv)),
            New XAttribute("End", a.EndTime.ToString("o", Inv)),
            New XAttribute("AllDayEvent", a.AllDayEvent),
            New XAttribute("ImageIndex2", a.ImageIndex2),
            New XElement("Text", a.Text),
            New XElement("Description", a.Description),
            New XElement("Prefix", a.Prefix))
        If a.Tag IsNot Nothing Then x.Add(New XElement("Tag", Convert.ToString(a.Tag, Inv)))
        AddColor(x, "BorderColor", a.BorderColor)
        Dim style As New XElement("FormatStyle",
            New XAttribute("FontBold", CInt(a.FormatStyle.FontBold)),
            New XAttribute("FontItalic", CInt(a.FormatStyle.FontItalic)),
            New XAttribute("FontUnderline", CInt(a.FormatStyle.FontUnderline)),
            New XAttribute("FontStrikeout", CInt(a.FormatStyle.FontStrikeout)))
        AddColor(style, "BackColor", a.FormatStyle.BackColor)
        AddColor(style, "ForeColor", a.FormatStyle.ForeColor)
        x.Add(style)
        x.Add(New XElement("Reminder", New XAttribute("Enabled", a.Reminder.Enabled), New XAttribute("Interval", a.Reminder.ReminderInterval.ToString())))
        Dim p As RecurrencePattern = a.RecurrencePattern
        If p IsNot Nothing Then
            x.Add(New XElement("RecurrencePattern",
                New XAttribute("RecurrenceType", CInt(p.RecurrenceType)),
                New XAttribute("DailyRecurrenceMode", CInt(p.DailyRecurrenceMode)),
                New XAttribute("Interval", p.Interval),
                New XAttribute("DayOfWeek", CInt(p.DayOfWeek)),
                New XAttribute("DayOfMonth", p.DayOfMonth),
                New XAttribute("MonthOfYear", p.MonthOfYear),
                New XAttribute("OccurrenceInMonth", p.OccurrenceInMonth),
                New XAttribute("PatternStartDate", p.PatternStartDate.ToString("o", Inv)),
                New XAttribute("PatternEndDate", p.PatternEndDate.ToString("o", Inv)),
                New XAttribute("RecurrenceEndMode", CInt(p.RecurrenceEndMode)),
                New XAttribute("Occurrences", p.Occurrences),
                New XAttribute("StartTime", p.StartTime.ToString()),
                New XAttribute("EndTime", p.EndTime.ToString()),
                New XAttribute("Duration", p.Duration.ToString())))
        End If
        For Each pair As KeyValuePair(Of String, Object) In a.Values
            If pair.Value Is Nothing OrElse IsDBNull(pair.Value) Then Continue For
            Dim code As TypeCode = Type.GetTypeCode(pair.Value.GetType())
            Dim text As String = If(code = TypeCode.DateTime, CDate(pair.Value).ToString("o", Inv), Convert.ToString(Convert.ChangeType(pair.Value, code, Inv), Inv))
            x.Add(New XElement("Value", New XAttribute("Field", pair.Key), New XAttribute("TypeCode", code.ToString()), text))
        Next
        Return x
    End Function

    ''' <summary>Replaces the schedule's appointments with those in the stream; fields not yet defined are added.</summary>
    Friend Sub Load(ByVal schedule As Schedule, ByVal stream As Stream)
        Dim root As XElement = XDocument.Load(stream).Root
        schedule.Appointments.Clear()
        For Each f As XElement In root.Elements("Fields").Elements("Field")
            If Not schedule.Fields.Contains(f.@Key) Then
                schedule.Fields.Add(New ScheduleField(f.@Key) With {.TypeCode = CType([Enum].Parse(GetType(TypeCode), f.@TypeCode), TypeCode)})
            End If
        Next
        For Each x As XElement In root.Elements("Appointment")
            schedule.Appointments.Add(LoadAppointment(x))
        Next
    End Sub

    Private Function LoadAppointment(ByVal x As XElement) As ScheduleAppointment
        Dim a As New ScheduleAppointment(ParseDate(x.@Start), ParseDate(x.@End), x.<Text>.Value)
        a.Key = x.@Key
        a.AllDayEvent = CBool(x.@AllDayEvent)
        a.ImageIndex2 = CInt(x.@ImageIndex2)
        a.Description = x.<Description>.Value
        a.Prefix = x.<Prefix>.Value
        If x.<Tag>.Any() Then a.Tag = x.<Tag>.Value
        a.BorderColor = ReadColor(x, "BorderColor")
        Dim style As XElement = x.<FormatStyle>.First()
        a.FormatStyle.FontBold = CType(CInt(style.@FontBold), TriState)
        a.FormatStyle.FontItalic = CType(CInt(style.@FontItalic), TriState)
        a.FormatStyle.FontUnderline = CType(CInt(style.@FontUnderline), TriState)
        a.FormatStyle.FontStrikeout = CType(CInt(style.@FontStrikeout), TriState)
        a.FormatStyle.BackColor = ReadColor(style, "BackColor")
        a.FormatStyle.ForeColor = ReadColor(style, "ForeColor")
        Dim reminder As XElement = x.<Reminder>.First()
        a.Reminder.Enabled = CBool(reminder.@Enabled)
        a.Reminder.ReminderInterval = TimeSpan.Parse(reminder.@Interval, Inv)
        Dim p As XElement = x.<RecurrencePattern>.FirstOrDefault()
        If p IsNot Nothing Then
            a.RecurrencePattern = New RecurrencePattern With {
                .RecurrenceType = CType(CInt(p.@RecurrenceType), RecurrenceType),
                .DailyRecurrenceMode = CType(CInt(p.@DailyRecurrenceMode), DailyRecurrenceMode),
                .Interval = CInt(p.@Interval),
                .DayOfWeek = CType(CInt(p.@DayOfWeek), ScheduleDayOfWeek),
                .DayOfMonth = CInt(p.@DayOfMonth),
                .MonthOfYear = CInt(p.@MonthOfYear),
                .OccurrenceInMonth = CInt(p.@OccurrenceInMonth),
                .PatternStartDate = ParseDate(p.@PatternStartDate),
                .PatternEndDate = ParseDate(p.@PatternEndDate),
                .RecurrenceEndMode = CType(CInt(p.@RecurrenceEndMode), RecurrenceEndMode),
                .Occurrences = CInt(p.@Occurrences),
                .StartTime = TimeSpan.Parse(p.@StartTime, Inv),
                .EndTime = TimeSpan.Parse(p.@EndTime, Inv),
                .Duration = TimeSpan.Parse(p.@Duration, Inv)}
        End If
        For Each v As XElement In x.<Value>
            Dim code As TypeCode = CType([Enum].Parse(GetType(TypeCode), v.@TypeCode), TypeCode)
            a.SetValue(v.@Field, If(code = TypeCode.DateTime, CObj(ParseDate(v.Value)), Convert.ChangeType(v.Value, code, Inv)))
        Next
        Return a
    End Function

    Private Function ParseDate(ByVal text As String) As Date
        Return Date.Parse(text, Inv, DateTimeStyles.RoundtripKind)
    End Function

    Private Sub AddColor(ByVal x As XElement, ByVal name As String, ByVal c As Color)
        If c.IsEmpty Then Return
        x.Add(New XAttribute(name, If(c.IsKnownColor, c.Name, c.ToArgb().ToString(Inv))))
    End Sub

    Private Function ReadColor(ByVal x As XElement, ByVal name As String) As Color
        Dim text As String = CStr(x.Attribute(name))
        If text Is Nothing Then Return Color.Empty
        Dim argb As Integer
        If Integer.TryParse(text, NumberStyles.Integer, Inv, argb) Then Return Color.FromArgb(argb)
        Return Color.FromName(text)
    End Function

End Module
