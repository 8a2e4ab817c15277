Imports System.Reflection
Imports System.Windows.Forms

'The client window (frmClientsV2), opened as the documents window opens it, on the main window's
'database.
<Collection("User folder")>
Public Class ClientWindowTests

    Private Shared Function Find(Of T As Control)(ByVal frm As Form, ByVal strName As String) As T
        Return DirectCast(frm.Controls.Find(strName, True)(0), T)
    End Function

    Private Shared Function ClientWindow(ByVal argMode As DorvaTor.Enumerations.DialogMode, ByVal strClientID As String) As DorvaTor.frmClientsV2
        Dim objForms As Object = GetType(DorvaTor.frmMain).Assembly.GetType("DorvaTor.My.MyProject").GetProperty("Forms", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Dim objMain As DorvaTor.frmMain = objForms.GetType().GetProperty("frmMain").GetValue(objForms)
        Return New DorvaTor.frmClientsV2(Nothing, argMode, objMain.tabBaseCollection, strClientID, False)
    End Function

    'The value of one column in each row the grid shows, top down.
    Private Shared Function Column(ByVal frm As Form, ByVal strGrid As String, ByVal strColumn As String) As List(Of Object)
        Dim objGrid As Janus.Windows.GridEX.GridEX = Find(Of Janus.Windows.GridEX.GridEX)(frm, strGrid)
        Dim lstValues As New List(Of Object)
        For intRow As Integer = 0 To objGrid.RowCount - 1
            objGrid.Row = intRow
            lstValues.Add(objGrid.SelectedItems(0).GetRow().Cells(strColumn).Value)
        Next
        Return lstValues
    End Function

    'Saves a new client from the window, with a purchase at 100000 and its own rate of 5% on it, and
    'returns the client's ID.
    Private Shared Function SavedBuyer(ByVal strConn As String, Optional ByVal blnOverrideStandardFees As Boolean = False) As String
        Using frm As DorvaTor.frmClientsV2 = ClientWindow(DorvaTor.Enumerations.DialogMode.NewRecord, Nothing)
            frm.Show()
            Find(Of TextBox)(frm, "txtFirstName").Text = "Bea"
            Find(Of TextBox)(frm, "txtLastName").Text = "Buyer"
            Find(Of CheckBox)(frm, "chkIsPurchased").Checked = True
            Find(Of TextBox)(frm, "txtPurchasePrice").Text = "100000"
            Find(Of CheckBox)(frm, "chkOverridePurchase").Checked = True
            Find(Of RadioButton)(frm, "optFixedRate").Checked = True
            Find(Of TextBox)(frm, "txtFixedRate").Text = "5"
            Find(Of RadioButton)(frm, "optOverrideStdFees").Checked = blnOverrideStandardFees
            DatabaseTests.AnsweringMessageBoxes(Sub() Find(Of Button)(frm, "OK_Button").PerformClick())
        End Using
        Return DorvaTor.Culture.GetTextField("CUSTOMER", "ID", "LastName = ""Buyer""", strConn, "", "")
    End Function

    'Runs the job while a timer answers the first window of type T that it opens.
    Friend Shared Sub AnsweringWindow(Of T As Form)(ByVal answer As Action(Of T), ByVal job As Action)
        Using objTimer As New Timer() With {.Interval = 100}
            AddHandler objTimer.Tick, Sub()
                                          Dim frm As T = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                                          If frm Is Nothing Then Return
                                          objTimer.Stop()
                                          answer(frm)
                                      End Sub
            objTimer.Start()
            job()
        End Using
    End Sub

    <Fact>
    Public Sub NewClientFromTheDocumentWindowReachesCustomerAndTheDocumentLink()
        Dim strConn As String = BaseDialogTests.MainWindowDatabase()
        Dim strFile As String = System.IO.Path.GetTempFileName()
        Using frm As New DorvaTor.frmDocuments(Nothing, DorvaTor.Enumerations.DialogMode.NewRecord)
            frm.Show()
            AnsweringWindow(Of DorvaTor.frmClientsV2)(Sub(frmClient)
                                                          Find(Of TextBox)(frmClient, "txtFirstName").Text = "Ann"
                                                          Find(Of TextBox)(frmClient, "txtLastName").Text = "O""Hara"
                                                          Find(Of Button)(frmClient, "OK_Button").PerformClick()
                                                      End Sub,
                                                      Sub() Find(Of Button)(frm, "btnNewClient").PerformClick())
            Dim cboClient As ComboBox = Find(Of ComboBox)(frm, "cboClient")
            cboClient.SelectedIndex = cboClient.FindStringExact("O""Hara, Ann")
            Find(Of TextBox)(frm, "txtFileName").Text = strFile
            Find(Of Button)(frm, "OK_Button").PerformClick()
            Assert.Equal(DialogResult.OK, frm.DialogResult)
        End Using
        Dim strID As String = DorvaTor.Culture.GetTextField("CUSTOMER", "ID", "LastName = ""O""""Hara"" AND FirstName = ""Ann""", strConn, "", "")
        Assert.NotEqual("", strID)
        Assert.Equal(strID, DorvaTor.Culture.GetTextField("DOCLINK", "ClientID", "FilePath = """ & strFile & """", strConn, "", ""))
    End Sub

    <Fact>
    Public Sub ExistingClientsRemunerationIsLessTheStandardFees()
        Dim strConn As String = BaseDialogTests.MainWindowDatabase()
        Dim objData As New DorvaTor.DataAccess(strConn)
        objData.blnExecuteSQL("INSERT INTO STANDARDFEES (ID, FeeName, Amount, IsPercentage) VALUES (""f1"", ""Desk"", 200, False)")
        objData.blnExecuteSQL("INSERT INTO STANDARDFEES (ID, FeeName, Amount, IsPercentage) VALUES (""f2"", ""Franchise"", 10, True)")
        objData.Close()
        Dim strID As String = SavedBuyer(strConn)

        Using frm As DorvaTor.frmClientsV2 = ClientWindow(DorvaTor.Enumerations.DialogMode.EditRecord, strID)
            frm.Show()
            Assert.Equal("Edit Client - Bea Buyer", frm.Text)
            ' 5% of 100000 is 5000; the fees are 200 plus 10% of 5000.
            Dim lstRows As List(Of Object) = Column(frm, "gridCommissionPurchase", "Description")
            Dim lstAmounts As List(Of Object) = Column(frm, "gridCommissionPurchase", "Amount")
            Assert.Equal(5000.0, lstAmounts(lstRows.IndexOf("Gross Remuneration")))
            Assert.Equal(700.0, lstAmounts(lstRows.IndexOf("Less Fees")))
        End Using
    End Sub

    <Fact>
    Public Sub ExistingClientEditedInTheWindowIsSavedOverItsRow()
        Dim strConn As String = BaseDialogTests.MainWindowDatabase()
        Dim strID As String = SavedBuyer(strConn)
        Using frm As DorvaTor.frmClientsV2 = ClientWindow(DorvaTor.Enumerations.DialogMode.EditRecord, strID)
            frm.Show()
            Find(Of TextBox)(frm, "txtCity").Text = "Springfield"
            Assert.Equal(0, DatabaseTests.AnsweringMessageBoxes(Sub() Find(Of Button)(frm, "OK_Button").PerformClick()))
        End Using
        Assert.Equal("Springfield", DorvaTor.Culture.GetTextField("CUSTOMER", "City", "ID = """ & strID & """", strConn, "", ""))
        Assert.Equal(1.0, DorvaTor.Culture.GetNumericField("CUSTOMER", "COUNT(*) AS N", "LastName = ""Buyer""", strConn, "N"))
    End Sub

    <Fact>
    Public Sub TelephoneFormatChosenForTheClientIsSavedWithIt()
        Dim strConn As String = BaseDialogTests.MainWindowDatabase()
        Using frm As DorvaTor.frmClientsV2 = ClientWindow(DorvaTor.Enumerations.DialogMode.NewRecord, Nothing)
            frm.Show()
            Find(Of TextBox)(frm, "txtFirstName").Text = "Pia"
            Find(Of TextBox)(frm, "txtLastName").Text = "Phone"
            AnsweringWindow(Of DorvaTor.frmFormatPickerTelephone)(Sub(frmPicker)
                                                                      Find(Of RadioButton)(frmPicker, "optTelephoneStyleOther").Checked = True
                                                                      Find(Of MaskedTextBox)(frmPicker, "txtCustomTelMask").Text = "00 00 00 00"
                                                                      Find(Of Button)(frmPicker, "btnOK").PerformClick()
                                                                  End Sub, Sub() Find(Of Button)(frm, "btnChangeTelFormat").PerformClick())
            DatabaseTests.AnsweringMessageBoxes(Sub() Find(Of Button)(frm, "OK_Button").PerformClick())
        End Using
        Assert.Equal("00 00 00 00", DorvaTor.Culture.GetTextField("CUSTOMER", "TelephoneMask", "LastName = ""Phone""", strConn, "", ""))
    End Sub

    <Fact>
    Public Sub ClientOverridingTheStandardFeesHasItsOwnFeesDeducted()
        Dim strConn As String = BaseDialogTests.MainWindowDatabase()
        Dim objData As New DorvaTor.DataAccess(strConn)
        objData.blnExecuteSQL("INSERT INTO STANDARDFEES (ID, FeeName, Amount, IsPercentage) VALUES (""f1"", ""Desk"", 200, False)")
        Dim strID As String = SavedBuyer(strConn, True)
        objData.blnExecuteSQL("INSERT INTO PURCHASEFEES (ID, ClientID, FeeName, Amount, IsPercentage) VALUES (""p1"", """ & strID & """, ""Referral"", 50, False)")
        objData.Close()

        Using frm As DorvaTor.frmClientsV2 = ClientWindow(DorvaTor.Enumerations.DialogMode.EditRecord, strID)
            frm.Show()
            Assert.True(Find(Of RadioButton)(frm, "optOverrideStdFees").Checked)
            ' The client's own fees are listed, and the label tells that they replace the standard ones.
            Assert.Equal(New Object() {"Referral"}, Column(frm, "gridFees", "Fee"))
            Assert.Equal(Janus.Windows.GridEX.TriState.False, Find(Of Janus.Windows.GridEX.GridEX)(frm, "gridFees").RowFormatStyle.FontStrikeout)
            Assert.Contains("own fees", Find(Of LinkLabel)(frm, "lblFeesDisabled").Text)
            Dim lstRows As List(Of Object) = Column(frm, "gridCommissionPurchase", "Description")
            Assert.Equal(50.0, Column(frm, "gridCommissionPurchase", "Amount")(lstRows.IndexOf("Less Fees")))
        End Using
    End Sub

    <Fact>
    Public Sub NewListingOfANewClientSavesTheClientFirstAndItsOkListsTheListing()
        Dim strConn As String = BaseDialogTests.MainWindowDatabase()
        Using frm As DorvaTor.frmClientsV2 = ClientWindow(DorvaTor.Enumerations.DialogMode.NewRecord, Nothing)
            frm.Show()
            Find(Of TextBox)(frm, "txtFirstName").Text = "Sam"
            Find(Of TextBox)(frm, "txtLastName").Text = "Seller"
            Dim tabListings As TabPage = Find(Of TabPage)(frm, "tabListings")
            CType(tabListings.Parent, TabControl).SelectedTab = tabListings
            AnsweringWindow(Of DorvaTor.frmListing)(Sub(frmListing)
                                                        Find(Of TextBox)(frmListing, "txtMLSNumHome").Text = "MLS 77"
                                                        Find(Of Button)(frmListing, "btnOK").PerformClick()
                                                    End Sub,
                                                    Sub() DatabaseTests.AnsweringMessageBoxes(Sub() Find(Of Button)(frm, "btnNewListing").PerformClick(), "Yes"))
            Assert.Equal(New Object() {"MLS 77"}, Column(frm, "gridListings", "MLS #"))
        End Using
        Dim strID As String = DorvaTor.Culture.GetTextField("CUSTOMER", "ID", "LastName = ""Seller""", strConn, "", "")
        Assert.Equal(strID, DorvaTor.Culture.GetTextField("CUSTOMER_HOME", "CustomerID", "MLSNumbers = ""MLS 77""", strConn, "", ""))
    End Sub

    <Fact>
    Public Sub ContactHistoryNewOfANewClientSavesTheClientFirstAndListsTheRecord()
        Dim strConn As String = BaseDialogTests.MainWindowDatabase()
        Using frm As DorvaTor.frmClientsV2 = ClientWindow(DorvaTor.Enumerations.DialogMode.NewRecord, Nothing)
            frm.Show()
            Find(Of TextBox)(frm, "txtFirstName").Text = "Hal"
            Find(Of TextBox)(frm, "txtLastName").Text = "Caller"
            Dim tabHistory As TabPage = Find(Of TabPage)(frm, "tabHistory")
            CType(tabHistory.Parent, TabControl).SelectedTab = tabHistory
            AnsweringWindow(Of DorvaTor.frmClientHistoryItem)(Sub(frmHistory)
                                                                  Find(Of ComboBox)(frmHistory, "cboAction").SelectedItem = "Phone call to"
                                                                  Find(Of TextBox)(frmHistory, "txtDescription").Text = "Asked about the offer"
                                                                  Find(Of Button)(frmHistory, "OK_Button").PerformClick()
                                                              End Sub,
                                                              Sub() DatabaseTests.AnsweringMessageBoxes(Sub() Find(Of Button)(frm, "btnNewContactHist").PerformClick(), "Yes"))
            Assert.Equal(New Object() {"Asked about the offer"}, Column(frm, "gridMain", "Description"))
            Assert.Equal(New Object() {"Phone call to"}, Column(frm, "gridMain", "Action"))
        End Using
        Dim strID As String = DorvaTor.Culture.GetTextField("CUSTOMER", "ID", "LastName = ""Caller""", strConn, "", "")
        Assert.Equal(strID, DorvaTor.Culture.GetTextField("CLIENTHISTORY", "ChildRecID", "Description = ""Asked about the offer""", strConn, "", ""))
    End Sub

    <Fact>
    Public Sub MoreTasksShowsTheClientsTaskTabInTheMainWindowAndClosesTheClientWindow()
        Dim objMain As DorvaTor.frmMain = MainWindowTests.MainWindow()
        Dim strID As String = SavedBuyer(BaseDialogTests.MainWindowDatabase())
        Dim tabs As Janus.Windows.UI.Tab.UITab = CType(objMain.Controls.Find("tabMain", True)(0), Janus.Windows.UI.Tab.UITab)
        Dim frm As DorvaTor.frmClientsV2 = ClientWindow(DorvaTor.Enumerations.DialogMode.EditRecord, strID)
        frm.Show()
        Dim objMore As ToolStripMenuItem = CType(Find(Of MenuStrip)(frm, "MenuStrip1").Items("ViewToolStripMenuItem"), ToolStripMenuItem)
        DatabaseTests.AnsweringMessageBoxes(Sub() objMore.DropDownItems("TasksForThisClientsToolStripMenuItem").PerformClick(), "No")
        Assert.True(frm.IsDisposed)
        Dim objPage As Janus.Windows.UI.Tab.UITabPage = tabs.SelectedTab
        Try
            Assert.StartsWith("Task List - ", objPage.Key)
            Assert.Contains("Buyer", objPage.Key)
        Finally
            GetType(DorvaTor.frmMain).GetMethod("RemoveTab", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(objMain, New Object() {CStr(objPage.Index), objPage.Key})
        End Try
    End Sub

End Class
