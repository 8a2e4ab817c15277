Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' Export List to Excel: DorvaTor's ExcelListExporter hands the list SQL to SQLToExcel's Rec2Excel,
''' which reads the rows through ADODB and writes them into Excel; the Excel stand-in writes the sheet
''' it is shown with to its folder (OFFICE_STANDIN_DIR), where the test reads it back.
''' </summary>
Public Class ExcelExportTests
    Implements IDisposable

    Private ReadOnly mstrFolder As String = Path.Combine(Path.GetTempPath(), "excel-tests-" & Guid.NewGuid.ToString("N"))
    Private ReadOnly mstrConnection As String = DatabaseTests.FreshDatabase()

    Public Sub New()
        Environment.SetEnvironmentVariable("OFFICE_STANDIN_DIR", mstrFolder)
        ' Excel is taken as installed where its class is registered, as an installed Excel does.
        Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Excel.Application").Close()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("OFFICE_STANDIN_DIR", Nothing)
        If Directory.Exists(mstrFolder) Then Directory.Delete(mstrFolder, True)
    End Sub

    Private Sub Seed(ByVal Sql As String, ByVal ParamArray Rows As Object()())
        Using objConnection As New JetSqlite.JetConnection(mstrConnection)
            objConnection.Open()
            For Each row As Object() In Rows
                objConnection.Execute(Sql, row)
            Next
        End Using
    End Sub

    Private Function Export(ByVal Sql As String, ByVal Title As String) As String()
        Dim objExporter As New DorvaTor.ExcelListExporter(Sql, mstrConnection)
        objExporter.ExportSQLToExcel("Tahoma", 10, objExporter.vbBlack, True, "Arial", 9, objExporter.vbBlue, "", Title, "DorvaTor")
        Return File.ReadAllLines(Path.Combine(mstrFolder, "Book1.txt"))
    End Function

    <Fact>
    Public Sub ExportToExcelOfTheCountriesListWritesItsRows()
        Seed("INSERT INTO COUNTRY (ID, Name, Abbreviation) VALUES (?, ?, ?)", {"c1", "  Atlantis  ", "AT"})
        ' The list managers export on the main window's database.
        Dim objForms As Object = GetType(DorvaTor.frmMain).Assembly.GetType("DorvaTor.My.MyProject").GetProperty("Forms", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Dim objMain As Object = BaseDialogTests.WithUserFolder(Function() objForms.GetType().GetProperty("frmMain").GetValue(objForms))
        Dim objCulture As DorvaTor.Culture = GetType(DorvaTor.frmMain).GetField("objCulture", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(objMain)
        objCulture.DatabaseConnString = mstrConnection

        Dim strTitle As String
        Using frm As New DorvaTor.frmCountryMgr(objCulture)
            frm.Show()
            strTitle = frm.Text
            CType(GetType(DorvaTor.frmListMgrBase).GetProperty("toolExportToExcel", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm), ToolStripButton).PerformClick()
        End Using

        Dim lines As String() = File.ReadAllLines(Path.Combine(mstrFolder, "Book1.txt"))
        Assert.Equal("Country Name	Abbreviation", lines.SkipWhile(Function(l) l <> "[Cells]").ElementAt(1))
        Assert.Contains("Atlantis	AT", lines)
        Assert.Contains("CenterHeader	&""Tahoma,Regular""&14" & strTitle, lines)
    End Sub

    <Fact>
    Public Sub ExportWritesTheHeaderAndTheRowsAsRec2ExcelShapesThem()
        Seed("INSERT INTO ACCOUNTINGPERIOD (ID, PeriodName, PeriodDescr, StartDate, EndDate, IsActive) VALUES (?, ?, ?, ?, ?, ?)",
             {"a1", "  Spring  ", DBNull.Value, #3/1/2026#, #5/31/2026#, True},
             {"a2", "Summer", "June to August", #6/1/2026#, #8/31/2026#, False})

        ' The list SQL of the Accounting Periods manager.
        Dim lines As String() = Export("SELECT ACCOUNTINGPERIOD.IsActive as [Active Flag], ACCOUNTINGPERIOD.PeriodName AS [Accounting Period], ACCOUNTINGPERIOD.PeriodDescr as [Description], ACCOUNTINGPERIOD.StartDate as [Start Date], ACCOUNTINGPERIOD.EndDate as [End Date] FROM ACCOUNTINGPERIOD ORDER BY EndDate, StartDate;", "Accounting Periods")

        Dim cells As String() = lines.SkipWhile(Function(l) l <> "[Cells]").Skip(1).TakeWhile(Function(l) l <> "[Formats]").ToArray
        Assert.Equal({"Active Flag	Accounting Period	Description	Start Date	End Date",
                      "Yes	Spring		" & CStr(#3/1/2026#) & "	" & CStr(#5/31/2026#),
                      "No	Summer	June to August	" & CStr(#6/1/2026#) & "	" & CStr(#8/31/2026#)}, cells)
        Assert.Contains("CenterHeader	&""Tahoma,Regular""&14Accounting Periods", lines)
        Assert.Contains("1:1 Font.Bold	True", lines)
        Assert.Contains("1:1 Font.Name	Tahoma", lines)
    End Sub

    <Fact>
    Public Sub ANullYesNoValueIsWrittenAsNo()
        Seed("INSERT INTO CUSTOMER (ID, LastName) VALUES (?, ?)", {"c1", "Lee"})

        ' A client with no listing: its Listed flag is Null.
        Dim lines As String() = Nothing
        Assert.Equal(0, DatabaseTests.AnsweringMessageBoxes(Sub() lines = Export("SELECT CUSTOMER.LastName AS [Last Name], CUSTOMER_HOME.CurrentlyListed AS [Listed] FROM CUSTOMER LEFT JOIN CUSTOMER_HOME ON CUSTOMER.ID = CUSTOMER_HOME.CustomerID;", "Clients")))
        Assert.Contains("Lee	No", lines)
    End Sub

    <Fact>
    Public Sub NumbersAreWrittenAsTheirText()
        Seed("INSERT INTO PRIORITY (ID, Priority, SortOrdinal) VALUES (?, ?, ?)", {"p1", "High", 12})

        ' The list SQL of the Priorities manager.
        Dim lines As String() = Export("SELECT Priority as [Priority Code], SortOrdinal as [Order] FROM PRIORITY ORDER BY PRIORITY.SortOrdinal;", "Priorities")

        Assert.Contains("High	12", lines)
    End Sub

End Class
