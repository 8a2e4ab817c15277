Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' What the contact imports save: a client from a CSV file with its province and country, opened
''' afterwards in the client window, and an Outlook contact imported as an other contact.
''' </summary>
<Collection("User folder")>
Public Class ContactImportsTests

    <Fact>
    Public Sub CsvClientKeepsItsProvinceAndCountryAndOpensInTheClientWindow()
        Dim strConnection As String = BaseDialogTests.MainWindowDatabase()
        ImportExportJobsTests.ImportCsvClients({"First Name,Last Name,State,Country", "Ann,Lee,ON,Canada"}, {"First Name", "Last Name", "Prov/State", "Country"}, 2)
        Dim strID As String = DorvaTor.Culture.GetTextField("CUSTOMER", "ID", "LastName = ""Lee""", strConnection, "", "")

        Dim objForms As Object = GetType(DorvaTor.frmMain).Assembly.GetType("DorvaTor.My.MyProject").GetProperty("Forms", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Dim objMain As DorvaTor.frmMain = objForms.GetType().GetProperty("frmMain").GetValue(objForms)
        Using frm As New DorvaTor.frmClientsV2(Nothing, DorvaTor.Enumerations.DialogMode.EditRecord, objMain.tabBaseCollection, strID, False)
            frm.Show()
            Assert.Equal("ON - Ontario", frm.Controls.Find("cboProvState", True)(0).Text)
            Assert.Equal("Canada", frm.Controls.Find("cboCountry", True)(0).Text)
            ' No birthday was imported: the window shows today's, as for a new client.
            Assert.Equal(Today, CType(frm.Controls.Find("cboDateOfBirth", True)(0), Janus.Windows.CalendarCombo.CalendarCombo).Value)
        End Using
    End Sub

    <Fact>
    Public Sub OutlookContactImportedAsAnOtherContactGoesIntoContacts()
        Dim strConnection As String = BaseDialogTests.MainWindowDatabase()
        Dim strFolder As String = Path.Combine(Path.GetTempPath(), "contact-imports-" & Guid.NewGuid.ToString("N"))
        Dim strDir As String = Path.Combine(strFolder, "Outlook", "Personal Folders", "Contacts")
        Directory.CreateDirectory(strDir)
        File.WriteAllText(Path.Combine(strDir, "1.xml"), "<ContactItem><FileAs>Stone, Carl</FileAs><FullName>Carl Stone</FullName><CompanyName>Stone Inspections</CompanyName>" &
                          "<BusinessAddressCity>Ottawa</BusinessAddressCity><BusinessAddressState>ON</BusinessAddressState><BusinessAddressCountry>Canada</BusinessAddressCountry></ContactItem>")
        Environment.SetEnvironmentVariable("OFFICE_STANDIN_DIR", strFolder)
        Try
            Using frm As New DorvaTor.frmImportOutlookContacts
                frm.Show()
                CType(frm.Controls.Find("optOtherContacts", True)(0), RadioButton).Checked = True
                CType(frm.Controls.Find("btnOK", True)(0), Button).PerformClick()
            End Using
        Finally
            Environment.SetEnvironmentVariable("OFFICE_STANDIN_DIR", Nothing)
            Directory.Delete(strFolder, True)
        End Try

        Dim objData As New DorvaTor.DataAccess(strConnection)
        Dim objRows As DataTable = objData.GetDataSet("SELECT ContactName, BusinessName, City, ProvState, Country FROM CONTACTS", "CONTACTS").Tables(0)
        Assert.Equal({"Carl Stone Stone Inspections Ottawa ON Canada"}, From r In objRows.Rows.Cast(Of DataRow)() Select String.Join(" ", r.ItemArray))
        Assert.Empty(objData.GetDataSet("SELECT ID FROM CUSTOMER", "CUSTOMER").Tables(0).Rows)
    End Sub
End Class
