' Replacement for the Janus GridEX (Janus.Windows.GridEX) format styles, layout and background-image settings the designers set.

''' <summary>How a part of the grid looks; the grid reads it when it paints and prints.</summary>
Public Class GridEXFormatStyle
    Private mBackColor As Color = Color.Empty
    Private mForeColor As Color = Color.Empty
    Private mFont As Font
    Private mFontBold As TriState = TriState.Default
    Private mFontStrikeout As TriState = TriState.Default

    Friend Event Changed As EventHandler

    Private Sub OnChanged()
        RaiseEvent Changed(Me, EventArgs.Empty)
    End Sub

    Public Property BackColor() As Color
        Get
            Return mBackColor
        End Get
        Set(ByVal value As Color)
            mBackColor = value
            OnChanged()
        End Set
    End Property

    Public Property ForeColor() As Color
        Get
            Return mForeColor
        End Get
        Set(ByVal value As Color)
            mForeColor = value
            OnChanged()
        End Set
    End Property

    Public Property Font() As Font
        Get
            Return mFont
        End Get
        Set(ByVal value As Font)
            mFont = value
            OnChanged()
        End Set
    End Property

    Public Property FontBold() As TriState
        Get
            Return mFontBold
        End Get
        Set(ByVal value As TriState)
            mFontBold = value
            OnChanged()
        End Set
    End Property

    Public Property FontStrikeout() As TriState
        Get
            Return mFontStrikeout
        End Get
        Set(ByVal value As TriState)
            mFontStrikeout = value
            OnChanged()
        End Set
    End Property

    Public Property BackColorGradient() As Color = Color.Empty
    Public Property BackgroundGradientMode() As BackgroundGradientMode
    Public Property Appearance() As Appearance
    Public Property TextAlignment() As TextAlignment
    Public Property ImageHorizontalAlignment() As ImageHorizontalAlignment
    Public Property ImageVerticalAlignment() As ImageVerticalAlignment
    Public Property BackgroundImage() As Image
    Public Property BackgroundImageDrawMode() As BackgroundImageDrawMode

    ''' <summary>The font this style gives on top of a base font, or Nothing when it changes nothing.</summary>
    Friend Function StyleFont(ByVal baseFont As Font) As Font
        Dim f As Font = If(mFont, baseFont)
        Dim s As FontStyle = f.Style
        If mFontBold = TriState.True Then s = s Or FontStyle.Bold
        If mFontBold = TriState.False Then s = s And Not FontStyle.Bold
        If mFontStrikeout = TriState.True Then s = s Or FontStyle.Strikeout
        If mFontStrikeout = TriState.False Then s = s And Not FontStyle.Strikeout
        If s = f.Style Then
            If mFont Is Nothing Then Return Nothing
            Return f
        End If
        Return New Font(f, s)
    End Function
End Class

''' <summary>The layout a designer stores; the grid builds its columns from its data instead.</summary>
Public Class GridEXLayout
    Public Property LayoutString() As String = ""
End Class

''' <summary>The watermark settings of a grid.</summary>
Public Class GridEXBackgroundImage
    Public Property Alpha() As Integer
    Public Property ImageAlign() As ContentAlignment
    Public Property MaskColor() As Color
End Class

''' <summary>The look of the editors a grid opens in its cells.</summary>
Public Class GridEXEditorsControlStyle
    Public Property ButtonAppearance() As ButtonAppearance
End Class
