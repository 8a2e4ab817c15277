' Replacement for the Janus GridEX print document (Janus.Windows.GridEX.GridEXPrintDocument): a PrintDocument that prints a grid's shown rows page by page.
Imports System.Drawing.Printing

Public Class GridEXPrintDocument
    Inherits PrintDocument

    Private mPage As Integer
    Private mTotalPages As Integer
    Private mNextRow As Integer

    Public Property GridEX() As GridEX
    Public Property FitColumns() As FitColumnsMode
    Public Property PageHeaderLeft() As String = ""
    Public Property PageHeaderCenter() As String = ""
    Public Property PageHeaderRight() As String = ""
    Public Property PageFooterLeft() As String = ""
    Public Property PageFooterCenter() As String = ""
    Public Property PageFooterRight() As String = ""
    Public Property ExpandFarColumn() As Boolean
    Public Property PrintCollapsedRows() As Boolean = True
    Public Property TranslateSystemColors() As Boolean
    Public Property PrintCellBackground() As Boolean
    Public Property RepeatHeaders() As Boolean = True

    ''' <summary>The page being printed, from 1.</summary>
    Public ReadOnly Property Page() As Integer
        Get
            Return mPage
        End Get
    End Property

    Public ReadOnly Property TotalPages() As Integer
        Get
            Return mTotalPages
        End Get
    End Property

    Private ReadOnly Property RowFont() As Font
        Get
            Return If(GridEX Is Nothing, SystemFonts.DefaultFont, GridEX.Font)
        End Get
    End Property

    Private ReadOnly Property LineHeight() As Single
        Get
            Return RowFont.GetHeight(100) + 6
        End Get
    End Property

    ''' <summary>How many rows a page of this area holds under its page header and (on the first page, or on each with RepeatHeaders) the column headers, above its footer.</summary>
    Private Function RowsOnPage(ByVal area As Rectangle, ByVal page As Integer) As Integer
        Dim h As Single = LineHeight
        Dim y As Single = area.Top + h
        If page = 1 OrElse RepeatHeaders Then y += h
        Dim n As Integer = 0
        While y + h <= area.Bottom - h
            n += 1
            y += h
        End While
        Return Math.Max(n, 1)
    End Function

    Protected Overrides Sub OnBeginPrint(ByVal e As PrintEventArgs)
        MyBase.OnBeginPrint(e)
        mPage = 0
        mNextRow = 0
        mTotalPages = 0
    End Sub

    Protected Overrides Sub OnPrintPage(ByVal e As PrintPageEventArgs)
        mPage += 1
        If mPage = 1 Then
            Dim left As Integer = If(GridEX Is Nothing, 0, GridEX.DisplayRows.Count) - RowsOnPage(e.MarginBounds, 1)
            mTotalPages = 1
            While left > 0
                mTotalPages += 1
                left -= RowsOnPage(e.MarginBounds, mTotalPages)
            End While
        End If
        MyBase.OnPrintPage(e)
        If e.Cancel Then Return
        Dim g As Graphics = e.Graphics
        Dim area As Rectangle = e.MarginBounds
        Dim h As Single = LineHeight
        Dim font As Font = RowFont
        Dim y As Single = area.Top

        DrawLine(g, font, area, y, PageHeaderLeft, PageHeaderCenter, PageHeaderRight)
        y += h

        Dim rows As List(Of GridEXRow) = If(GridEX Is Nothing, New List(Of GridEXRow), GridEX.DisplayRows)
        Dim cols As New List(Of GridEXColumn)
        Dim total As Single = 0
        If GridEX IsNot Nothing Then
            For Each c As GridEXColumn In GridEX.RootTable.Columns
                If c.Visible Then cols.Add(c) : total += Math.Max(c.Width, 1)
            Next
        End If
        Dim scale As Single = 1
        If total > 0 AndAlso (FitColumns <> FitColumnsMode.NoFit OrElse total > area.Width) Then scale = area.Width / total
        Dim widths As New List(Of Single)
        For Each c As GridEXColumn In cols
            widths.Add(Math.Max(c.Width, 1) * scale)
        Next
        If ExpandFarColumn AndAlso widths.Count > 0 Then
            Dim used As Single = 0
            For Each w As Single In widths
                used += w
            Next
            widths(widths.Count - 1) += Math.Max(area.Width - used, 0)
        End If

        If mPage = 1 OrElse RepeatHeaders Then
            Dim header As Font = If(GridEX Is Nothing, font, GridEX.StyledFont(GridEX.HeaderFormatStyle, font))
            Dim x As Single = area.Left
            For i As Integer = 0 To cols.Count - 1
                Dim cell As New RectangleF(x, y, widths(i), h)
                If PrintCellBackground AndAlso Not GridEX.HeaderFormatStyle.BackColor.IsEmpty Then
                    Using b As New SolidBrush(GridEX.HeaderFormatStyle.BackColor)
                        g.FillRectangle(b, cell)
                    End Using
                End If
                g.DrawRectangle(Pens.Gray, cell.X, cell.Y, cell.Width, cell.Height)
                g.DrawString(cols(i).Caption, header, Brushes.Black, cell, CellFormat(TextAlignment.Near))
                x += widths(i)
            Next
            y += h
        End If

        Dim last As Integer = mNextRow + RowsOnPage(area, mPage)
        While mNextRow < rows.Count AndAlso mNextRow < last
            Dim r As GridEXRow = rows(mNextRow)
            Dim f As Font = font
            Dim back As Color = Color.Empty
            Dim fore As Color = Color.Black
            For Each s As GridEXFormatStyle In GridEX.RowStyles(r)
                If Not s.BackColor.IsEmpty Then back = s.BackColor
                If Not s.ForeColor.IsEmpty Then fore = s.ForeColor
                f = GridEX.StyledFont(s, f)
            Next
            Using brush As New SolidBrush(fore)
                If r.RowType = RowType.GroupHeader Then
                    g.DrawString(r.GroupCaption, New Font(f, FontStyle.Bold), brush, New RectangleF(area.Left, y, area.Width, h), CellFormat(TextAlignment.Near))
                Else
                    Dim x As Single = area.Left
                    For i As Integer = 0 To cols.Count - 1
                        Dim cell As New RectangleF(x, y, widths(i), h)
                        If PrintCellBackground AndAlso Not back.IsEmpty Then
                            Using b As New SolidBrush(back)
                                g.FillRectangle(b, cell)
                            End Using
                        End If
                        Dim c As GridEXCell = r.Cells.Find(cols(i))
                        If c.Image IsNot Nothing Then
                            g.DrawImage(c.Image, cell.X + (cell.Width - c.Image.Width) / 2, cell.Y + 1)
                        ElseIf cols(i).ColumnType <> ColumnType.Image Then
                            g.DrawString(c.Text, f, brush, cell, CellFormat(cols(i).TextAlignment))
                        End If
                        x += widths(i)
                    Next
                End If
            End Using
            g.DrawLine(Pens.LightGray, area.Left, y + h, area.Right, y + h)
            y += h
            mNextRow += 1
        End While

        DrawLine(g, font, area, area.Bottom - h, PageFooterLeft, PageFooterCenter, PageFooterRight)
        e.HasMorePages = mNextRow < rows.Count
    End Sub

    Private Shared Sub DrawLine(ByVal g As Graphics, ByVal font As Font, ByVal area As Rectangle, ByVal y As Single, ByVal left As String, ByVal center As String, ByVal right As String)
        Dim line As New RectangleF(area.Left, y, area.Width, font.GetHeight(100) + 6)
        g.DrawString(If(left, ""), font, Brushes.Black, line, CellFormat(TextAlignment.Near))
        g.DrawString(If(center, ""), font, Brushes.Black, line, CellFormat(TextAlignment.Center))
        g.DrawString(If(right, ""), font, Brushes.Black, line, CellFormat(TextAlignment.Far))
    End Sub

    Private Shared Function CellFormat(ByVal alignment As TextAlignment) As StringFormat
        Dim f As New StringFormat(StringFormatFlags.NoWrap)
        f.Trimming = StringTrimming.EllipsisCharacter
        f.LineAlignment = StringAlignment.Center
        f.Alignment = If(alignment = TextAlignment.Center, StringAlignment.Center, If(alignment = TextAlignment.Far, StringAlignment.Far, StringAlignment.Near))
        Return f
    End Function
End Class
