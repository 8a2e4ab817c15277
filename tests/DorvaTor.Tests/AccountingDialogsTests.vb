Imports System.Reflection
Imports System.Windows.Forms
Imports Janus.Windows.GridEX

''' <summary>The add dialogs of the accounting period, sub-account and mailing list managers,
''' opened and answered the way the managers open them.</summary>
<Collection("User folder")>
Public Class AccountingDialogsTests

    Private Shared Function CultureOnFreshDatabase() As DorvaTor.Culture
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

    Private Shared Function Text(ByVal table As String, ByVal column As String, ByVal where As String, ByVal connection As String) As String
        Return DorvaTor.Culture.GetTextField(table, column, where, connection, "", "")
    End Function

    <Fact>
    Public Sub PeriodManagerAddsAnInactivePeriodThroughItsDialogAndListsIt()
        Dim culture = CultureOnFreshDatabase()
        Using frm As New DorvaTor.frmAccountingPeriodMgr(culture)
            frm.Show()
            Application.DoEvents()
            AnswerDialog(Of DorvaTor.frmAcctPeriod)(New Dictionary(Of String, String) From {{"txtName", "FY 2025"}, {"txtDescr", "Fiscal year"}},
                                                    Sub() frm.GetType().GetMethod("NewRecord", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, Nothing))
            Dim grid = CType(frm.GetType().GetProperty("gridManage", BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(frm), GridEX)
            Assert.Equal(1, grid.RecordCount)
        End Using
        Assert.Equal("Fiscal year", Text("ACCOUNTINGPERIOD", "PeriodDescr", "PeriodName = ""FY 2025""", culture.DatabaseConnString))
        Assert.Equal("False", Text("ACCOUNTINGPERIOD", "IsActive", "PeriodName = ""FY 2025""", culture.DatabaseConnString))
    End Sub

End Class
