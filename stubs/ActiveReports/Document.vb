' Plain stand-in for ActiveReports 3 (DataDynamics.ActiveReports.Document): the document a report run
' makes, as pages of items (text, boxes, lines, pictures) at their places in inches, that a viewer
' paints.

Namespace Document

    Public Enum PageOrientation
    [Default]
        Portrait
        Landscape
    End Enum

    Public Enum PageItemKind
        Text
        Box
        Ellipse
        Line
        Image
    End Enum

    Public Class PageItem
        Public ReadOnly Property Kind As PageItemKind
        Public ReadOnly Property Bounds As RectangleF
        Public Property Text As String = ""
        Public Property Font As Font
        Public Property ForeColor As Color = Color.Black
        Public Property BackColor As Color = Color.Transparent
        Public Property Alignment As TextAlignment
        Public Property VerticalAlignment As VerticalTextAlignment
        Public Property Image As Image
        Friend Property IsReportInfo As Boolean

        Public Sub New(ByVal kind As PageItemKind, ByVal bounds As RectangleF)
            Me.Kind = kind
            Me.Bounds = bounds
        End Sub

        ' dpi: screen pixels an inch.
        Friend Sub Draw(ByVal g As Graphics, ByVal dpi As Single)
            Dim r As New RectangleF(Bounds.X * dpi, Bounds.Y * dpi, Bounds.Width * dpi, Bounds.Height * dpi)
            Select Case Kind
                Case PageItemKind.Line
                    g.DrawLine(Pens.Black, r.Left, r.Top, r.Right, r.Bottom)
                Case PageItemKind.Box, PageItemKind.Ellipse
                    Using objBrush As New SolidBrush(BackColor), objPen As New Pen(ForeColor)
                        If Kind = PageItemKind.Ellipse Then
                            g.FillEllipse(objBrush, r)
                            g.DrawEllipse(objPen, r.X, r.Y, r.Width, r.Height)
                        Else
                            g.FillRectangle(objBrush, r)
                            g.DrawRectangle(objPen, r.X, r.Y, r.Width, r.Height)
                        End If
                    End Using
                Case PageItemKind.Image
                    If Image IsNot Nothing Then g.DrawImage(Image, r)
                Case Else
                    If BackColor.A > 0 Then
                        Using objBrush As New SolidBrush(BackColor)
                            g.FillRectangle(objBrush, r)
                        End Using
                    End If
                    Using objFormat As New StringFormat(), objBrush As New SolidBrush(ForeColor), objFont As New Font(If(Font, SystemFonts.DefaultFont).FontFamily, If(Font, SystemFonts.DefaultFont).SizeInPoints * dpi / 72, If(Font, SystemFonts.DefaultFont).Style, GraphicsUnit.Pixel)
                        objFormat.Alignment = If(Alignment = TextAlignment.Right, StringAlignment.Far, If(Alignment = TextAlignment.Center, StringAlignment.Center, StringAlignment.Near))
                        objFormat.LineAlignment = If(VerticalAlignment = VerticalTextAlignment.Bottom, StringAlignment.Far, If(VerticalAlignment = VerticalTextAlignment.Middle, StringAlignment.Center, StringAlignment.Near))
                        g.DrawString(Text, objFont, objBrush, r, objFormat)
                    End Using
            End Select
        End Sub
    End Class

    Public Class Page
        Public ReadOnly Property Width As Single
        Public ReadOnly Property Height As Single
        Public ReadOnly Property Items As New List(Of PageItem)

        Public Sub New(ByVal width As Single, ByVal height As Single)
            Me.Width = width
            Me.Height = height
        End Sub

        ' The page's text, item by item from top to bottom and left to right, one line a row.
        Public Function GetText() As String
            Dim colItems As List(Of PageItem) = Items.FindAll(Function(i) i.Kind = PageItemKind.Text AndAlso i.Text <> "")
            colItems.Sort(Function(a, b) If(Math.Abs(a.Bounds.Y - b.Bounds.Y) > 0.01, a.Bounds.Y.CompareTo(b.Bounds.Y), a.Bounds.X.CompareTo(b.Bounds.X)))
            Dim objText As New System.Text.StringBuilder()
            Dim sngRow As Single = Single.NaN
            For Each objItem As PageItem In colItems
                If Not Single.IsNaN(sngRow) Then objText.Append(If(Math.Abs(objItem.Bounds.Y - sngRow) > 0.01, vbLf, vbTab))
                objText.Append(objItem.Text)
                sngRow = objItem.Bounds.Y
            Next
            Return objText.ToString()
        End Function

        Public Sub Draw(ByVal g As Graphics, ByVal dpi As Single)
            g.FillRectangle(Brushes.White, 0, 0, Width * dpi, Height * dpi)
            For Each objItem As PageItem In Items
                objItem.Draw(g, dpi)
            Next
        End Sub
    End Class

    Public Class Document
        Public ReadOnly Property Pages As New List(Of Page)

        ' Report info items name the run time and the page numbers; they are known once the run ends.
        Friend Sub FillReportInfo(ByVal runTime As Date)
            For intPage As Integer = 0 To Pages.Count - 1
                For Each objItem As PageItem In Pages(intPage).Items
                    If Not objItem.IsReportInfo Then Continue For
                    Dim intNumber As Integer = intPage + 1
                    objItem.Text = System.Text.RegularExpressions.Regex.Replace(objItem.Text, "\{(\w+)(?::([^}]*))?\}",
                        Function(m)
                            Select Case m.Groups(1).Value
                                Case "PageNumber" : Return intNumber.ToString()
                                Case "PageCount" : Return Pages.Count.ToString()
                                Case "RunDateTime" : Return If(m.Groups(2).Success, runTime.ToString(m.Groups(2).Value), runTime.ToString())
                                Case Else : Return m.Value
                            End Select
                        End Function)
                    objItem.IsReportInfo = False
                Next
            Next
        End Sub
    End Class

End Namespace
