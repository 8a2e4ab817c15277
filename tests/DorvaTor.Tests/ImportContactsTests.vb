Imports System.IO

''' <summary>
''' The Outlook contact import: the import window lists the contacts of the Outlook stand-in's
''' folder, and OK saves them through the importing dialog.
''' </summary>
Public Class ImportContactsTests
    Implements IDisposable

    Private ReadOnly mstrFolder As String = Path.Combine(Path.GetTempPath(), "import-contacts-tests-" & Guid.NewGuid.ToString("N"))

    Public Sub New()
        Environment.SetEnvironmentVariable("OFFICE_STANDIN_DIR", mstrFolder)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("OFFICE_STANDIN_DIR", Nothing)
        If Directory.Exists(mstrFolder) Then Directory.Delete(mstrFolder, True)
    End Sub

    <Fact>
    Public Sub OutlookImportSavesTheContactsAsClients()
        Dim strConnection As String = BaseDialogTests.MainWindowDatabase()
        Dim strDir As String = Path.Combine(mstrFolder, "Outlook", "Personal Folders", "Contacts")
        Directory.CreateDirectory(strDir)
        File.WriteAllText(Path.Combine(strDir, "1.xml"), "<ContactItem><FileAs>Lee, Ann</FileAs><FirstName>Ann</FirstName><LastName>Lee</LastName><MailingAddressCity>Leeds</MailingAddressCity><HomeTelephoneNumber>555-0101</HomeTelephoneNumber></ContactItem>")
        File.WriteAllText(Path.Combine(strDir, "2.xml"), "<ContactItem><FileAs>Ray, Bob</FileAs><FirstName>Bob</FirstName><LastName>Ray</LastName><Email1Address>bob@example.com</Email1Address></ContactItem>")

        Using frm As New DorvaTor.frmImportOutlookContacts
            frm.Show()
            CType(frm.Controls.Find("btnOK", True)(0), System.Windows.Forms.Button).PerformClick()
        End Using

        Dim objRows As DataTable = New DorvaTor.DataAccess(strConnection).GetDataSet("SELECT FirstName, LastName, City, Telephone, EmailAddress FROM CUSTOMER ORDER BY FirstName", "CUSTOMER").Tables(0)
        Assert.Equal({"Ann Lee Leeds 555-0101 ", "Bob Ray   bob@example.com"},
            From r In objRows.Rows.Cast(Of DataRow)() Select String.Join(" ", r.ItemArray.Select(Function(v) DorvaTor.DataAccess.DBNz(v))))
    End Sub

    <Fact>
    Public Sub OutlookImportOfAnEmptyContactsFolderTellsTheUserAndOpensEmpty()
        BaseDialogTests.MainWindowDatabase()
        Dim frm As DorvaTor.frmImportOutlookContacts = Nothing
        Assert.Equal(1, DatabaseTests.AnsweringMessageBoxes(Sub() frm = New DorvaTor.frmImportOutlookContacts))
        Using frm
            Assert.Equal(0, CType(frm.Controls.Find("lstSourceContacts", True)(0), System.Windows.Forms.ListView).Items.Count)
        End Using
    End Sub
End Class
