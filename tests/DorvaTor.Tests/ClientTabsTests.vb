Imports System.Reflection
Imports System.Windows.Forms
Imports Janus.Windows.GridEX

''' <summary>The client and listing tabs of the main window: the rows each lists, delete, and the
''' user's grouping and filter kept over a refresh.</summary>
<Collection("User folder")>
Public Class ClientTabsTests

    Private Shared Function Run(ByVal connection As String, ByVal ParamArray sql() As String) As String
        Dim data As New DorvaTor.DataAccess(connection)
        For Each statement As String In sql
            data.blnExecuteSQL(statement)
        Next
        data.Close()
        Return connection
    End Function

    ''' <summary>A fresh database holding the clients Ann Lee (hot prospect, city Oslo) and Bob Kerr (city Bergen).</summary>
    Private Shared Function TwoClients() As String
        Return Run(BaseDialogTests.MainWindowDatabase(),
            "INSERT INTO CUSTOMER (ID, FirstName, LastName, City, HotProspect, ActiveFlag) VALUES (""c1"", ""Ann"", ""Lee"", ""Oslo"", True, True)",
            "INSERT INTO CUSTOMER (ID, FirstName, LastName, City, HotProspect, ActiveFlag) VALUES (""c2"", ""Bob"", ""Kerr"", ""Bergen"", False, True)")
    End Function

    ''' <summary>A control of the tab's designer (a WithEvents property).</summary>
    Private Shared Function Part(ByVal tab As DorvaTor.tabTabBase, ByVal name As String) As Object
        Return tab.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(tab)
    End Function

    Private Shared Function Grid(ByVal tab As DorvaTor.tabTabBase) As GridEX
        Return CType(Part(tab, "gridMain"), GridEX)
    End Function

    ''' <summary>The given column of every record the tab's grid shows, in order.</summary>
    Private Shared Function Shown(ByVal tab As DorvaTor.tabTabBase, ByVal column As String) As String()
        Dim grid As GridEX = ClientTabsTests.Grid(tab)
        Dim values As New List(Of String)
        For i As Integer = 0 To grid.RowCount - 1
            grid.Row = i
            If grid.SelectedItems(0).RowType = RowType.Record Then values.Add(grid.SelectedItems(0).GetRow.Cells(column).Text)
        Next
        Return values.ToArray()
    End Function

    ''' <summary>Shows the tab's page on a form, as the main window's tab control does.</summary>
    Private Shared Function Host(ByVal tab As DorvaTor.tabTabBase) As Form
        Dim form As New Form With {.Size = New Drawing.Size(900, 500)}
        Dim tabs As New Janus.Windows.UI.Tab.UITab With {.Dock = DockStyle.Fill}
        form.Controls.Add(tabs)
        tabs.TabPages.Add(tab.TabPage)
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    <Fact>
    Public Sub ClientsTabListsEveryClientAndHotProspectsOnlyTheFlaggedOnes()
        TwoClients()
        Using clients As New DorvaTor.tabClients(False), form As Form = Host(clients)
            Assert.Equal("Clients", clients.TabPage.Key)
            Assert.Equal(New String() {"Kerr", "Lee"}, Shown(clients, "Last Name"))
            Assert.StartsWith("2 Clients.", Grid(clients).BuiltInTexts(GridEXBuiltInText.Grouping))
        End Using
        Using hot As New DorvaTor.tabHotProspects(), form As Form = Host(hot)
            Assert.Equal("Hot Prospects List", hot.TabPage.Key)
            Assert.Equal(New String() {"Lee"}, Shown(hot, "Last Name"))
        End Using
    End Sub

    <Fact>
    Public Sub ListingTabsListTheListedTheExpiredTheSoldAndThePurchased()
        Dim connection = Run(TwoClients(),
            "INSERT INTO CUSTOMER_HOME (ID, CustomerID, Address, CurrentlyListed, ListingExpiryDate) VALUES (""h1"", ""c1"", ""1 Open Rd"", True, CDATE(""" & Today.AddDays(30).ToShortDateString & """))",
            "INSERT INTO CUSTOMER_HOME (ID, CustomerID, Address, CurrentlyListed, ListingExpiryDate) VALUES (""h2"", ""c2"", ""2 Old Rd"", True, CDATE(""" & Today.AddDays(-3).ToShortDateString & """))",
            "INSERT INTO CUSTOMER_HOME (ID, CustomerID, Address, CurrentlySold) VALUES (""h3"", ""c2"", ""3 Sold Rd"", True)",
            "INSERT INTO CUSTOMER_BUYER (ID, CustomerID, IsPurchased) VALUES (""b1"", ""c1"", True)",
            "INSERT INTO CUSTOMER_BUYER (ID, CustomerID, IsPurchased) VALUES (""b2"", ""c2"", False)")
        Using listed As New DorvaTor.tabListed(False, "", "", False), expired As New DorvaTor.tabListed(False, "", "Expired Listings", True), form As Form = Host(listed), form2 As Form = Host(expired)
            Assert.Equal("Listed", listed.TabPage.Key)
            Assert.Equal(New String() {"1 Open Rd", "2 Old Rd"}, Shown(listed, "Address").OrderBy(Function(s) s).ToArray())
            Assert.Equal(New String() {"2 Old Rd"}, Shown(expired, "Address"))
        End Using
        Using sold As New DorvaTor.tabSold(False), purchased As New DorvaTor.tabPurchased(False), form As Form = Host(sold), form2 As Form = Host(purchased)
            Assert.Equal(New String() {"3 Sold Rd"}, Shown(sold, "Address"))
            Assert.Equal(New String() {"Lee, Ann"}, Shown(purchased, "Client"))
        End Using
    End Sub

    <Fact>
    Public Sub EditOnTheClientsTabOpensTheClientWindowAndItsOkReloadsTheTab()
        ' The client window reads the dates and lists of a client it saved.
        Run(TwoClients(), "UPDATE CUSTOMER SET DateOfBirth = CDATE(""1970-01-01""), CreateDate = Now(), LastUpdatedDate = Now(), Salary = 0, " &
            "TypeID = (SELECT MIN(ID) FROM CUSTOMERTYPE), CountryID = (SELECT MIN(ID) FROM COUNTRY), PayFrequencyID = (SELECT MIN(ID) FROM PAYFREQ) WHERE ID = ""c2""",
            "INSERT INTO CUSTOMER_HOME (ID, CustomerID, Address, CurrentlySold) VALUES (""h3"", ""c2"", ""3 Sold Rd"", True)")
        Using sold As New DorvaTor.tabClients(False), form As Form = Host(sold)
            Grid(sold).Row = 0
            Dim shownName As String = Nothing
            Using timer As New Timer() With {.Interval = 200}
                AddHandler timer.Tick, Sub()
                                           For Each f In Application.OpenForms.OfType(Of DorvaTor.frmClientsV2)().ToList()
                                               Dim lastName = f.Controls.Find("txtLastName", True)(0)
                                               shownName = lastName.Text
                                               lastName.Text = "Kerr-Hall"
                                               CType(f.Controls.Find("OK_Button", True)(0), Button).PerformClick()
                                           Next
                                       End Sub
                timer.Start()
                DatabaseTests.AnsweringMessageBoxes(Sub() sold.EditTab(), "OK")
            End Using
            Assert.Equal("Kerr", shownName)
            Assert.Equal(New String() {"Kerr-Hall", "Lee"}, Shown(sold, "Last Name"))
        End Using
    End Sub

    <Fact>
    Public Sub NewOnTheClientsTabsToolbarOpensTheClientWindowAndItsOkListsTheNewClient()
        ' One client: the trial takes two.
        Run(BaseDialogTests.MainWindowDatabase(), "INSERT INTO CUSTOMER (ID, FirstName, LastName) VALUES (""c1"", ""Ann"", ""Lee"")")
        Using clients As New DorvaTor.tabClients(False), form As Form = Host(clients)
            ClientWindowTests.AnsweringWindow(Of DorvaTor.frmClientsV2)(Sub(f)
                                                                            f.Controls.Find("txtFirstName", True)(0).Text = "Cy"
                                                                            f.Controls.Find("txtLastName", True)(0).Text = "Moe"
                                                                            CType(f.Controls.Find("OK_Button", True)(0), Button).PerformClick()
                                                                        End Sub, Sub() CType(Part(clients, "toolNew"), ToolStripButton).PerformClick())
            Assert.Equal(New String() {"Lee", "Moe"}, Shown(clients, "Last Name"))
        End Using
    End Sub

    <Fact>
    Public Sub EditOnTheListedTabOpensTheListingWindowOnTheListingAndItsOkReloadsTheTab()
        ' The listing window saves the lookups of a listing it saved.
        Run(TwoClients(), "INSERT INTO CUSTOMER_HOME (ID, CustomerID, Address, MLSNumbers, CurrentlyListed, PropertyTypeID, HomeStyleID, HeatTypeID, ACTypeID, " &
            "BasementTypeID, ParkingTypeID, LegalRelationshipID) VALUES (""h1"", ""c1"", ""1 Open Rd"", ""MLS 1"", True, (SELECT MIN(ID) FROM PROPERTYTYPE), " &
            "(SELECT MIN(ID) FROM HOMESTYLE), (SELECT MIN(ID) FROM HEATTYPE), (SELECT MIN(ID) FROM AIRCONDTYPE), (SELECT MIN(ID) FROM BASEMENTTYPE), " &
            "(SELECT MIN(ID) FROM PARKINGTYPE), (SELECT MIN(ID) FROM LEGALRELATIONSHIP))")
        Using listed As New DorvaTor.tabListed(False, "", "", False), form As Form = Host(listed)
            Grid(listed).Row = 0
            Dim shownMLS As String = Nothing
            ClientWindowTests.AnsweringWindow(Of DorvaTor.frmListing)(Sub(f)
                                                                          shownMLS = f.Controls.Find("txtMLSNumHome", True)(0).Text
                                                                          f.Controls.Find("txtAddress1", True)(0).Text = "1 New Rd"
                                                                          CType(f.Controls.Find("btnOK", True)(0), Button).PerformClick()
                                                                      End Sub, Sub() listed.EditTab())
            Assert.Equal("MLS 1", shownMLS)
            Assert.Equal(New String() {"1 New Rd"}, Shown(listed, "Address"))
        End Using
    End Sub

    <Fact>
    Public Sub ContactHistoryTabListsTheHistoryTheClientRecorded()
        TwoClients()
        DorvaTor.Client.RecordHistoryItem("c2", "Called about the open house", DorvaTor.Enumerations.ClientHistoryActions.LeftVoiceMail)
        Using history As New DorvaTor.tabContactHistory(), form As Form = Host(history)
            Assert.Equal(New String() {"Kerr, Bob"}, Shown(history, "Client"))
            Assert.Equal(New String() {"Called about the open house"}, Shown(history, "Description"))
        End Using
    End Sub

    <Fact>
    Public Sub CustomTabEditsTheClientsCustomFieldsUnderTheCultureCaptions()
        TwoClients()
        JanusUIFormsTests.MainCulture().CustomFields.Text1 = "Door colour"
        Using custom As New DorvaTor.tabCustomFields(), form As Form = Host(custom)
            Dim grid = ClientTabsTests.Grid(custom)
            Assert.Equal("Door colour", grid.RootTable.Columns("Text1").Caption)
            Assert.Equal(New String() {"", ""}, Shown(custom, "Text1"))

            ' Lee has no custom fields yet: Edit opens the window for new ones, and OK saves them.
            grid.Row = 1
            Using timer As New Timer() With {.Interval = 200}
                AddHandler timer.Tick, Sub()
                                           For Each f In Application.OpenForms.OfType(Of DorvaTor.frmCustomFields)().ToList()
                                               f.Controls.Find("txtText1", True)(0).Text = "Blue door"
                                               CType(f.Controls.Find("OK_Button", True)(0), Button).PerformClick()
                                           Next
                                       End Sub
                timer.Start()
                custom.EditTab()
            End Using
            Assert.Equal(New String() {"", "Blue door"}, Shown(custom, "Text1"))
        End Using
    End Sub

    <Fact>
    Public Sub DeleteFromATabDeletesTheSelectedClientAndItsRow()
        Dim connection = TwoClients()
        Using clients As New DorvaTor.tabClients(False), form As Form = Host(clients)
            Grid(clients).Row = 0
            ' No keeps the client.
            Assert.Equal(1, DatabaseTests.AnsweringMessageBoxes(Sub() clients.DeleteTab(), "No"))
            Assert.Equal(2, Grid(clients).RecordCount)
            Grid(clients).Row = 0
            DatabaseTests.AnsweringMessageBoxes(Sub() clients.DeleteTab(), "Yes")
            Assert.Equal(New String() {"Lee"}, Shown(clients, "Last Name"))
            Assert.False(New DorvaTor.DataAccess(connection).RecordExists("CUSTOMER", "ID", "WHERE ID = ""c2"""))
        End Using
    End Sub

    <Fact>
    Public Sub RefreshShowsNewRowsAndKeepsTheUsersGroupingAndFilter()
        Dim connection = TwoClients()
        Using clients As New DorvaTor.tabClients(False), form As Form = Host(clients)
            Dim grid = ClientTabsTests.Grid(clients)
            grid.RootTable.Groups.Add(New GridEXGroup(grid.RootTable.Columns("City")))
            Dim filter As New GridEXFilterCondition()
            filter.AddCondition(New GridEXFilterCondition(grid.RootTable.Columns("Last Name"), ConditionOperator.BeginsWith, "L"))
            grid.RootTable.ApplyFilter(filter)

            Run(connection, "INSERT INTO CUSTOMER (ID, FirstName, LastName, City) VALUES (""c3"", ""Cy"", ""Lund"", ""Bergen"")")
            clients.RefreshMe()
            Assert.Equal("City", grid.RootTable.Groups(0).Column.Key)
            Assert.Equal(New String() {"Lund", "Lee"}, Shown(clients, "Last Name"))
            Assert.Contains("(Filtered)", grid.BuiltInTexts(GridEXBuiltInText.Grouping))
        End Using
    End Sub

    <Fact>
    Public Sub SplitModeShowsTheSelectedListingsNotes()
        Run(TwoClients(), "INSERT INTO CUSTOMER_HOME (ID, CustomerID, Address, CurrentlyListed, HomeSaleNotes, ListingExpiryDate) VALUES (""h1"", ""c1"", ""1 Open Rd"", True, ""Corner lot"", CDATE(""2030-05-01""))")
        Using listed As New DorvaTor.tabListed(True, "", "", False), form As Form = Host(listed)
            Grid(listed).Row = 0
            Application.DoEvents()
            Dim preview = CType(Part(listed, "txtPreview"), TextBox)
            Assert.StartsWith("Notes: Corner lot", preview.Text)
            Assert.Contains("Listing Expires: May-01-2030", preview.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SplitModeShowsTheNotesOfAListingWithNoExpiryDate()
        Run(TwoClients(), "INSERT INTO CUSTOMER_HOME (ID, CustomerID, Address, CurrentlyListed, HomeSaleNotes) VALUES (""h1"", ""c1"", ""1 Open Rd"", True, ""Corner lot"")")
        Using listed As New DorvaTor.tabListed(True, "", "", False), form As Form = Host(listed)
            Grid(listed).Row = 0
            Application.DoEvents()
            Assert.Equal("Notes: Corner lot", CType(Part(listed, "txtPreview"), TextBox).Text)
        End Using
    End Sub

End Class
