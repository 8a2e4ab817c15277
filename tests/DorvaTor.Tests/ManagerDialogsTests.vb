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

    <Fact>
    Public Sub AClosedDialogKeepsNoMessageBoxForTheFinalizer()
        ' Under Mono the save question of an open dialog is owned by the dialog, and the closed
        ' dialog stays reachable until the program ends (Mono's ErrorProvider keeps a window for
        ' it). There the finalizers dispose both, and the dialog is laid out again with fonts
        ' already finalized (GDI+ InvalidParameter ends the process), unless it has let its
        ' message boxes go.
        Dim objDialog As Form = Nothing
        Using frm As New DorvaTor.frmProvinceMgr(AccountingDialogsTests.CultureOnFreshDatabase())
            frm.Show()
            Application.DoEvents()
            EmailJobsTests.Answering(Of DorvaTor.frmProvince)(
                Sub(dlg)
                    objDialog = dlg
                    dlg.Controls.Find("txtName", True)(0).Text = "Yukon"
                    CType(dlg.Controls.Find("Cancel_Button", True)(0), Button).PerformClick()
                End Sub,
                Sub() Assert.Equal(1, DatabaseTests.AnsweringMessageBoxes(Sub() ListManagerGridTests.CallFriend(frm, "NewRecord"), "No")))
        End Using
        Assert.Empty(objDialog.OwnedForms)
    End Sub

End Class
