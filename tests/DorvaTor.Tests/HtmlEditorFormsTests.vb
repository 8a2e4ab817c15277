Imports System.IO
Imports System.Linq
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Windows.Forms
Imports Microsoft.ConsultingServices.HtmlEditor

'The e-mail template editor, its field picker and the SMTP compose window, driven as a user would.
'The main window's settings come from a fresh copy of the shipped database in the user's folder, which this class points elsewhere.
<Collection("User folder")>
Public Class HtmlEditorFormsTests

    Private Class RefreshCounter
        Implements DorvaTor.IRefreshable
        Public Count As Integer
        Public Sub RefreshMe() Implements DorvaTor.IRefreshable.RefreshMe
            Count += 1
        End Sub
    End Class

    Shared Sub New()
        Dim strConfig As String = Path.Combine(Path.GetTempPath(), "dorvator-html-" & Guid.NewGuid().ToString())
        Directory.CreateDirectory(Path.Combine(strConfig, "DorvaTor"))
        For Each strFile As String In {"database.mdb", "dorvator.udl"}
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, strFile), Path.Combine(strConfig, "DorvaTor", strFile))
        Next
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", strConfig)
    End Sub

    'The settings of the main window (My.Forms.frmMain.objCulture), which the forms read.
    Private Shared Function MainCulture() As DorvaTor.Culture
        Dim flags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Static Or BindingFlags.Instance
        Dim forms = GetType(DorvaTor.frmMain).Assembly.GetType("DorvaTor.My.MyProject").GetProperty("Forms", flags).GetValue(Nothing)
        Dim main = forms.GetType().GetProperty("frmMain", flags).GetValue(forms)
        Return DirectCast(main.GetType().GetField("objCulture", flags).GetValue(main), DorvaTor.Culture)
    End Function

    Private Shared Function Find(Of T As Control)(ByVal parent As Control, ByVal name As String) As T
        Return DirectCast(parent.Controls.Find(name, True)(0), T)
    End Function

    'The menu item the user reaches through the menu bar, by the names along its path.
    Private Shared Function MenuItem(ByVal form As Form, ByVal ParamArray path As String()) As ToolStripItem
        Dim item As ToolStripItem = Find(Of MenuStrip)(form, "MenuStrip1").Items(path(0))
        For Each name As String In path.Skip(1)
            item = DirectCast(item, ToolStripMenuItem).DropDownItems(name)
        Next
        Return item
    End Function

    'The editor's text box, where the user puts the caret.
    Private Shared Function Caret(ByVal editor As Control) As TextBoxBase
        Return editor.Controls.OfType(Of TextBoxBase)().First()
    End Function

    <Fact>
    Public Sub MergeFieldMenuInsertsItsCodeAtTheCaretAndSaveStoresTheEncodedBody()
        Dim objRefreshed As New RefreshCounter
        Using form As New DorvaTor.frmEmailTemplate(objRefreshed, DorvaTor.Enumerations.DialogMode.NewRecord)
            form.Show()
            Dim editor = Find(Of HtmlEditorControl)(form, "htmlEditor")
            editor.InnerHtml = "<p>Dear ,</p>"
            Caret(editor).Select(8, 0)
            MenuItem(form, "InsertToolStripMenuItem", "ClientToolStripMenuItem", "FirstNameToolStripMenuItem").PerformClick()
            Assert.Equal("<p>Dear [Client FName],</p>", editor.InnerHtml)

            Find(Of TextBox)(form, "txtName").Text = "Welcome ""new"" client"
            Find(Of TextBox)(form, "txtEmailSubject").Text = "Hello"
            Find(Of Button)(form, "btnOK").PerformClick()
            Assert.Equal(1, objRefreshed.Count)
        End Using

        'The row holds the body HTML-encoded (and the name with its double quotes made single); editing it shows the same body again.
        Dim objCulture = MainCulture()
        Dim rdr = New DorvaTor.DataAccess(objCulture.DatabaseConnString).blnExecuteSQL("SELECT * FROM EMAILTEMPLATES WHERE TemplateName = ""Welcome 'new' client""")
        Assert.True(rdr.Read())
        Assert.Equal("&lt;p&gt;Dear [Client FName],&lt;/p&gt;", rdr("DocumentHTML"))
        Dim objTemplate As New DorvaTor.EmailTemplate(objCulture) With {.ObjectID = CStr(rdr("ID")), .Name = CStr(rdr("TemplateName")), .Subject = CStr(rdr("Subject")),
            .DocumentHTML = CStr(rdr("DocumentHTML")), .UseHTML = CBool(rdr("UseHTML")), .TypeID = CStr(rdr("TemplateTypeID"))}
        Using form As New DorvaTor.frmEmailTemplate(objRefreshed, DorvaTor.Enumerations.DialogMode.EditRecord, objTemplate)
            Assert.Equal("<p>Dear [Client FName],</p>", Find(Of HtmlEditorControl)(form, "htmlEditor").InnerHtml)
        End Using
    End Sub

    <Fact>
    Public Sub FormatInsertAndEditMenusChangeTheBodyAtTheSelection()
        Using form As New DorvaTor.frmEmailTemplate(New RefreshCounter, DorvaTor.Enumerations.DialogMode.NewRecord)
            form.Show()
            Dim editor = Find(Of HtmlEditorControl)(form, "htmlEditor")
            editor.InnerHtml = "Sale today"
            Caret(editor).Select(0, 4)
            MenuItem(form, "FormatToolStripMenuItem", "BoldToolStripMenuItem").PerformClick()
            Assert.Equal("<b>Sale</b> today", editor.InnerHtml)
            Caret(editor).Select(editor.InnerHtml.Length, 0)
            MenuItem(form, "InsertToolStripMenuItem", "LineToolStripMenuItem").PerformClick()
            Assert.Equal("<b>Sale</b> today<hr>", editor.InnerHtml)
            MenuItem(form, "EditToolStripMenuItem", "UndoTypingToolStripMenuItem").PerformClick()
            MenuItem(form, "EditToolStripMenuItem", "UndoTypingToolStripMenuItem").PerformClick()
            Assert.Equal("Sale today", editor.InnerHtml)
            MenuItem(form, "EditToolStripMenuItem", "RedoTypingToolStripMenuItem").PerformClick()
            Assert.Equal("<b>Sale</b> today", editor.InnerHtml)
        End Using
    End Sub

    <Fact>
    Public Sub FieldPickerInsertsTheChosenFieldIntoTheEditorThatOpenedIt()
        Using form As New DorvaTor.frmEmailTemplate(New RefreshCounter, DorvaTor.Enumerations.DialogMode.NewRecord)
            form.Show()
            Dim editor = Find(Of HtmlEditorControl)(form, "htmlEditor")
            editor.InnerHtml = "<p>Agent: </p>"
            Caret(editor).Select(10, 0)
            Find(Of ToolStrip)(form, "ToolStrip1").Items("btnDynamicField").PerformClick()
            Using picker As Form = Application.OpenForms.OfType(Of DorvaTor.frmDynamicFields)().Single()
                Dim tree = Find(Of TreeView)(picker, "TreeView1")
                tree.SelectedNode = tree.Nodes(0).Nodes.Cast(Of TreeNode)().Single(Function(node) node.Text = "Agent / Brokerage Data")
                Dim list = Find(Of ListBox)(picker, "lstDynamicData")
                list.SelectedItem = "[Agent Email]"
                GetType(Control).GetMethod("OnDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(list, {EventArgs.Empty})
            End Using
            Assert.Equal("<p>Agent: [Agent Email]</p>", editor.InnerHtml)
        End Using
    End Sub

    'A mail server on this machine that takes one message and hands back what it was sent.
    Private Shared Function ReceiveOneMessage(ByVal listener As TcpListener) As System.Threading.Tasks.Task(Of String)
        Return System.Threading.Tasks.Task.Run(Function()
                            Using client = listener.AcceptTcpClient(), stream = client.GetStream(), reader As New StreamReader(stream), writer As New StreamWriter(stream)
                                writer.NewLine = vbCrLf
                                writer.AutoFlush = True
                                writer.WriteLine("220 localhost")
                                Dim message As New Text.StringBuilder, inData As Boolean = False
                                Do
                                    Dim line As String = reader.ReadLine()
                                    If line Is Nothing OrElse (Not inData AndAlso line.StartsWith("QUIT")) Then Exit Do
                                    If inData AndAlso line = "." Then
                                        inData = False
                                        writer.WriteLine("250 queued")
                                    ElseIf inData Then
                                        message.AppendLine(line)
                                    ElseIf line.StartsWith("DATA") Then
                                        inData = True
                                        writer.WriteLine("354 go on")
                                    Else
                                        writer.WriteLine("250 localhost")
                                    End If
                                Loop
                                writer.WriteLine("221 bye")
                                Return message.ToString()
                            End Using
                        End Function)
    End Function

    <Fact>
    Public Sub TestMailBySmtpSendsTheWholeDocumentFromTheComposeWindow()
        Dim objCulture = MainCulture()
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim received = ReceiveOneMessage(listener)
        objCulture.MailSendMethod = DorvaTor.Enumerations.MailSendMethod.SMTP
        objCulture.SMTPOutServerName = "localhost"
        objCulture.SMTPPort = DirectCast(listener.LocalEndpoint, IPEndPoint).Port
        objCulture.EmailFromAddressDefault = "agent@example.com"
        Try
            Using form As New DorvaTor.frmEmailTemplate(New RefreshCounter, DorvaTor.Enumerations.DialogMode.NewRecord)
                form.Show()
                Dim editor = Find(Of HtmlEditorControl)(form, "htmlEditor")
                editor.InnerHtml = "<p>Hi [Client FName]</p>"
                Find(Of ToolStrip)(form, "ToolStrip1").Items("btnSendTestEmail").PerformClick()

                'The compose window shows the whole document in its own editor, and Send mails what it holds.
                Dim compose As Form = Application.OpenForms.OfType(Of DorvaTor.frmSMTPMsg)().Single()
                Dim composeEditor = Find(Of HtmlEditorControl)(compose, "htmlEditor")
                Assert.Equal(editor.DocumentHtml, composeEditor.InnerHtml)
                Assert.Contains("<body", composeEditor.InnerHtml)
                Find(Of ToolStrip)(compose, "ToolStrip1").Items("toolSend").PerformClick()
                Assert.True(received.Wait(10000))
                Assert.Contains("text/html", received.Result)
                Assert.Contains("<p>Hi [Client FName]</p>", received.Result)
                Assert.False(Application.OpenForms.OfType(Of DorvaTor.frmSMTPMsg)().Any())
            End Using
        Finally
            objCulture.MailSendMethod = DorvaTor.Enumerations.MailSendMethod.Outlook
            listener.Stop()
        End Try
    End Sub

End Class
