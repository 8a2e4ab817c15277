Imports System.IO
Imports System.Linq
Imports System.Windows.Forms

'The e-mail template editor and its field picker, driven as a user would, on a fresh copy of the shipped database.
Public Class HtmlEditorFormsTests

    Private Class RefreshCounter
        Implements DorvaTor.IRefreshable
        Public Count As Integer
        Public Sub RefreshMe() Implements DorvaTor.IRefreshable.RefreshMe
            Count += 1
        End Sub
    End Class

    Shared Sub New()
        'The program's start copies the shipped database into the user's folder: the main window's settings come from there.
        TestUserFolder.UseFreshCopy()
    End Sub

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
            Application.DoEvents()
            Dim editor = Find(Of Microsoft.ConsultingServices.HtmlEditor.HtmlEditorControl)(form, "htmlEditor")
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
        Dim objCulture As New DorvaTor.Culture()
        Dim rdr = New DorvaTor.DataAccess(objCulture.DatabaseConnString).blnExecuteSQL("SELECT * FROM EMAILTEMPLATES WHERE TemplateName = ""Welcome 'new' client""")
        Assert.True(rdr.Read())
        Assert.Equal("&lt;p&gt;Dear [Client FName],&lt;/p&gt;", rdr("DocumentHTML"))
        Dim objTemplate As New DorvaTor.EmailTemplate(objCulture) With {.ObjectID = CStr(rdr("ID")), .Name = CStr(rdr("TemplateName")), .Subject = CStr(rdr("Subject")),
            .DocumentHTML = CStr(rdr("DocumentHTML")), .UseHTML = CBool(rdr("UseHTML")), .TypeID = CStr(rdr("TemplateTypeID"))}
        Using form As New DorvaTor.frmEmailTemplate(objRefreshed, DorvaTor.Enumerations.DialogMode.EditRecord, objTemplate)
            Assert.Equal("<p>Dear [Client FName],</p>", Find(Of Microsoft.ConsultingServices.HtmlEditor.HtmlEditorControl)(form, "htmlEditor").InnerHtml)
        End Using
    End Sub

    <Fact>
    Public Sub FieldPickerInsertsTheChosenFieldIntoTheEditorThatOpenedIt()
        Using form As New DorvaTor.frmEmailTemplate(New RefreshCounter, DorvaTor.Enumerations.DialogMode.NewRecord)
            form.Show()
            Dim editor = Find(Of Microsoft.ConsultingServices.HtmlEditor.HtmlEditorControl)(form, "htmlEditor")
            editor.InnerHtml = "<p>Agent: </p>"
            Caret(editor).Select(10, 0)
            Find(Of ToolStrip)(form, "ToolStrip1").Items("btnDynamicField").PerformClick()
            Using picker As Form = Application.OpenForms.OfType(Of DorvaTor.frmDynamicFields)().Single()
                Dim tree = Find(Of TreeView)(picker, "TreeView1")
                tree.SelectedNode = tree.Nodes(0).Nodes.Cast(Of TreeNode)().Single(Function(node) node.Text = "Agent / Brokerage Data")
                Dim list = Find(Of ListBox)(picker, "lstDynamicData")
                list.SelectedItem = "[Agent Email]"
                GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(list, {EventArgs.Empty})
            End Using
            Assert.Equal("<p>Agent: [Agent Email]</p>", editor.InnerHtml)
        End Using
    End Sub

End Class
