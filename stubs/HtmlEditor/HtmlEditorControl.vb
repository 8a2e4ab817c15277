' Replacement for the outside HTML editor control Microsoft.ConsultingServices.HtmlEditor.HtmlEditorControl,
' used by the e-mail template editor and the SMTP compose window. It holds the body of an HTML document as
' source text that the user edits under a toolbar; the commands edit that source at the caret. Only the
' members the program calls are here.
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Web

Public Class HtmlEditorControl
    Inherits UserControl

    Private ReadOnly toolbar As New ToolStrip
    Private WithEvents editor As New RichTextBox
    Private mToolbarVisible As Boolean = True
    Private mBodyFont As New HtmlFontProperty("Times New Roman", CType(3, HtmlFontSize), False, False, False, False, False, False)
    Private mBodyBackColor As Color = Color.White
    Private mBodyForeColor As Color = Color.Black
    ' The editor's own undo is not used: each command, and each word the user types, leaves the text before it here.
    Private ReadOnly undoTexts As New Stack(Of String), redoTexts As New Stack(Of String)
    Private mText As String = ""
    Private mQuiet, mTyping As Boolean

    Public Sub New()
        editor.Dock = DockStyle.Fill
        editor.AcceptsTab = True
        editor.DetectUrls = False
        editor.HideSelection = False
        toolbar.Dock = DockStyle.Top
        AddButton("B", "Bold", AddressOf FormatBold)
        AddButton("I", "Italic", AddressOf FormatItalic)
        AddButton("U", "Underline", AddressOf FormatUnderline)
        AddButton("1.", "Numbered list", Sub() FormatList(HtmlListType.OrderedList))
        AddButton("•", "Bulleted list", Sub() FormatList(HtmlListType.UnorderedList))
        AddButton("Color", "Font color", AddressOf FormatFontColorPrompt)
        AddButton("Link", "Insert link", AddressOf InsertLinkPrompt)
        AddButton("Image", "Insert image", AddressOf InsertImagePrompt)
        AddButton("Line", "Insert line", AddressOf InsertLine)
        Controls.Add(editor)
        Controls.Add(toolbar)
    End Sub

    Private Sub AddButton(ByVal text As String, ByVal tip As String, ByVal command As Action)
        Dim button As New ToolStripButton(text)
        button.ToolTipText = tip
        AddHandler button.Click, Sub() command()
        toolbar.Items.Add(button)
    End Sub

