Imports System.Windows.Forms

'The client window's own fees and RealRemind on save, and the listing window's client picker, opened
'as the Clients and Listed tabs open them, on the main window's database.
<Collection("User folder")>
Public Class FeesTabAndClientPickerTests

    Private Shared Function Find(Of T As Control)(ByVal frm As Form, ByVal strName As String) As T
        Return DirectCast(frm.Controls.Find(strName, True)(0), T)
    End Function

    Private Shared Function MainWindow() As DorvaTor.frmMain
        Dim objForms As Object = GetType(DorvaTor.frmMain).Assembly.GetType("DorvaTor.My.MyProject").GetProperty("Forms", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing)
        Return objForms.GetType().GetProperty("frmMain").GetValue(objForms)
    End Function

    'The main window's database, made fresh; the user's folder (XDG_CONFIG_HOME) stays where the tests
    'beside these left it.
    Private Shared Function FreshDatabase() As String
        Dim strConfig As String = Environment.GetEnvironmentVariable("XDG_CONFIG_HOME")
        Dim strConn As String = BaseDialogTests.MainWindowDatabase()
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", strConfig)
        Return strConn
    End Function

    'The remuneration grid's amount on the row of that description.
    Private Shared Function Remuneration(ByVal frm As Form, ByVal strRow As String) As Double
        Dim objGrid As Janus.Windows.GridEX.GridEX = Find(Of Janus.Windows.GridEX.GridEX)(frm, "gridCommissionPurchase")
        For intRow As Integer = 0 To objGrid.RowCount - 1
            objGrid.Row = intRow
            If objGrid.SelectedItems(0).GetRow().Cells("Description").Text = strRow Then Return CDbl(objGrid.SelectedItems(0).GetRow().Cells("Amount").Value)
        Next
        Return Double.NaN
    End Function

    'Selects the fee of that name in the Fees tab's grid.
    Private Shared Sub SelectFee(ByVal frm As Form, ByVal strFee As String)
        Dim objGrid As Janus.Windows.GridEX.GridEX = Find(Of Janus.Windows.GridEX.GridEX)(frm, "gridFees")
        For intRow As Integer = 0 To objGrid.RowCount - 1
            objGrid.Row = intRow
            If objGrid.SelectedItems(0).GetRow().Cells("Fee").Text = strFee Then Return
        Next
    End Sub

    Private Shared Sub FillFee(ByVal strName As String, ByVal strAmount As String, ByVal job As Action)
        ClientWindowTests.AnsweringWindow(Of DorvaTor.frmStandardFee)(Sub(frmFee)
                                                                          Find(Of TextBox)(frmFee, "txtName").Text = strName
                                                                          Find(Of TextBox)(frmFee, "txtAmount").Text = strAmount
                                                                          Find(Of CheckBox)(frmFee, "chkIsPercentage").Checked = True
                                                                          Find(Of Button)(frmFee, "OK_Button").PerformClick()
                                                                      End Sub, job)
    End Sub

    <Fact>
    Public Sub NewClientsOwnFeesAreDeductedAsTheyChangeAndRealRemindMakesItsPurchaseTasksOnOk()
        Dim strConn As String = FreshDatabase()
        Dim objData As New DorvaTor.DataAccess(strConn)
        objData.blnExecuteSQL("INSERT INTO STANDARDFEES (ID, FeeName, Amount, IsPercentage) VALUES (""f1"", ""Desk"", 200, False)")
        objData.blnExecuteSQL("INSERT INTO MASTERCLIENTTASKS (ID, Name, RealRemindTypeID, TypeID, Description, PriorityID, SeverityID) " &
                              "VALUES (""m1"", ""Book the movers"", ""8c377b52-3e91-4ab8-a710-6987e2686e5d"", """", ""Purchase"", """", """")")
        objData.Close()

        Using frm As New DorvaTor.frmClientsV2(Nothing, DorvaTor.Enumerations.DialogMode.NewRecord, MainWindow().tabBaseCollection, Nothing, False)
            frm.Show()
            Find(Of TextBox)(frm, "txtFirstName").Text = "Bea"
            Find(Of TextBox)(frm, "txtLastName").Text = "Buyer"
            Find(Of CheckBox)(frm, "chkIsPurchased").Checked = True
            Find(Of TextBox)(frm, "txtPurchasePrice").Text = "100000"
            Dim tabRemuneration As TabPage = Find(Of TabPage)(frm, "tabCommissionPurchase")
            CType(tabRemuneration.Parent, TabControl).SelectedTab = tabRemuneration
            Find(Of CheckBox)(frm, "chkOverridePurchase").Checked = True
            Find(Of RadioButton)(frm, "optFixedRate").Checked = True
            Find(Of TextBox)(frm, "txtFixedRate").Text = "5"
            ' The rate typed is worked out at once: 5% of 100000 less the standard fee.
            Assert.Equal(5000.0, Remuneration(frm, "Gross Remuneration"))
            Assert.Equal(200.0, Remuneration(frm, "Less Fees"))

            Find(Of RadioButton)(frm, "optOverrideStdFees").Checked = True
            Assert.Equal(0.0, Remuneration(frm, "Less Fees"))
            Dim tabFees As TabPage = Find(Of TabPage)(frm, "tabFees")
            CType(tabFees.Parent, TabControl).SelectedTab = tabFees
            DatabaseTests.AnsweringMessageBoxes(Sub() Find(Of Button)(frm, "btnDuplicateStdFees").PerformClick(), "Yes")
            Assert.Equal(200.0, Remuneration(frm, "Less Fees"))
            FillFee("Referral", "10", Sub() Find(Of Button)(frm, "btnNewFee").PerformClick())
            Assert.Equal(700.0, Remuneration(frm, "Less Fees"))
            SelectFee(frm, "Referral")
            FillFee("Referral", "20", Sub() Find(Of Button)(frm, "btnEditFee").PerformClick())
            Assert.Equal(1200.0, Remuneration(frm, "Less Fees"))
            SelectFee(frm, "Desk")
            DatabaseTests.AnsweringMessageBoxes(Sub() Find(Of Button)(frm, "btnDeleteFee").PerformClick(), "Yes")
            Assert.Equal(1000.0, Remuneration(frm, "Less Fees"))

            Find(Of CheckBox)(frm, "chkRealRemindPurchaseDate").Checked = True
            DatabaseTests.AnsweringMessageBoxes(Sub() Find(Of Button)(frm, "OK_Button").PerformClick())
        End Using
        Dim strID As String = DorvaTor.Culture.GetTextField("CUSTOMER", "ID", "LastName = ""Buyer""", strConn, "", "")
        Assert.Equal("Referral", DorvaTor.Culture.GetTextField("PURCHASEFEES", "FeeName", "ClientID = """ & strID & """", strConn, "", ""))
        Assert.Equal(1, DorvaTor.Culture.GetRecordCount("PURCHASEFEES", "ClientID = """ & strID & """", strConn))
        Assert.Equal(1, DorvaTor.Culture.GetRecordCount("TASK", "ClientID = """ & strID & """ AND MasterTaskID = ""m1"" AND IsAutoCreated = True", strConn))
    End Sub

    <Fact>
    Public Sub ListingTakesTheClientNewFromItsButtonAndTheChosenClientsShowingIsTheirs()
        Dim strConn As String = FreshDatabase()
        Dim objData As New DorvaTor.DataAccess(strConn)
        objData.blnExecuteSQL("INSERT INTO CUSTOMER (ID, FirstName, LastName) VALUES (""c1"", ""Ann"", ""Lee"")")
        objData.Close()

        Using frm As New DorvaTor.frmListing(DorvaTor.Enumerations.DialogMode.NewRecord, "")
            frm.Show()
            Dim cboClient As ComboBox = Find(Of ComboBox)(frm, "cboClient")
            ClientWindowTests.AnsweringWindow(Of DorvaTor.frmClientsV2)(Sub(frmClient)
                                                                            Find(Of TextBox)(frmClient, "txtFirstName").Text = "Zoe"
                                                                            Find(Of TextBox)(frmClient, "txtLastName").Text = "Zed"
                                                                            DatabaseTests.AnsweringMessageBoxes(Sub() Find(Of Button)(frmClient, "OK_Button").PerformClick())
                                                                        End Sub, Sub() Find(Of Button)(frm, "btnNewClient").PerformClick())
            Assert.Equal("Zed, Zoe", cboClient.Text)

            cboClient.SelectedIndex = cboClient.FindStringExact("Lee, Ann")
            Find(Of TextBox)(frm, "txtAddress1").Text = "12 Elm St"
            ClientWindowTests.AnsweringWindow(Of DorvaTor.AppointmentForm)(Sub(frmAppointment)
                                                                               Dim objBar As ToolBar = Find(Of ToolBar)(frmAppointment, "toolBar1")
                                                                               Dim objSave As ToolBarButton = objBar.Buttons.Cast(Of ToolBarButton)().First(Function(b) b.Text = "Save and Close")
                                                                               GetType(ToolBar).GetMethod("OnButtonClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(objBar, {New ToolBarButtonClickEventArgs(objSave)})
                                                                           End Sub, Sub() Find(Of Button)(frm, "btnScheduleNextShowing").PerformClick())
        End Using
        Assert.Equal("c1", DorvaTor.Culture.GetTextField("TASK", "ClientID", "Name = ""Property Showing""", strConn, "", ""))
    End Sub

End Class
