Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' The jobs of the File / Import and Export menus and the tabs' list menus, each as the main
''' window starts it.
''' </summary>
Public Class ImportExportJobsTests

    'Lets the window's background work and its follow-up dialogs run until the window closes.
    Private Shared Sub WaitUntilClosed(ByVal frm As Form)
        Dim dtmEnd As Date = Now.AddSeconds(30)
        While frm.Visible AndAlso Now < dtmEnd
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    'The main window's Culture (frmMain.objCulture of the default instance).
    Private Shared Function MainWindowCulture() As DorvaTor.Culture
        Dim objForms As Object = GetType(DorvaTor.frmMain).Assembly.GetType("DorvaTor.My.MyProject").GetProperty("Forms", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Return GetType(DorvaTor.frmMain).GetField("objCulture", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(objForms.GetType().GetProperty("frmMain").GetValue(objForms))
    End Function

    <Fact>
    Public Sub ActImportSavesTheCheckedRowsAsClientsUnderTheChosenFields()
        Dim strConnection As String = BaseDialogTests.MainWindowDatabase()
        Dim strFile As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".csv")
        File.WriteAllLines(strFile, {"First Name,Last Name,City,E-mail", "Ann,Lee,Leeds,ann@example.com", "Bob,Ray,York,bob@example.com"})

        Using frm As New DorvaTor.frmImportACTContacts(New DorvaTor.ActImporter(strFile).Import())
            frm.Show()
            Dim grid As DataGridView = CType(frm.Controls.Find("dataGrid", True)(0), DataGridView)
            grid.Rows(0).Cells(1).Value = "First Name"
            grid.Rows(0).Cells(2).Value = "Last Name"
            grid.Rows(0).Cells(4).Value = "Email"
            grid.Rows(3).Cells(0).Value = True
            DatabaseTests.AnsweringMessageBoxes(Sub()
                                                    CType(frm.Controls.Find("btnOK", True)(0), Button).PerformClick()
                                                    WaitUntilClosed(frm)
                                                End Sub, "Yes")
        End Using

        Dim objRows As DataTable = New DorvaTor.DataAccess(strConnection).GetDataSet("SELECT FirstName, LastName, City, EmailAddress FROM CUSTOMER", "CUSTOMER").Tables(0)
        Assert.Equal({"Bob Ray  bob@example.com"}, From r In objRows.Rows.Cast(Of DataRow)() Select String.Join(" ", r.ItemArray.Select(Function(v) DorvaTor.DataAccess.DBNz(v))))
    End Sub


    <Fact>
    Public Sub MailingListImportSavesTheTickedAddressesIntoTheChosenList()
        ' The import saves on a worker thread, whose own main window reads the database of the user's folder.
        Dim strConnection As String = BaseDialogTests.MainWindowDatabase()
        strConnection = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Path.Combine(Environment.GetEnvironmentVariable("XDG_CONFIG_HOME"), "DorvaTor", "database.mdb") & ";"
        MainWindowCulture().DatabaseConnString = strConnection
        Using objConnection As New JetSqlite.JetConnection(strConnection)
            objConnection.Open()
            objConnection.Execute("INSERT INTO MAILINGLIST (ID, Name) VALUES ('ml1', 'Buyers')")
        End Using
        Dim strFile As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".csv")
        File.WriteAllLines(strFile, {"E-mail", "ann@example.com", "bob@example.com"})

        Using frm As New DorvaTor.frmImportMailingList(New DorvaTor.ActImporter(strFile).Import())
            frm.Show()
            CType(frm.Controls.Find("cboMailingLists", True)(0), Janus.Windows.GridEX.EditControls.MultiColumnCombo).Value = "ml1"
            ' The file's first line ticks or unticks every address below it.
            CType(frm.Controls.Find("dataGrid", True)(0), DataGridView).Rows(0).Cells(0).Value = True
            DatabaseTests.AnsweringMessageBoxes(Sub()
                                                    CType(frm.Controls.Find("btnOK", True)(0), Button).PerformClick()
                                                    WaitUntilClosed(frm)
                                                End Sub, "Yes")
        End Using

        Dim objRows As DataTable = New DorvaTor.DataAccess(strConnection).GetDataSet("SELECT MailingListID, EmailAddress FROM MAILINGLISTITEM ORDER BY EmailAddress", "MAILINGLISTITEM").Tables(0)
        Assert.Equal({"ml1 ann@example.com", "ml1 bob@example.com"}, From r In objRows.Rows.Cast(Of DataRow)() Select String.Join(" ", r.ItemArray))
    End Sub

End Class