Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms

''' <summary>The e-mail jobs of the Marketing bar, the File menu and the Manage menu, each through the
''' window or tab the program opens for it, on a fresh copy of the database.</summary>
<Collection("User folder")>
Public Class EmailJobsTests
    Implements IDisposable

    ' The tests after these look for the main window's files in the user's folder it started in.
    Private ReadOnly mstrUserFolder As String = Environment.GetEnvironmentVariable("XDG_CONFIG_HOME")

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", mstrUserFolder)
    End Sub

    Private Shared Function Member(Of T)(ByVal target As Object, ByVal name As String) As T
        Return CType(target.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(target), T)
    End Function

    Private Shared Function Text(ByVal table As String, ByVal column As String, ByVal where As String, ByVal connection As String) As String
        Return DorvaTor.Culture.GetTextField(table, column, where, connection, "", "")
    End Function

    ''' <summary>Runs the job while a timer hands each window of type T, as it opens, to the answer.</summary>
    Friend Shared Sub Answering(Of T As Form)(ByVal answer As Action(Of T), ByVal job As Action)
        Using timer As New Timer() With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       For Each f In Application.OpenForms.OfType(Of T)().ToList()
                                           timer.Stop()
                                           answer(f)
                                       Next
                                   End Sub
            timer.Start()
            job()
        End Using
    End Sub

    <Fact>
    Public Sub EmailTabShowsTheOutlookFoldersAndCalendarTurnsNewIntoAnAppointment()
        Dim strFolder As String = Path.Combine(Path.GetTempPath(), "email-tab-" & Guid.NewGuid.ToString("N"))
        For Each strName As String In {"Calendar", "Inbox"}
            Directory.CreateDirectory(Path.Combine(strFolder, "Outlook", "Personal Folders", strName))
        Next
        Environment.SetEnvironmentVariable("OFFICE_STANDIN_DIR", strFolder)
        Try
            Dim tab As New DorvaTor.tabEmail()
            Dim tree = Member(Of TreeView)(tab, "treeFolders")
            Dim store As TreeNode = tree.Nodes(0).Nodes(0)
            Assert.Equal("Personal Folders", store.Text)
            Assert.Equal({"Calendar", "Inbox"}, store.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text))

            tree.SelectedNode = store.Nodes(0)
            Assert.Equal("\\Personal Folders\Calendar", Member(Of Object)(tab, "ctlOutlook").Folder)
            Assert.Equal("New Appointment", Member(Of ToolStripButton)(tab, "toolNew").ToolTipText)
        Finally
            Environment.SetEnvironmentVariable("OFFICE_STANDIN_DIR", Nothing)
            Directory.Delete(strFolder, True)
        End Try
    End Sub

    <Fact>
    Public Sub NewsletterTabsNewSavesTheNewsletterAndListsIt()
        Dim strConnection As String = BaseDialogTests.MainWindowDatabase()
        Dim tab As New DorvaTor.tabENewsletters()
        Answering(Of DorvaTor.frmEmailTemplate)(Sub(f)
                                                    f.Controls.Find("txtEmailSubject", True)(0).Text = "Winter market"
                                                    CType(f.Controls.Find("htmlEditor", True)(0), Microsoft.ConsultingServices.HtmlEditor.HtmlEditorControl).InnerHtml = "<p>Prices are up</p>"
                                                    CType(f.Controls.Find("btnOK", True)(0), Button).PerformClick()
                                                End Sub, AddressOf tab.NewRecord)

        Assert.Equal("&lt;p&gt;Prices are up&lt;/p&gt;", Text("NEWSLETTERS", "DocumentHTML", "TemplateName = ""New Newsletter""", strConnection))
        Dim grid = Member(Of Janus.Windows.GridEX.GridEX)(tab, "gridRecords")
        grid.Row = 0
        Assert.Equal("Winter market", grid.SelectedItems(0).GetRow.Cells("Subject").Text)
    End Sub

    <Fact>
    Public Sub TemplateGroupManagerPastesACopyAndDeletingAGroupClearsItFromItsTemplates()
        Dim objCulture As DorvaTor.Culture = AccountingDialogsTests.CultureOnFreshDatabase()
        Dim strConnection As String = objCulture.DatabaseConnString
        Dim data As New DorvaTor.DataAccess(strConnection)
        data.blnExecuteSQL("INSERT INTO EMAILTEMPLATE_TYPE (ID, TemplateType) VALUES (""g1"", ""Open house"")")
        data.blnExecuteSQL("INSERT INTO EMAILTEMPLATES (ID, TemplateName, TemplateTypeID) VALUES (""t1"", ""Sunday"", ""g1"")")
        data.Close()
        Using frm As New DorvaTor.frmTemplateTypeMgr(objCulture)
            frm.Show()
            Application.DoEvents()
            Dim grid = Member(Of Janus.Windows.GridEX.GridEX)(frm, "gridManage")
            Dim run = Sub(name As String) frm.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, Nothing)
            grid.Row = Enumerable.Range(0, grid.RowCount).First(Function(i)
                                                                     grid.Row = i
                                                                     Return grid.SelectedItems(0).GetRow.Cells("Group Name").Text = "Open house"
                                                                 End Function)
            run("Copy")
            Assert.Equal(0, DatabaseTests.AnsweringMessageBoxes(Sub() run("Paste")))
            Assert.Equal(2L, DorvaTor.Culture.GetRecordCount("EMAILTEMPLATE_TYPE", "TemplateType = ""Open house""", strConnection))

            grid.Row = Enumerable.Range(0, grid.RowCount).First(Function(i)
                                                                     grid.Row = i
                                                                     Return grid.SelectedItems(0).GetRow.Cells("ID").Text = "g1"
                                                                 End Function)
            DatabaseTests.AnsweringMessageBoxes(Sub() run("DeleteRecord"), "Yes")
        End Using
        Assert.Equal("", Text("EMAILTEMPLATE_TYPE", "ID", "ID = ""g1""", strConnection))
        Assert.Equal("", Text("EMAILTEMPLATES", "TemplateTypeID", "ID = ""t1""", strConnection))
    End Sub

    <Fact>
    Public Sub NewsletterPackImportAddsOnlyTheNewslettersNotYetThere()
        Dim strConnection As String = DatabaseTests.FreshDatabase()
        Dim data As New DorvaTor.DataAccess(strConnection)
        data.blnExecuteSQL("INSERT INTO NEWSLETTERS (ID, TemplateName, TemplateDescr, DocumentHTML, UseHTML, StyleID, Subject) VALUES (""n1"", ""Spring"", """", ""<p>Say """"hi""""</p>"", True, """", ""News"")")
        data.blnExecuteSQL("INSERT INTO NEWSLETTERS (ID, TemplateName, TemplateDescr, DocumentHTML, UseHTML, StyleID, Subject) VALUES (""n2"", ""Autumn"", """", ""Leaves"", False, """", ""Fall"")")
        Dim strFile As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".rat")
        Dim objExporter As New DorvaTor.ArtVandelayImporterExporter(strConnection, strFile)
        objExporter.Export("SELECT * FROM NEWSLETTERS;", "NEWSLETTERS")
        data.blnExecuteSQL("DELETE FROM NEWSLETTERS WHERE ID = ""n1""")
        data.blnExecuteSQL("UPDATE NEWSLETTERS SET Subject = ""Kept"" WHERE ID = ""n2""")

        Dim objImporter As New DorvaTor.ArtVandelayImporterExporter(strConnection, strFile)
        Assert.False(objImporter.DataExists("EMAILTEMPLATES"))
        Assert.True(objImporter.DataExists("NEWSLETTERS"))
        objImporter.Import()
        objImporter.UpdateNewslettersData()

        Assert.Equal("<p>Say ""hi""</p>", Text("NEWSLETTERS", "DocumentHTML", "ID = ""n1""", strConnection))
        Assert.Equal("Kept", Text("NEWSLETTERS", "Subject", "ID = ""n2""", strConnection))
        Assert.Equal(2L, DorvaTor.Culture.GetRecordCount("NEWSLETTERS", "1=1", strConnection))
    End Sub

End Class
