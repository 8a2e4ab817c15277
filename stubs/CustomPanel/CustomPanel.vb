' Stand-in for the outside CustomPanel control (CustomPanel.CustomPanel): a Panel that paints a
' gradient from BackColor to BackColor2 inside a rounded border of BorderColor. Written from the
' designer code that sets it; only the members that code uses.
Imports System.Drawing.Drawing2D

Public Enum LinearGradientMode
    Horizontal
    Vertical
    ForwardDiagonal
    BackwardDiagonal
    VerticalCenter
End Enum

Public Class CustomPanel
    Inherits Panel

    Private mBackColor2 As Color = Color.White
    Private mBorderColor As Color = Color.Gray
    Private mCurvature As Integer
    Private mGradientMode As LinearGradientMode = LinearGradientMode.Vertical

    Public Sub New()
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
    End Sub

    Public Property BackColor2 As Color
        Get
            Return mBackColor2
        End Get
        Set(value As Color)
            mBackColor2 = value
            Invalidate()
        End Set
    End Property

    Public Property BorderColor As Color
        Get
            Return mBorderColor
        End Get
        Set(value As Color)
            mBorderColor = value
            Invalidate()
        End Set
    End Property

    ''' <summary>Radius of the rounded corners in pixels; 0 gives square corners.</summary>
    Public Property Curvature As Integer
        Get
            Return mCurvature
        End Get
        Set(value As Integer)
            mCurvature = Math.Max(0, value)
            Invalidate()
        End Set
    End Property

    Public Property GradientMode As LinearGradientMode
        Get
            Return mGradientMode
        End Get
        Set(value As LinearGradientMode)
            mGradientMode = value
            Invalidate()
        End Set
    End Property

    Private Function Outline(r As Rectangle) As GraphicsPath
        Dim path As New GraphicsPath
        Dim d As Integer = Math.Min(mCurvature * 2, Math.Min(r.Width, r.Height))
        If d <= 0 Then
            path.AddRectangle(r)
            Return path
        End If
        path.AddArc(r.Left, r.Top, d, d, 180, 90)
        path.AddArc(r.Right - d, r.Top, d, d, 270, 90)
        path.AddArc(r.Right - d, r.Bottom - d, d, d, 0, 90)
        path.AddArc(r.Left, r.Bottom - d, d, d, 90, 90)
        path.CloseFigure()
        Return path
    End Function

    Protected Overrides Sub OnPaintBackground(e As PaintEventArgs)
        ' Outside the rounded corners the parent's colour shows.
        Dim outside As Color = If(Parent IsNot Nothing, Parent.BackColor, SystemColors.Control)
        Using b As New SolidBrush(outside)
            e.Graphics.FillRectangle(b, ClientRectangle)
        End Using
        Dim r As New Rectangle(0, 0, ClientSize.Width - 1, ClientSize.Height - 1)
        If r.Width <= 0 OrElse r.Height <= 0 Then Exit Sub
        e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
        Using path As GraphicsPath = Outline(r), brush As LinearGradientBrush = GradientBrush(r)
            e.Graphics.FillPath(brush, path)
            Using pen As New Pen(mBorderColor)
                e.Graphics.DrawPath(pen, path)
            End Using
        End Using
    End Sub

    Private Function GradientBrush(r As Rectangle) As LinearGradientBrush
        Dim area As New Rectangle(r.X, r.Y, r.Width + 1, r.Height + 1)
        Select Case mGradientMode
            Case LinearGradientMode.Horizontal
                Return New LinearGradientBrush(area, BackColor, mBackColor2, Drawing2D.LinearGradientMode.Horizontal)
            Case LinearGradientMode.ForwardDiagonal
                Return New LinearGradientBrush(area, BackColor, mBackColor2, Drawing2D.LinearGradientMode.ForwardDiagonal)
            Case LinearGradientMode.BackwardDiagonal
                Return New LinearGradientBrush(area, BackColor, mBackColor2, Drawing2D.LinearGradientMode.BackwardDiagonal)
            Case LinearGradientMode.VerticalCenter
                ' BackColor at the top and bottom edges, BackColor2 across the middle.
                Dim brush As New LinearGradientBrush(area, BackColor, mBackColor2, Drawing2D.LinearGradientMode.Vertical)
                brush.SetBlendTriangularShape(0.5F)
                Return brush
            Case Else
                Return New LinearGradientBrush(area, BackColor, mBackColor2, Drawing2D.LinearGradientMode.Vertical)
        End Select
    End Function

End Class