#Region "Document"
    ''' <summary>The body of the document, as HTML source.</summary>
    Public Property InnerHtml() As String
        Get
            Return editor.Text
        End Get
        Set(ByVal value As String)
            SetQuietly(If(value, ""))
            undoTexts.Clear()
            redoTexts.Clear()
        End Set
    End Property

    ''' <summary>The text the body shows: tags dropped, entities decoded, breaks as new lines.</summary>
    Public Property InnerText() As String
        Get
            Dim text As String = Regex.Replace(InnerHtml, "\s+", " ")
            text = Regex.Replace(text, "\s*<(br|/p|/div|/li|/tr|/h\d|hr)\b[^>]*>\s*", vbCrLf, RegexOptions.IgnoreCase)
            Return HttpUtility.HtmlDecode(Regex.Replace(text, "<[^>]*>", "")).Trim()
        End Get
        Set(ByVal value As String)
            InnerHtml = Regex.Replace(HttpUtility.HtmlEncode(If(value, "")), "\r?\n", "<br>" & vbLf)
        End Set
    End Property

    ''' <summary>The whole document: the body inside html/head/body, styled with the body font and colours.</summary>
    Public ReadOnly Property DocumentHtml() As String
        Get
            Dim style As String = "font-family: '" & mBodyFont.Name & "'; font-size: " & mBodyFont.CssSize & ";"
            If mBodyFont.Bold Then style &= " font-weight: bold;"
            If mBodyFont.Italic Then style &= " font-style: italic;"
            If mBodyFont.Underline OrElse mBodyFont.Strikeout Then
                style &= " text-decoration:" & If(mBodyFont.Underline, " underline", "") & If(mBodyFont.Strikeout, " line-through", "") & ";"
            End If
            style &= " color: " & HexColor(mBodyForeColor) & "; background-color: " & HexColor(mBodyBackColor) & ";"
            Return "<html>" & vbCrLf & "<head><meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8""></head>" & vbCrLf &
                "<body style=""" & style & """>" & vbCrLf & InnerHtml & vbCrLf & "</body>" & vbCrLf & "</html>"
        End Get
    End Property

    Public WriteOnly Property BodyFont() As HtmlFontProperty
        Set(ByVal value As HtmlFontProperty)
            mBodyFont = value
        End Set
    End Property

    Public WriteOnly Property BodyBackColor() As Color
        Set(ByVal value As Color)
            mBodyBackColor = value
            editor.BackColor = value
        End Set
    End Property

    Public WriteOnly Property BodyForeColor() As Color
        Set(ByVal value As Color)
            mBodyForeColor = value
            editor.ForeColor = value
        End Set
    End Property

    Private Shared Function HexColor(ByVal c As Color) As String
        Return String.Format("#{0:X2}{1:X2}{2:X2}", c.R, c.G, c.B)
    End Function

    ''' <summary>Loads the body of an HTML file (or the whole file when it has no body tag).</summary>
    Public Sub NavigateToUrl(ByVal url As String)
        Dim html As String = File.ReadAllText(url)
        Dim body As Match = Regex.Match(html, "<body[^>]*>(.*)</body>", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        InnerHtml = If(body.Success, body.Groups(1).Value, html)
    End Sub

    Public Sub OpenFilePrompt()
        Using dialog As New OpenFileDialog
            dialog.Filter = "HTML files (*.htm;*.html)|*.htm;*.html|All files (*.*)|*.*"
            If dialog.ShowDialog(Me) = DialogResult.OK Then NavigateToUrl(dialog.FileName)
        End Using
    End Sub

    Public Sub SaveFilePrompt()
        Using dialog As New SaveFileDialog
            dialog.Filter = "HTML files (*.htm;*.html)|*.htm;*.html"
            If dialog.ShowDialog(Me) = DialogResult.OK Then File.WriteAllText(dialog.FileName, DocumentHtml)
        End Using
    End Sub

    ''' <summary>Edits the whole body source in a dialog.</summary>
    Public Sub HtmlContentsEdit()
        Dim html As String = Prompt("HTML source", "Body HTML:", InnerHtml, True)
        If html IsNot Nothing Then InnerHtml = html
    End Sub
#End Region

#Region "Toolbar"
    Public Property ToolbarVisible() As Boolean
        Get
            Return mToolbarVisible
        End Get
        Set(ByVal value As Boolean)
            mToolbarVisible = value
            toolbar.Visible = value
        End Set
    End Property

    Public Property ToolbarDock() As DockStyle
        Get
            Return toolbar.Dock
        End Get
        Set(ByVal value As DockStyle)
            toolbar.Dock = value
        End Set
    End Property
#End Region

#Region "Text and edit commands"
    Public ReadOnly Property SelectedText() As String
        Get
            Return editor.SelectedText
        End Get
    End Property

    ''' <summary>Inserts the clipboard text at the caret, over the selection.</summary>
    Public Sub TextPaste()
        If Clipboard.ContainsText() Then Insert(Clipboard.GetText())
    End Sub

    Public Sub TextCut()
        editor.Copy()
        Insert("")
    End Sub

    Public Sub TextCopy()
        editor.Copy()
    End Sub

    Public Sub TextDelete()
        Insert("")
    End Sub

    Public Sub TextSelectAll()
        editor.SelectAll()
    End Sub

    Public Sub TextClearSelect()
        editor.SelectionLength = 0
    End Sub

    Public Sub EditUndo()
        If undoTexts.Count > 0 Then Restore(undoTexts.Pop(), redoTexts)
    End Sub

    Public Sub EditRedo()
        If redoTexts.Count > 0 Then Restore(redoTexts.Pop(), undoTexts)
    End Sub

    ''' <summary>Goes back (or forth) to a text, keeping the present one on the other stack; the caret goes where they differ.</summary>
    Private Sub Restore(ByVal text As String, ByVal other As Stack(Of String))
        Dim present As String = editor.Text, same As Integer = 0
        other.Push(present)
        While same < text.Length AndAlso same < present.Length AndAlso text(same) = present(same)
            same += 1
        End While
        SetQuietly(text)
        editor.Select(same, 0)
    End Sub

    Private Sub SetQuietly(ByVal text As String)
        mQuiet = True
        editor.Text = text
        mQuiet = False
        mText = editor.Text
        mTyping = False
    End Sub

    Private Sub Remember(ByVal text As String)
        undoTexts.Push(text)
        redoTexts.Clear()
    End Sub

    Private Sub editor_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles editor.TextChanged
        If mQuiet Then Exit Sub
        If Not mTyping Then Remember(mText)
        mTyping = True
        mText = editor.Text
    End Sub

    Private Sub editor_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles editor.KeyPress
        If Char.IsWhiteSpace(e.KeyChar) Then mTyping = False
    End Sub

    Private Sub editor_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles editor.KeyDown
        If e.Control AndAlso (e.KeyCode = Keys.Z OrElse e.KeyCode = Keys.Y) Then
            If e.KeyCode = Keys.Z Then EditUndo() Else EditRedo()
            e.Handled = True
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>Asks what to find and what to put in its place, and replaces every occurrence.</summary>
    Public Sub FindReplacePrompt()
        Dim find As String = Prompt("Find and replace", "Find what:", editor.SelectedText)
        If String.IsNullOrEmpty(find) Then Exit Sub
        Dim replacement As String = Prompt("Find and replace", "Replace """ & find & """ with:", "")
        If replacement Is Nothing Then Exit Sub
        editor.SelectAll()
        Insert(InnerHtml.Replace(find, replacement))
    End Sub

    Private Sub Insert(ByVal html As String)
        Remember(editor.Text)
        mQuiet = True
        editor.SelectedText = html
        mQuiet = False
        mText = editor.Text
        mTyping = False
    End Sub

    ''' <summary>Puts the tags around the selection (or around the text given for it) and selects what is inside.</summary>
    Private Sub Wrap(ByVal open As String, ByVal close As String, Optional ByVal inner As String = Nothing)
        Dim start As Integer = editor.SelectionStart
        If inner Is Nothing Then inner = editor.SelectedText
        Insert(open & inner & close)
        editor.Select(start + open.Length, inner.Length)
    End Sub
#End Region

#Region "Format commands"
    Public Sub FormatBold()
        Wrap("<b>", "</b>")
    End Sub

    Public Sub FormatItalic()
        Wrap("<i>", "</i>")
    End Sub

    Public Sub FormatUnderline()
        Wrap("<u>", "</u>")
    End Sub

    Public Sub FormatStrikeout()
        Wrap("<strike>", "</strike>")
    End Sub

    Public Sub FormatSubscript()
        Wrap("<sub>", "</sub>")
    End Sub

    Public Sub FormatSuperscript()
        Wrap("<sup>", "</sup>")
    End Sub

    Public Sub FormatFontIncrease()
        Wrap("<font size=""+1"">", "</font>")
    End Sub

    Public Sub FormatFontDecrease()
        Wrap("<font size=""-1"">", "</font>")
    End Sub

    Public Sub FormatTabRight()
        Wrap("<blockquote>", "</blockquote>")
    End Sub

    ''' <summary>Takes away the indent that encloses the selection, or that the selection begins and ends with.</summary>
    Public Sub FormatTabLeft()
        Const open As String = "<blockquote>", close As String = "</blockquote>"
        Dim text As String = InnerHtml, start As Integer = editor.SelectionStart, inner As String = editor.SelectedText
        If inner.StartsWith(open, StringComparison.OrdinalIgnoreCase) AndAlso inner.EndsWith(close, StringComparison.OrdinalIgnoreCase) AndAlso inner.Length >= open.Length + close.Length Then
            Insert(inner.Substring(open.Length, inner.Length - open.Length - close.Length))
        ElseIf start >= open.Length AndAlso String.Compare(text, start - open.Length, open, 0, open.Length, True) = 0 AndAlso
               String.Compare(text, start + inner.Length, close, 0, close.Length, True) = 0 Then
            editor.Select(start - open.Length, open.Length + inner.Length + close.Length)
            Insert(inner)
            editor.Select(start - open.Length, inner.Length)
        End If
    End Sub

    ''' <summary>Drops the tags inside the selection, leaving its text.</summary>
    Public Sub FormatRemove()
        Dim start As Integer = editor.SelectionStart
        Dim plain As String = Regex.Replace(editor.SelectedText, "<[^>]*>", "")
        Insert(plain)
        editor.Select(start, plain.Length)
    End Sub

    ''' <summary>Makes each line of the selection an item of a numbered or bulleted list.</summary>
    Public Sub FormatList(ByVal listType As HtmlListType)
        Dim tag As String = If(listType = HtmlListType.OrderedList, "ol", "ul")
        Dim lines As String() = editor.SelectedText.Split(New String() {vbCrLf, vbLf}, StringSplitOptions.None)
        Wrap("<" & tag & "><li>", "</li></" & tag & ">", String.Join("</li><li>", lines))
    End Sub

    Public Sub FormatFontAttributesPrompt()
        Using dialog As New FontDialog
            dialog.Font = editor.Font
            If dialog.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            Dim f As Font = dialog.Font
            Dim style As String = "font-family: '" & f.Name & "'; font-size: " & f.SizeInPoints & "pt;"
            If f.Bold Then style &= " font-weight: bold;"
            If f.Italic Then style &= " font-style: italic;"
            If f.Underline OrElse f.Strikeout Then style &= " text-decoration:" & If(f.Underline, " underline", "") & If(f.Strikeout, " line-through", "") & ";"
            Wrap("<span style=""" & style & """>", "</span>")
        End Using
    End Sub

    Public Sub FormatFontColorPrompt()
        Using dialog As New ColorDialog
            If dialog.ShowDialog(Me) = DialogResult.OK Then Wrap("<font color=""" & HexColor(dialog.Color) & """>", "</font>")
        End Using
    End Sub
#End Region

#Region "Insert commands"
    Public Sub InsertLine()
        Insert("<hr>")
    End Sub

    Public Sub InsertImage(ByVal imageLocation As String)
        If Path.IsPathRooted(imageLocation) Then imageLocation = New Uri(imageLocation).AbsoluteUri
        Insert("<img src=""" & HttpUtility.HtmlAttributeEncode(imageLocation) & """>")
    End Sub

    Public Sub InsertImagePrompt()
        Using dialog As New OpenFileDialog
            dialog.Filter = "Images (*.bmp;*.gif;*.jpg;*.jpeg;*.png)|*.bmp;*.gif;*.jpg;*.jpeg;*.png|All files (*.*)|*.*"
            If dialog.ShowDialog(Me) = DialogResult.OK Then InsertImage(dialog.FileName)
        End Using
    End Sub

    ''' <summary>Asks for an address and makes the selection a link to it.</summary>
    Public Sub InsertLinkPrompt()
        Dim address As String = Prompt("Insert link", "Address:", "http://")
        If Not String.IsNullOrEmpty(address) Then Wrap("<a href=""" & HttpUtility.HtmlAttributeEncode(address) & """>", "</a>")
    End Sub

    ''' <summary>Asks for the number of rows and columns and inserts an empty table of that size.</summary>
    Public Sub TableInsertPrompt()
        Dim rows, columns As Integer
        If Not Integer.TryParse(Prompt("Insert table", "Rows:", "2"), rows) OrElse rows < 1 Then Exit Sub
        If Not Integer.TryParse(Prompt("Insert table", "Columns:", "2"), columns) OrElse columns < 1 Then Exit Sub
        Dim row As String = "<tr>" & String.Concat(Enumerable.Repeat("<td>&nbsp;</td>", columns)) & "</tr>" & vbLf
        Insert("<table border=""1"">" & vbLf & String.Concat(Enumerable.Repeat(row, rows)) & "</table>")
    End Sub
#End Region

#Region "Focus and drag and drop"
    Public Overrides Property AllowDrop() As Boolean
        Get
            Return MyBase.AllowDrop
        End Get
        Set(ByVal value As Boolean)
            MyBase.AllowDrop = value
            editor.AllowDrop = value
        End Set
    End Property

    Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
        MyBase.OnGotFocus(e)
        editor.Focus()
    End Sub

    Private Sub editor_DragEnter(ByVal sender As Object, ByVal e As DragEventArgs) Handles editor.DragEnter
        OnDragEnter(e)
    End Sub

    Private Sub editor_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs) Handles editor.DragDrop
        If e.Data.GetDataPresent(DataFormats.Text) Then Insert(CStr(e.Data.GetData(DataFormats.Text)))
    End Sub
#End Region

    ''' <summary>A plain dialog asking for one value; Nothing when cancelled.</summary>
    Private Function Prompt(ByVal caption As String, ByVal label As String, ByVal value As String, Optional ByVal multiline As Boolean = False) As String
        Using dialog As New Form, question As New Label, answer As New TextBox, ok As New Button, cancel As New Button
            dialog.Text = caption
            dialog.FormBorderStyle = FormBorderStyle.FixedDialog
            dialog.StartPosition = FormStartPosition.CenterParent
            dialog.ClientSize = New Size(400, If(multiline, 340, 100))
            question.SetBounds(10, 10, 380, 20)
            question.Text = label
            answer.SetBounds(10, 32, 380, If(multiline, 260, 20))
            answer.Multiline = multiline
            answer.ScrollBars = ScrollBars.Both
            answer.Text = value
            ok.SetBounds(230, dialog.ClientSize.Height - 34, 75, 25)
            ok.Text = "OK"
            ok.DialogResult = DialogResult.OK
            cancel.SetBounds(315, dialog.ClientSize.Height - 34, 75, 25)
            cancel.Text = "Cancel"
            cancel.DialogResult = DialogResult.Cancel
            dialog.Controls.AddRange(New Control() {question, answer, ok, cancel})
            If Not multiline Then dialog.AcceptButton = ok
            dialog.CancelButton = cancel
            Return If(dialog.ShowDialog(Me) = DialogResult.OK, answer.Text, Nothing)
        End Using
    End Function

End Class

''' <summary>The body font: a face name, an HTML font size (1 to 7) and its styles.</summary>
Public Class HtmlFontProperty
    Public ReadOnly Name As String
    Public ReadOnly Size As HtmlFontSize
    Public ReadOnly Bold, Italic, Underline, Strikeout, Subscript, Superscript As Boolean

    Public Sub New(ByVal name As String, ByVal size As HtmlFontSize, ByVal bold As Boolean, ByVal italic As Boolean, ByVal underline As Boolean,
                   ByVal strikeout As Boolean, ByVal subscript As Boolean, ByVal superscript As Boolean)
        Me.Name = name
        Me.Size = size
        Me.Bold = bold
        Me.Italic = italic
        Me.Underline = underline
        Me.Strikeout = strikeout
        Me.Subscript = subscript
        Me.Superscript = superscript
    End Sub

    ''' <summary>The CSS size that the HTML font size stands for.</summary>
    Friend ReadOnly Property CssSize() As String
        Get
            Dim names As String() = {"x-small", "small", "medium", "large", "x-large", "xx-large", "xxx-large"}
            Return names(Math.Max(1, Math.Min(7, CInt(Size))) - 1)
        End Get
    End Property
End Class

''' <summary>HTML font sizes 1 to 7; the program names only the default one.</summary>
Public Enum HtmlFontSize
    Size3 = 3
End Enum

Public Enum HtmlListType
    OrderedList
    UnorderedList
End Enum
