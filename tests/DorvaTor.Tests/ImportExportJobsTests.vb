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

    'Imports the lines of a CSV file as clients, the columns under the fields given, with one row
    'ticked (row 0 of the window holds the fields, row 1 the file's first line).
    Friend Shared Sub ImportCsvClients(ByVal strLines() As String, ByVal strFields() As String, ByVal intRow As Integer)
        Dim strFile As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".csv")
        File.WriteAllLines(strFile, strLines)
        Using frm As New DorvaTor.frmImportACTContacts(New DorvaTor.ActImporter(strFile).Import())
            frm.Show()
            Dim grid As DataGridView = CType(frm.Controls.Find("dataGrid", True)(0), DataGridView)
            For intColumn As Integer = 1 To strFields.Length
                grid.Rows(0).Cells(intColumn).Value = strFields(intColumn - 1)
            Next
            grid.Rows(intRow).Cells(0).Value = True
            DatabaseTests.AnsweringMessageBoxes(Sub()
                                                    CType(frm.Controls.Find("btnOK", True)(0), Button).PerformClick()
                                                    WaitUntilClosed(frm)
                                                End Sub, "Yes")
        End Using
    End Sub

    <Fact>
    Public Sub ActImportSavesTheCheckedRowsAsClientsUnderTheChosenFields()
        Dim strConnection As String = BaseDialogTests.MainWindowDatabase()
        ImportCsvClients({"First Name,Last Name,City,E-mail", "Ann,Lee,Leeds,ann@example.com", "Bob,Ray,York,bob@example.com"},
                         {"First Name", "Last Name", "(Not Imported)", "Email"}, 3)

        Dim objRows As DataTable = New DorvaTor.DataAccess(strConnection).GetDataSet("SELECT FirstName, LastName, City, EmailAddress FROM CUSTOMER", "CUSTOMER").Tables(0)
        Assert.Equal({"Bob Ray  bob@example.com"}, From r In objRows.Rows.Cast(Of DataRow)() Select String.Join(" ", r.ItemArray.Select(Function(v) DorvaTor.DataAccess.DBNz(v))))
    End Sub

    <Fact>
    Public Sub MailingListImportSavesTheTickedAddressesIntoTheChosenList()
        Dim strConnection As String = BaseDialogTests.MainWindowDatabase()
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


    <Fact>
    Public Sub ImportOutlookContactsOnTheToolbarOpensTheOutlookImport()
        Dim strFolder As String = Path.Combine(Path.GetTempPath(), "io-outlook-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Path.Combine(strFolder, "Outlook", "Personal Folders", "Contacts"))
        File.WriteAllText(Path.Combine(strFolder, "Outlook", "Personal Folders", "Contacts", "1.xml"), "<ContactItem><FileAs>Lee, Ann</FileAs><FirstName>Ann</FirstName><LastName>Lee</LastName></ContactItem>")
        Environment.SetEnvironmentVariable("OFFICE_STANDIN_DIR", strFolder)
        BaseDialogTests.MainWindowDatabase()
        Dim objForms As Object = GetType(DorvaTor.frmMain).Assembly.GetType("DorvaTor.My.MyProject").GetProperty("Forms", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Dim objMain As Object = objForms.GetType().GetProperty("frmMain").GetValue(objForms)

        Dim strOpened As String = ""
        Try
            Using objTimer As New Timer() With {.Interval = 100}
                AddHandler objTimer.Tick, Sub()
                                              For Each objForm As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
                                                  strOpened &= objForm.GetType().Name & " " & CType(objForm.Controls.Find("lstSourceContacts", True)(0), ListView).Items(0).Text
                                                  objForm.Close()
                                              Next
                                          End Sub
                objTimer.Start()
                CType(GetType(DorvaTor.frmMain).GetProperty("toolImportOutlookContacts", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(objMain), ToolStripButton).PerformClick()
            End Using
        Finally
            Environment.SetEnvironmentVariable("OFFICE_STANDIN_DIR", Nothing)
            Directory.Delete(strFolder, True)
        End Try
        Assert.Equal("frmImportOutlookContacts Lee, Ann", strOpened)
    End Sub

    <Fact>
    Public Sub ExportListToExcelOfATabWritesTheRowsItShows()
        Dim strFolder As String = Path.Combine(Path.GetTempPath(), "io-excel-" & Guid.NewGuid.ToString("N"))
        Environment.SetEnvironmentVariable("OFFICE_STANDIN_DIR", strFolder)
        Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Excel.Application").Close()
        Using objConnection As New JetSqlite.JetConnection(BaseDialogTests.MainWindowDatabase())
            objConnection.Open()
            objConnection.Execute("INSERT INTO REMINDER (ID, Title, Description) VALUES ('r1', 'Call the bank', 'Rates')")
        End Using

        Dim lines As String()
        Try
            Using frm As New Form, tab As New DorvaTor.tabReminders()
                frm.Controls.Add(tab)
                frm.Show()
                tab.RefreshGrid()
                CType(GetType(DorvaTor.tabTabBase).GetProperty("ExportListToExcelToolStripMenuItem", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(tab), ToolStripMenuItem).PerformClick()
            End Using
            lines = File.ReadAllLines(Path.Combine(strFolder, "Book1.txt"))
        Finally
            Environment.SetEnvironmentVariable("OFFICE_STANDIN_DIR", Nothing)
            If Directory.Exists(strFolder) Then Directory.Delete(strFolder, True)
        End Try
        Assert.Contains(lines, Function(l) l.StartsWith("r1" & vbTab) AndAlso l.Contains(vbTab & "Call the bank" & vbTab))
        Assert.Contains("LeftFooter	&""Tahoma,Regular""&9DorvaTor Accelerator", lines)
    End Sub


    <Fact>
    Public Sub ClosingAPriorityWithATypedCodeAsksToSaveItAndSavesOnYes()
        Dim strConnection As String = BaseDialogTests.MainWindowDatabase()
        Using frm As New DorvaTor.frmPriority(DorvaTor.Enumerations.DialogMode.NewRecord)
            frm.Show()
            frm.Controls.Find("txtCode", True)(0).Text = "Urgent"
            Assert.Equal(1, DatabaseTests.AnsweringMessageBoxes(Sub() frm.Close(), "Yes"))
        End Using
        Assert.Equal(1L, DorvaTor.Culture.GetRecordCount("PRIORITY", "Priority = ""Urgent""", strConnection))
    End Sub


    <Fact>
    Public Sub PrintListOfATabPreviewsItsGridWithNumberedPages()
        Using objConnection As New JetSqlite.JetConnection(BaseDialogTests.MainWindowDatabase())
            objConnection.Open()
            objConnection.Execute("INSERT INTO REMINDER (ID, Title) VALUES ('r1', 'Call the bank')")
        End Using
        Using frm As New Form, tab As New DorvaTor.tabReminders()
            frm.Controls.Add(tab)
            frm.Show()
            tab.RefreshGrid()
            Dim doc As Janus.Windows.GridEX.GridEXPrintDocument = GetType(DorvaTor.tabTabBase).GetProperty("GridEXPrintDocument1", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(tab)
            Dim pages As New List(Of String)
            AddHandler doc.PrintPage, Sub(sender, e) pages.Add(doc.PageFooterRight)
            Using objTimer As New Timer() With {.Interval = 200}
                AddHandler objTimer.Tick, Sub()
                                              For Each objPreview As PrintPreviewDialog In Application.OpenForms.OfType(Of PrintPreviewDialog)().Where(Function(f) pages.Count > 0).ToList()
                                                  objPreview.Close()
                                              Next
                                          End Sub
                objTimer.Start()
                CType(GetType(DorvaTor.tabTabBase).GetProperty("PrintListToolStripMenuItem", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(tab), ToolStripMenuItem).PerformClick()
            End Using
            Assert.Equal(1, doc.GridEX.RowCount)
            Assert.Equal("Page 1 of 1", pages(0))
        End Using
    End Sub

End Class