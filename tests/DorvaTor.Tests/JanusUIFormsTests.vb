Imports System.Linq
Imports Microsoft.VisualBasic
Imports System.Reflection
Imports System.Windows.Forms

''' <summary>The project's forms that are built from the tab, button bar, explorer bar, combo,
''' calendar, panel and wizard controls, driven as a user would.</summary>
<Collection("User folder")>
Public Class JanusUIFormsTests

    ' The main window's settings (My.Forms.frmMain.objCulture) come from the shared fresh copy of
    ' the shipped database in the user's folder.
    Shared Sub New()
        TestUserFolder.UseFreshCopy()
    End Sub

    Friend Shared Function MainCulture() As DorvaTor.Culture
        Dim flags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Static Or BindingFlags.Instance
        Dim forms = GetType(DorvaTor.frmMain).Assembly.GetType("DorvaTor.My.MyProject").GetProperty("Forms", flags).GetValue(Nothing)
        Dim main = forms.GetType().GetProperty("frmMain", flags).GetValue(forms)
        Return DirectCast(main.GetType().GetField("objCulture", flags).GetValue(main), DorvaTor.Culture)
    End Function

    ' A left click where the explorer bar shows the item with this key.
    Private Shared Sub ClickTask(bar As Control, key As String)
        Dim flags = BindingFlags.NonPublic Or BindingFlags.Instance
        For y As Integer = 0 To bar.Height Step 3
            Dim item = bar.GetType().GetMethod("LinkAt", flags).Invoke(bar, {New Point(bar.Width \ 2, y)})
            If item IsNot Nothing AndAlso CStr(CallByName(item, "Key", CallType.Get)) = key Then
                bar.GetType().GetMethod("OnMouseClick", flags).Invoke(bar, {New MouseEventArgs(MouseButtons.Left, 1, bar.Width \ 2, y, 0)})
                Exit Sub
            End If
        Next
        Throw New InvalidOperationException("No task " & key)
    End Sub

    ' Runs a job that opens modal windows, handing each one, once, to the given answer.
    Private Shared Sub Answering(answer As Action(Of Form), job As Action)
        Dim seen As New List(Of Form)
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       For Each f In Application.OpenForms.Cast(Of Form)().ToList()
                                           If f.Modal AndAlso Not seen.Contains(f) Then
                                               seen.Add(f)
                                               ' Answered after this tick, so that a window the answer opens gets its turn.
                                               Dim target As Form = f
                                               f.BeginInvoke(Sub() answer(target))
                                           End If
                                       Next
                                   End Sub
            timer.Start()
            job()
        End Using
    End Sub

    Private Shared Sub Press(form As Form, text As String)
        For Each b In AllControls(form).OfType(Of Button)()
            If b.Text.Replace("&", "") = text Then
                b.PerformClick()
                Exit Sub
            End If
        Next
    End Sub

    Private Shared Iterator Function AllControls(parent As Control) As IEnumerable(Of Control)
        For Each c As Control In parent.Controls
            Yield c
            For Each child In AllControls(c)
                Yield child
            Next
        Next
    End Function

    Private Shared Function FriendMember(target As Object, name As String) As Object
        Dim flags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
        Dim p = target.GetType().GetProperty(name, flags)
        If p IsNot Nothing Then Return p.GetValue(target)
        Return target.GetType().GetField(name, flags).GetValue(target)
    End Function

    Private Shared Function Find(Of T As Control)(parent As Control, name As String) As T
        Return DirectCast(parent.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Function WizardButton(wizard As Control, text As String) As Button
        Return wizard.Controls.OfType(Of Button)().First(Function(b) b.Text = text)
    End Function

    <Fact>
    Public Sub NetworkWizardWalksToTheSummaryAndHandsThePathToTheManager()
        Dim manager As New DorvaTor.NetworkDatabase(Nothing)
        Using form As New DorvaTor.frmWizard(Nothing, manager)
            form.Show()
            Application.DoEvents()
            Dim wizard = Find(Of Control)(form, "wizStartup")
            Dim path = Find(Of TextBox)(form, "txtNetworkDatabaseFile")

            WizardButton(wizard, "Next >").PerformClick()
            Assert.True(Find(Of Control)(form, "wizpagCopyOrCreate").Visible)
            Find(Of RadioButton)(form, "radioCreateBlankNetworkedDB").Checked = True
            WizardButton(wizard, "Next >").PerformClick()

            ' The file page holds Next back until a path is typed.
            Assert.True(Find(Of Control)(form, "wizpagSelectFile").Visible)
            Assert.False(WizardButton(wizard, "Next >").Enabled)
            path.Text = "/tmp/shared.mdb"
            Assert.True(WizardButton(wizard, "Next >").Enabled)
            WizardButton(wizard, "Next >").PerformClick()

            ' The summary: the form's handler filled in the texts and gave the manager the path.
            Assert.Equal("/tmp/shared.mdb", FriendMember(manager, "NetworkDatabaseFile"))
            Assert.Equal(2, CInt(FriendMember(manager, "NetworkDBCopyType")))
            Assert.Contains("blank", CStr(CallByName(wizard, "FinishSuccessText", CallType.Get)))
            Assert.True(WizardButton(wizard, "Finish").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ListComboIsFilledFromTheDatabaseWithItsIdsInStep()
        Dim strConnection As String = DatabaseTests.FreshDatabase()
        Dim objData As New DorvaTor.DataAccess(strConnection)
        objData.blnExecuteSQL("INSERT INTO COUNTRY (ID, Name, Abbreviation) VALUES (""c-mx"", ""Mexico"", ""MX"")")
        objData.Close()
        Dim objBO As New DorvaTor.BusinessObject(Nothing, "COUNTRY", strConnection)
        Dim cboCountry As New Janus.Windows.EditControls.UIComboBox()
        Dim objIDs As New ArrayList()

        ' A second fill replaces the first, as when a form reloads its lists.
        objBO.InitListUI("SELECT ID, Name FROM COUNTRY ORDER BY COUNTRY.Name;", "Name", cboCountry, objIDs, strConnection, False)
        objBO.InitListUI("SELECT ID, Name FROM COUNTRY ORDER BY COUNTRY.Name;", "Name", cboCountry, objIDs, strConnection, True)

        Assert.Equal(objIDs.Count, cboCountry.Items.Count)
        Assert.Equal(0, cboCountry.SelectedIndex)
        Assert.Equal("", cboCountry.Items(0).Text)
        ' Forms select by the shown text and read the ID at the same index.
        cboCountry.SelectedValue = "Mexico"
        Assert.Equal("Mexico", cboCountry.Text)
        Assert.Equal("c-mx", objIDs(cboCountry.SelectedIndex))
    End Sub

    <Fact>
    Public Sub CountryManagersTasksAddEditAndDeleteARow()
        Dim objCulture = MainCulture()
        Dim objData As New DorvaTor.DataAccess(objCulture.DatabaseConnString)
        Using form As New DorvaTor.frmCountryMgr(objCulture)
            form.Show()
            Application.DoEvents()
            Dim bar = Find(Of Control)(form, "barTasks")
            Dim grid = Find(Of Janus.Windows.GridEX.GridEX)(form, "gridManage")
            Dim intRows As Integer = grid.RowCount

            ' Add: the country dialog opens empty; what is typed there becomes a row of the list.
            Answering(Sub(dlg)
                          Find(Of TextBox)(dlg, "txtName").Text = "Atlantis"
                          Find(Of TextBox)(dlg, "txtAbbrev").Text = "AT"
                          Press(dlg, "OK")
                      End Sub, Sub() ClickTask(bar, "Add"))
            Assert.True(objData.RecordExists("COUNTRY", "ID", "WHERE Name = ""Atlantis"""))
            Assert.Equal(intRows + 1, grid.RowCount)

            ' Edit: the dialog opens on the selected row (the list is sorted by name).
            grid.Row = 0
            Dim strEdited As String = Nothing
            Answering(Sub(dlg)
                          strEdited = Find(Of TextBox)(dlg, "txtName").Text
                          Press(dlg, "Cancel")
                      End Sub, Sub() ClickTask(bar, "Edit"))
            Assert.Equal("Atlantis", strEdited)

            ' Delete: confirmed, the selected row leaves the database and the list.
            grid.Row = 0
            Answering(Sub(box) Press(box, "Yes"), Sub() ClickTask(bar, "Delete"))
            Assert.False(objData.RecordExists("COUNTRY", "ID", "WHERE Name = ""Atlantis"""))
            Assert.Equal(intRows, grid.RowCount)
        End Using
        objData.Close()
    End Sub

    <Fact>
    Public Sub CloseAllOtherTabsLeavesOnlyThePageWhoseMenuWasUsed()
        Dim objCulture = MainCulture()
        Using host As New Form With {.Size = New Size(800, 600)}
            Dim tabs As New Janus.Windows.UI.Tab.UITab With {.Dock = DockStyle.Fill}
            host.Controls.Add(tabs)
            Dim notes As New DorvaTor.tabNotes(objCulture.DatabaseConnString)
            For Each tab As DorvaTor.tabTabBase In {New DorvaTor.tabStartPage(), notes, New DorvaTor.tabStartPage()}
                tabs.TabPages.Add(tab.TabPage)
            Next
            host.Show()
            Application.DoEvents()
            Assert.Equal(3, tabs.TabPages.Count)

            ' The menu the notes page's tab header opens.
            notes.TabPage.ContextMenuStrip.Items.Cast(Of ToolStripItem)().First(Function(i) i.Text = "Close All Other Tabs").PerformClick()

            Assert.Equal(1, tabs.TabPages.Count)
            Assert.Same(notes.TabPage, tabs.TabPages(0))
            Assert.Same(notes.TabPage, tabs.SelectedTab)
        End Using
    End Sub

End Class
