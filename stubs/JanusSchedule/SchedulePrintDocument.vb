' Stand-in for the SchedulePrintDocument of the Janus Schedule control library
' (Janus.Windows.Schedule): prints the days its Schedule shows, on one page, with the working
' hours spread over the page, a header with the dates and the footer texts.
Imports System.Drawing.Printing

Public Class SchedulePrintDocument
    Inherits PrintDocument

    Public Property Schedule As Schedule
    Public Property DayFont As Font = SystemFonts.DefaultFont
    Public Property WeekFont As Font = SystemFonts.DefaultFont
    Public Property MonthFont As Font = SystemFonts.DefaultFont
    Public Property HeaderFont As Font = SystemFonts.DefaultFont
    Public Property FooterFont As Font = SystemFonts.DefaultFont
    Public Property FooterCenter As String = ""
    Public Property FooterRight As String = ""

    Protected Overrides Sub OnPrintPage(ByVal e As PrintPageEventArgs)
        MyBase.OnPrintPage(e)
        Dim area As Rectangle = e.MarginBounds
        Dim g As Graphics = e.Graphics
        Dim days As List(Of Date) = Schedule.VisibleDays()
        Dim header As String = days(0).ToLongDateString() & If(days.Count > 1, " - " & days(days.Count - 1).ToLongDateString(), "")
        g.DrawString(header, HeaderFont, Brushes.Black, area.Left, area.Top)
        Dim headerHeight As Integer = HeaderFont.Height + 6
        Dim footerHeight As Integer = FooterFont.Height + 6
        Dim body As New Rectangle(area.Left, area.Top + headerHeight, area.Width, area.Height - headerHeight - footerHeight)
        Dim font As Font = DayFont
        If Schedule.View = ScheduleView.Month Then font = MonthFont
        If Schedule.View = ScheduleView.Week OrElse Schedule.View = ScheduleView.WorkWeek Then font = WeekFont
        Dim first As TimeSpan = Schedule.WorkStartTime
        Dim slots As Integer = Math.Max(1, CInt((Schedule.WorkEndTime - first).TotalMinutes) \ Schedule.MinuteInterval)
        Dim rowHeight As Integer = Math.Max(1, (body.Height - 40) \ slots)
        Schedule.Render(g, body, font, first, rowHeight, False)
        Dim footerTop As Single = area.Bottom - FooterFont.Height
        Dim centerWidth As Single = g.MeasureString(FooterCenter, FooterFont).Width
        g.DrawString(FooterCenter, FooterFont, Brushes.Black, area.Left + (area.Width - centerWidth) / 2, footerTop)
        g.DrawString(FooterRight, FooterFont, Brushes.Black, area.Right - g.MeasureString(FooterRight, FooterFont).Width, footerTop)
        e.HasMorePages = False
    End Sub
End Class
