Imports System.Reflection
Imports System.Windows.Forms
Imports Janus.Windows.GridEX

''' <summary>The add dialogs of the accounting period, sub-account and mailing list managers,
''' opened and answered the way the managers open them.</summary>
<Collection("User folder")>
Public Class AccountingDialogsTests

    Friend Shared Function CultureOnFreshDatabase() As DorvaTor.Culture
        BaseDialogTests.MainWindowDatabase()
        Dim forms = GetType(DorvaTor.frmMain).Assembly.GetType("DorvaTor.My.MyProject").GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
        Dim main = forms.GetType().GetProperty("frmMain").GetValue(forms)
        Return CType(main.GetType().GetField("objCulture", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(main), DorvaTor.Culture)
    End Function

    ''' <summary>Runs the manager's job while a timer fills the dialog of type T it opens and presses OK.</summary>
    Private Shared Sub AnswerDialog(Of T As Form)(ByVal fields As Dictionary(Of String, String), ByVal job As Action)
        Using timer As New Timer() With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       For Each f In Application.OpenForms.OfType(Of T)().ToList()
                                           timer.Stop()
                                           For Each kv In fields
                                               f.Controls.Find(kv.Key, True)(0).Text = kv.Value
                                           Next
                                           CType(f.Controls.Find("OK_Button", True)(0), Button).PerformClick()
                                       Next
                                   End Sub
            timer.Start()
            job()
        End Using
    End Sub

    Private Shared Sub Run(ByVal target As Object, ByVal name As String)
        target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, Nothing)
    End Sub

    Private Shared Function Text(ByVal table As String, ByVal column As String, ByVal where As String, ByVal connection As String) As String
        Return DorvaTor.Culture.GetTextField(table, column, where, connection, "", "")
    End Function

    <Fact>
    Public Sub PeriodManagerAddsAnInactivePeriodThroughItsDialogAndListsIt()
        Dim culture = CultureOnFreshDatabase()
        Using frm As New DorvaTor.frmAccountingPeriodMgr(culture)
            frm.Show()
            Application.DoEvents()
            AnswerDialog(Of DorvaTor.frmAcctPeriod)(New Dictionary(Of String, String) From {{"txtName", "FY 2025"}, {"txtDescr", "Year"}},
                                                    Sub() Run(frm, "NewRecord"))
            Dim grid = CType(frm.GetType().GetProperty("gridManage", BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(frm), GridEX)
            Assert.Equal(1, grid.RecordCount)

            ' Edit loads the row the grid's hidden first cell names, dates included, and saves it back.
            grid.Row = 0
            AnswerDialog(Of DorvaTor.frmAcctPeriod)(New Dictionary(Of String, String) From {{"txtDescr", "Fiscal year"}}, Sub() Run(frm, "EditRecord"))
        End Using
        Assert.Equal(Date.Today, CDate(Text("ACCOUNTINGPERIOD", "StartDate", "PeriodName = ""FY 2025""", culture.DatabaseConnString)))
        Assert.Equal("Fiscal year", Text("ACCOUNTINGPERIOD", "PeriodDescr", "PeriodName = ""FY 2025""", culture.DatabaseConnString))
        Assert.Equal("False", Text("ACCOUNTINGPERIOD", "IsActive", "PeriodName = ""FY 2025""", culture.DatabaseConnString))
    End Sub

    <Fact>
    Public Sub SubAccountManagerAddsUnderItsParentAndEditsTheSelectedRow()
        Dim culture = CultureOnFreshDatabase()
        Using frm As New DorvaTor.frmSubAccountMgr(culture, "acct1", "Office")
            frm.Show()
            Application.DoEvents()
            AnswerDialog(Of DorvaTor.frmSubAccount)(New Dictionary(Of String, String) From {{"txtName", "Paper"}, {"txtGLCode", "5100"}}, Sub() Run(frm, "NewRecord"))
            Dim grid = CType(frm.GetType().GetProperty("gridManage", BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(frm), GridEX)
            Assert.Equal(1, grid.RecordCount)
            Assert.Equal("acct1", Text("ACCOUNTLEVEL2", "ParentAccountID", "AccountName = ""Paper""", culture.DatabaseConnString))

            ' Edit hands the dialog the parent and the row's ID from the grid's hidden cells.
            grid.Row = 0
            AnswerDialog(Of DorvaTor.frmSubAccount)(New Dictionary(Of String, String) From {{"txtName", "Stationery"}}, Sub() Run(frm, "EditRecord"))
        End Using
        Assert.Equal("5100", Text("ACCOUNTLEVEL2", "GLCode", "AccountName = ""Stationery""", culture.DatabaseConnString))
        Assert.Equal("acct1", Text("ACCOUNTLEVEL2", "ParentAccountID", "AccountName = ""Stationery""", culture.DatabaseConnString))
    End Sub

    <Fact>
    Public Sub MailingListImportAddsAListThroughItsDialog()
        Dim culture = CultureOnFreshDatabase()
        Using frm As New DorvaTor.frmImportMailingList(New ArrayList())
            frm.Show()
            Application.DoEvents()
            AnswerDialog(Of DorvaTor.frmMailingList)(New Dictionary(Of String, String) From {{"txtName", "Buyers"}, {"txtDescr", "Open house visitors"}},
                                                     Sub() CType(frm.Controls.Find("btnOpenMailingLists", True)(0), Button).PerformClick())
        End Using
        Assert.Equal("Open house visitors", Text("MAILINGLIST", "Description", "Name = ""Buyers""", culture.DatabaseConnString))
    End Sub

End Class
