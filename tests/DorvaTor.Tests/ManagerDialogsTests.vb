Imports System.Windows.Forms
Imports Janus.Windows.GridEX

''' <summary>The list managers' add/edit dialogs (dlgBaseDialog), the accounting period dialog's Active
''' box and the sub-account manager's in-grid edits, driven the way the Manage menu's windows drive them.</summary>
<Collection("User folder")>
Public Class ManagerDialogsTests

    <Fact>
    Public Sub OkInTheCountryDialogSavesOneRowWithoutAskingAndTheManagerListsIt()
        Dim culture = AccountingDialogsTests.CultureOnFreshDatabase()
        Using frm As New DorvaTor.frmCountryMgr(culture)
            frm.Show()
            Application.DoEvents()
            Dim grid = CType(ListManagerGridTests.FriendMember(frm, "gridManage"), GridEX)
            Dim intRows As Integer = grid.RecordCount
            Dim intBoxes As Integer = -1
            EmailJobsTests.Answering(Of DorvaTor.frmCountry)(
                Sub(dlg)
                    dlg.Controls.Find("txtName", True)(0).Text = "Mexico"
                    dlg.Controls.Find("txtAbbrev", True)(0).Text = "MX"
                    CType(dlg.Controls.Find("OK_Button", True)(0), Button).PerformClick()
                End Sub,
                Sub() intBoxes = DatabaseTests.AnsweringMessageBoxes(Sub() ListManagerGridTests.CallFriend(frm, "NewRecord"), "Yes"))
            Assert.Equal(0, intBoxes)
            ' The dialog returned OK: the manager reloaded its list.
            Assert.Equal(intRows + 1, grid.RecordCount)
        End Using
        Assert.Equal(1L, DorvaTor.Culture.GetRecordCount("COUNTRY", "Name = ""Mexico""", culture.DatabaseConnString))
    End Sub

End Class
