Imports System.Linq
Imports Microsoft.VisualBasic
Imports System.Reflection
Imports System.Windows.Forms

''' <summary>The project's forms that are built from the tab, button bar, explorer bar, combo,
''' calendar, panel and wizard controls, driven as a user would.</summary>
Public Class JanusUIFormsTests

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

End Class
