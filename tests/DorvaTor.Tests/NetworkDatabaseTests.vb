Imports System.IO
Imports System.Windows.Forms

'The Options window's "New Network Database File..." and the network database wizard it opens.
'Saving the Network tab writes the user's settings; each test puts them back to the local database.
Partial Public Class ListingAndSettingsTests

    'Chooses the network database, clicks "New Network Database File..." and walks the wizard that
    'opens to its end: a blank database or a copy of the data, at the path typed.
    Private Shared Sub NewNetworkDatabase(ByVal frm As Form, ByVal strFile As String, ByVal blnBlank As Boolean)
        Find(Of Janus.Windows.UI.Tab.UITab)(frm, "tabSettings").SelectedTab = Find(Of Janus.Windows.UI.Tab.UITabPage)(frm, "UiTabPage2")
        Find(Of RadioButton)(frm, "optUseNetworkDatabase").Checked = True
        Using objTimer As New Timer() With {.Interval = 100}
            AddHandler objTimer.Tick, Sub()
                                          Dim objWizard As Form = Application.OpenForms.OfType(Of DorvaTor.frmWizard)().FirstOrDefault(Function(f) f.Modal)
                                          If objWizard Is Nothing Then Return
                                          objTimer.Stop()
                                          Dim btnNext As Button = Find(Of Control)(objWizard, "wizStartup").Controls.OfType(Of Button)().First(Function(b) b.Text = "Next >")
                                          btnNext.PerformClick()
                                          Find(Of RadioButton)(objWizard, "radioCreateBlankNetworkedDB").Checked = blnBlank
                                          btnNext.PerformClick()
                                          Find(Of TextBox)(objWizard, "txtNetworkDatabaseFile").Text = strFile
                                          btnNext.PerformClick()
                                          Assert.Equal("Finish", btnNext.Text)
                                          btnNext.PerformClick()
                                      End Sub
            objTimer.Start()
            Find(Of Button)(frm, "btnNewNetworkDBFile").PerformClick()
        End Using
    End Sub

    Private Shared Sub UseLocalDatabaseAgain()
        Dim objSettings As Object = GetType(DorvaTor.frmMain).Assembly.GetType("DorvaTor.My.MySettings").GetProperty("Default").GetValue(Nothing)
        CallByName(objSettings, "UseNetworkDatabase", CallType.Let, False)
        CallByName(objSettings, "NetworkDBPath", CallType.Let, "")
        CallByName(objSettings, "Save", CallType.Method)
    End Sub

    'A country added to the user's own database before the wizard runs; True where the file holds it.
    Private Shared Function HoldsTheLocalRow(ByVal strFile As String, Optional ByVal blnAdd As Boolean = False) As Boolean
        Dim objData As New DorvaTor.DataAccess("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strFile & ";")
        If blnAdd Then objData.blnExecuteSQL("INSERT INTO COUNTRY (ID, Name, Abbreviation) VALUES (""c-local"", ""Localia"", ""LC"")")
        HoldsTheLocalRow = objData.RecordExists("COUNTRY", "ID", "WHERE ID = ""c-local""")
        objData.Close()
    End Function

    <Fact>
    Public Sub NetworkWizardCopiesTheDataToTheSharedFileThatTheNextStartOpens()
        Dim strShared As String = Path.Combine(Path.GetTempPath(), "dorvator-shared-" & Guid.NewGuid().ToString() & ".mdb")
        Dim objCulture As DorvaTor.Culture = Nothing
        Try
            Dim intBoxes As Integer = OptionsWindow(Sub(frm)
                                                         HoldsTheLocalRow(Path.Combine(Environment.GetEnvironmentVariable("XDG_CONFIG_HOME"), "DorvaTor", "database.mdb"), True)
                                                         Assert.False(Find(Of Button)(frm, "btnNewNetworkDBFile").Enabled)
                                                         NewNetworkDatabase(frm, strShared, False)
                                                         Assert.Equal(strShared, Find(Of Label)(frm, "lblNetworkDBPath").Text)
                                                     End Sub, objCulture)

            ' The notice that the change takes effect at the next start.
            Assert.Equal(1, intBoxes)
            Assert.True(HoldsTheLocalRow(strShared))
            ' The next start reads the settings and reaches the shared file through the user's UDL file.
            Dim objNext As New DorvaTor.Culture()
            Assert.True(objNext.UseNetworkDB)
            Assert.Equal(strShared, objNext.NetworkDBPath)
            Assert.Equal(strShared, New DorvaTor.DataAccess(objNext.DatabaseConnString).DatabasePath)
        Finally
            UseLocalDatabaseAgain()
        End Try
    End Sub

    <Fact>
    Public Sub NetworkWizardMakesABlankSharedFileFromTheShippedDatabase()
        Dim strShared As String = Path.Combine(Path.GetTempPath(), "dorvator-shared-" & Guid.NewGuid().ToString() & ".mdb")
        Dim objCulture As DorvaTor.Culture = Nothing
        Try
            OptionsWindow(Sub(frm)
                              HoldsTheLocalRow(Path.Combine(Environment.GetEnvironmentVariable("XDG_CONFIG_HOME"), "DorvaTor", "database.mdb"), True)
                              ' The program's folder, where the shipped blank database lies beside the program.
                              objCulture.ApplicationDirectory = AppDomain.CurrentDomain.BaseDirectory
                              NewNetworkDatabase(frm, strShared, True)
                          End Sub, objCulture)

            Assert.False(HoldsTheLocalRow(strShared))
            Assert.Equal(File.ReadAllBytes(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "database.mdb")), File.ReadAllBytes(strShared))
            Assert.Equal(strShared, New DorvaTor.Culture().NetworkDBPath)
        Finally
            UseLocalDatabaseAgain()
        End Try
    End Sub

End Class
