' Lets the user pick a PDF form template from a button bar, then a buyer and/or a seller from two
' customer grids, and produces a filled copy of that form that opens in the desktop's PDF viewer.
' The constructor clears the temporary PDF folder, loads both grids from the same customer query
' and builds one button per form found in the application's Pdf directory. Clicking a button
' creates a fresh document object in mobjSelectedPDF and enables only the controls that form uses.
' OK reads the hidden ID of the first selected row in each grid and calls PopulatePDF, which
' routes to the routine for the selected form type. That routine gathers the buyer, seller and
' brokerage data, fills and saves the PDF under AppData\DorvaTor\Pdf, and opens it.
Imports FormsContracts
Imports Syncfusion.Pdf
Imports System.IO
Imports Janus.Windows.GridEX

Public Class frmPDFViewer

#Region "Global Variables"

    Private mobjClientIDs As New ArrayList
    Private m_dataSet As DataSet
    Private m_dataAdapter As OleDb.OleDbDataAdapter
    ''' <summary>
    ''' Form name to document object, taken from Documents.Forms when the button list is built; the
    ''' click handler builds new document objects instead of reusing these entries.
    ''' </summary>
    Private mobjForms As Dictionary(Of String, IPDFDocument)
    Private mobjSellerBrokerage As Brokerage
    Private mobjBuyerBrokerage As Brokerage
    Private mobjSeller As Seller
    Private mobjBuyer As Buyer
    ''' <summary>
    ''' Form type taken from the key of the last clicked button; btnOK passes it to PopulatePDF to
    ''' pick the routine.
    ''' </summary>
    Private mSelectedPDFType As Enumerations.PDFFormTypes
    ''' <summary>
    ''' Document object that the Populate routines cast to their own concrete type, fill and save;
    ''' it stays Nothing until a button creates one, and each Populate routine returns at once while
    ''' it is Nothing.
    ''' </summary>
    Private mobjSelectedPDF As IPDFDocument
    ''' <summary>
    ''' Set to True as the last step of the constructor, after the grids and button list are loaded.
    ''' </summary>
    Private mblnDoneLoading As Boolean = False

#End Region

#Region "Initialization"

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Cursor.Current = Cursors.WaitCursor
        CleanUpTempFiles()
        ' Both grids are loaded with argResetColumns True because no columns exist yet, so there
        ' are no widths to read back; passing False here would look up columns that are not there.
        RefreshBuyersGrid(True)
        RefreshSellersGrid(True)
        RefreshDocumentList()
        SetInfoText()
        Cursor.Current = Cursors.Default

        mblnDoneLoading = True

    End Sub

#End Region

#Region "Clean Up"

    ''' <summary>
    ''' Deletes every file directly inside AppData\DorvaTor\Pdf, which holds the PDFs generated by
    ''' this form; runs when the form is built and again when it closes. Subfolders are left alone,
    ''' since GetFiles only lists the top level.
    ''' </summary>
    Private Sub CleanUpTempFiles()
        If IO.Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DorvaTor\Pdf") = False Then
            Return
        End If
        For Each strDocument As String In IO.Directory.GetFiles(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DorvaTor\Pdf")
            ' A file the viewer still has open cannot be deleted; the exception is swallowed so
            ' the loop carries on with the remaining files, and the locked file is tried again at
            ' the next cleanup.
            Try
                IO.File.Delete(strDocument)
            Catch ex As IO.IOException
                'no access
            Catch ex As Exception

            End Try
        Next
    End Sub

#End Region

#Region "Generate"

    ''' <summary>
    ''' Fills the first button bar group with one button per form that Documents finds in the
    ''' application's Pdf directory: the dictionary key becomes the caption and the form's Type
    ''' becomes the button Key, which is how the click handler later knows which kind of document to
    ''' build.
    ''' </summary>
    Private Sub RefreshDocumentList()
        Dim objDocuments As New Documents(frmMain.objCulture.ApplicationDirectory & "\Pdf")
        buttonbarMain.Groups(0).Text = objDocuments.CollectionName
        buttonbarMain.Groups(0).ToolTipText = objDocuments.CollectionDescription
        mobjForms = objDocuments.Forms
        For Each ndxDoc As KeyValuePair(Of String, IPDFDocument) In objDocuments.Forms
            Dim button As New Janus.Windows.ButtonBar.ButtonBarItem
            button.Text = ndxDoc.Key
            button.Key = ndxDoc.Value.Type
            button.Image = ImageList1.Images(0)
            buttonbarMain.Groups(0).Items.Add(button)
        Next
    End Sub

    ''' <summary>
    ''' Entry point from btnOK; an empty ID means nothing was selected in that grid. A Type matching
    ''' none of the three cases below produces no document.
    ''' </summary>
    Public Sub PopulatePDF(BuyerID As String, SellerID As String, Type As Enumerations.PDFFormTypes)
        Cursor.Current = Cursors.WaitCursor
        Select Case Type
            Case Enumerations.PDFFormTypes.ListingContract
                PopulateListingContract(SellerID)
            Case Enumerations.PDFFormTypes.PurchaseContract2006
                PopulatePurchaseContract2006(SellerID, BuyerID)
            Case Enumerations.PDFFormTypes.PurchaseContract2007
                PopulatePurchaseContract2007(SellerID, BuyerID)
        End Select
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Builds the brokerage block from the logged-in user's profile held by frmMain.objCulture.
    ''' Each call returns a new object, so when both sides are represented the seller and buyer
    ''' brokerages are separate objects with identical values.
    ''' </summary>
    Private Function GetBrokerage() As Brokerage

        Dim objReturnValue As New Brokerage
        With objReturnValue
            .Address = frmMain.objCulture.UserAddress
            .AgentName = "" 'you could choose assign the logged in user to the agent property but they might not be listing agents
            .BoardName = ""
            .BrokerageName = frmMain.objCulture.UserName
            .City = frmMain.objCulture.UserCity
            .ProvinceState = frmMain.objCulture.UserProvinceAsText
            .Country = frmMain.objCulture.UserCountryAsText
            .Email = frmMain.objCulture.UserEmail
            .Fax = frmMain.objCulture.UserFax
            .PostCode = frmMain.objCulture.UserPostCode
            .Telephone = frmMain.objCulture.UserTelephone
        End With
        Return objReturnValue

    End Function

    ''' <summary>
    ''' Reads one CUSTOMER record into a Seller; a record with Address1 "12 Main St" and Address2
    ''' "Unit 4" gives the Address "12 Main St Unit 4".
    ''' </summary>
    Private Function GetSeller(ClientID As String) As Seller
        Dim objCustomer As New BusinessObject(frmMain.objCulture, "CUSTOMER", frmMain.objCulture.DatabaseConnString)
        Dim objReader As OleDb.OleDbDataReader
        Dim objReturnValue As New Seller
        'assign default values just in case       
        objReturnValue.Address = ""
        objReturnValue.City = ""
        objReturnValue.Country = ""
        objReturnValue.ProvinceState = ""
        objReturnValue.Email = ""
        objReturnValue.Fax = ""
        objReturnValue.FirstName = ""
        objReturnValue.LastName = ""
        objReturnValue.PostCode = ""
        objReturnValue.Telephone = ""
        objReader = objCustomer.GetRecord(ClientID)
        Try
            ' Each row read overwrites all the fields, so if several rows came back the last one
            ' would win.
            While objReader.Read
                objReturnValue.Address = objReader.Item("Address1") & " " & objReader.Item("Address2")
                objReturnValue.City = objReader.Item("City")
                ' The stored IDs are turned into abbreviations through a lookup on the COUNTRY and
                ' PROVINCE tables, with the ID wrapped in double quotes (Chr(34)) inside the
                ' criteria string.
                objReturnValue.Country = Culture.GetTextField("COUNTRY", "Abbreviation", "ID = " & Chr(34) & objReader.Item("CountryID") & Chr(34), frmMain.objCulture.DatabaseConnString, "", "")
                objReturnValue.ProvinceState = Culture.GetTextField("PROVINCE", "Abbreviation", "ID = " & Chr(34) & objReader.Item("ProvStateID") & Chr(34), frmMain.objCulture.DatabaseConnString, "", "")
                objReturnValue.Email = objReader.Item("EmailAddress")
                objReturnValue.Fax = objReader.Item("FaxNumber")
                objReturnValue.FirstName = objReader.Item("FirstName")
                objReturnValue.LastName = objReader.Item("LastName")
                objReturnValue.PostCode = objReader.Item("PostCode")
                objReturnValue.Telephone = objReader.Item("Telephone")

            End While
        Finally
            ' Runs whether or not reading fails: the reader and the business object's data access
            ' object are closed and released before the Seller is returned.
            If objReader IsNot Nothing Then
                objReader.Close()
                objReader = Nothing
            End If
            If objCustomer.DataAccObject IsNot Nothing Then
                objCustomer.DataAccObject.Close()
                objCustomer.DataAccObject = Nothing
            End If
            objCustomer = Nothing
        End Try
        Return objReturnValue
    End Function

    ''' <summary>
    ''' Same steps as GetSeller, returning a Buyer: empty-string defaults, the fields of the last
    ''' row read, country and province turned into abbreviations, then the reader and data access
    ''' object closed.
    ''' </summary>
    Private Function GetBuyer(ClientID As String) As Buyer
        Dim objCustomer As New BusinessObject(frmMain.objCulture, "CUSTOMER", frmMain.objCulture.DatabaseConnString)
        Dim objReturnValue As New Buyer
        Dim objReader As OleDb.OleDbDataReader

        objReturnValue.Address = ""
        objReturnValue.City = ""
        objReturnValue.Country = ""
        objReturnValue.ProvinceState = ""
        objReturnValue.Email = ""
        objReturnValue.Fax = ""
        objReturnValue.FirstName = ""
        objReturnValue.LastName = ""
        objReturnValue.PostCode = ""
        objReturnValue.Telephone = ""
        objReader = objCustomer.GetRecord(ClientID)
        Try
            While objReader.Read
                objReturnValue.Address = objReader.Item("Address1") & " " & objReader.Item("Address2")
                objReturnValue.City = objReader.Item("City")
                objReturnValue.Country = Culture.GetTextField("COUNTRY", "Abbreviation", "ID = " & Chr(34) & objReader.Item("CountryID") & Chr(34), frmMain.objCulture.DatabaseConnString, "", "")
                objReturnValue.ProvinceState = Culture.GetTextField("PROVINCE", "Abbreviation", "ID = " & Chr(34) & objReader.Item("ProvStateID") & Chr(34), frmMain.objCulture.DatabaseConnString, "", "")
                objReturnValue.Email = objReader.Item("EmailAddress")
                objReturnValue.Fax = objReader.Item("FaxNumber")
                objReturnValue.FirstName = objReader.Item("FirstName")
                objReturnValue.LastName = objReader.Item("LastName")
                objReturnValue.PostCode = objReader.Item("PostCode")
                objReturnValue.Telephone = objReader.Item("Telephone")

            End While
        Finally
            If objReader IsNot Nothing Then
                objReader.Close()
                objReader = Nothing
            End If
            If objCustomer.DataAccObject IsNot Nothing Then
                objCustomer.DataAccObject.Close()
                objCustomer.DataAccObject = Nothing
            End If
            objCustomer = Nothing
        End Try
        Return objReturnValue
    End Function

    ''' <summary>
    ''' Builds a listing agreement for the seller chosen in gridSellers and opens it; any exception
    ''' along the way is shown in a message box instead of being thrown on.
    ''' </summary>
    Private Sub PopulateListingContract(SellerClientID As String)

        If mobjSelectedPDF Is Nothing Then
            Return
        End If
        Try

            Dim objForm As SellerBrokerageAgreement
            ' Implicit narrowing from IPDFDocument; if the selected object is not a
            ' SellerBrokerageAgreement this throws InvalidCastException, which the Catch below
            ' reports.
            objForm = mobjSelectedPDF

            If objForm.ShowBuyers Then
                mobjBuyer = GetBuyer(SellerClientID)
            End If

            If objForm.ShowSellers Then 'yes of course we show the seller on a listing agreement
                mobjSeller = GetSeller(SellerClientID)
            End If

            ' The brokerage is filled only when the form allows it and the user ticked the box;
            ' otherwise it is set to Nothing, so a brokerage from an earlier run is not carried
            ' over.
            If objForm.CanRepresentSellers And chkRepresentSeller.Checked = True Then
                objForm.SellerBrokerage = GetBrokerage()
            Else
                objForm.SellerBrokerage = Nothing
            End If

            ' The listing price goes into TextField1 of the form's Miscellaneous block. Any double
            ' quote in the ID is doubled so it stays inside the quoted criteria: the ID 12"3
            ' becomes "12""3".
            Dim m As New Other
            With m
                .TextField1 = Culture.GetNumericField("CUSTOMER_HOME", "ListingPrice", "CustomerID = " & Chr(34) & Replace(SellerClientID, Chr(34), Chr(34) & Chr(34)) & Chr(34), frmMain.objCulture.DatabaseConnString, "").ToString()
            End With
            objForm.Miscellaneous = m
            objForm.Seller = mobjSeller
            ' Seller, brokerage and Miscellaneous have to be assigned before PopulateForm, which
            ' writes the form from those properties.
            objForm.PopulateForm()

            ' A new GUID is appended to the source file name, e.g. the source name plus "3f2b…"
            ' plus ".pdf", so each generation writes a new file and a copy still open in the
            ' viewer is not overwritten.
            Dim newID = Guid.NewGuid()
            Dim strUUID As String = newID.ToString()
            ' Save needs the AppData\DorvaTor\Pdf folder to exist already.
            objForm.PDFDocument.Save(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DorvaTor\Pdf\" & objForm.PDFSourceFileName & strUUID & ".pdf")
            objForm.PDFDocument.ReleaseStream()

            ' Opens the saved file through the desktop; the same path string must be used as in
            ' Save, so a change to the naming has to be made in both places.
            FileIO.OpenWithDesktop(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DorvaTor\Pdf\" & objForm.PDFSourceFileName & strUUID & ".pdf")
            ' The document reference is dropped after opening; mobjSelectedPDF still points to the
            ' same object, so another OK click on this form fills it again.
            objForm.PDFDocument = Nothing
            objForm = Nothing
        Catch ex As Exception
            ' The stack trace is shown together with the message in the error box.
            MessageBox.Show(ex.Message & "  " & ex.StackTrace.ToString, "error")
        End Try

    End Sub

    ''' <summary>
    ''' Builds a 2007 purchase contract from the selected seller and buyer: fetches each party the
    ''' form shows, sets each brokerage only when the form allows it and its box is ticked, then
    ''' fills, saves under a GUID-suffixed name and opens the file.
    ''' </summary>
    Private Sub PopulatePurchaseContract2007(SellerClientID As String, BuyerClientID As String)

        If mobjSelectedPDF Is Nothing Then
            Return
        End If
        Try
            Dim objForm As PurchaseContract2007
            ' Implicit cast to PurchaseContract2007; a mismatched document type throws here and is
            ' reported by the Catch.
            objForm = mobjSelectedPDF
            If objForm.ShowBuyers Then 'yes of course we show the buyer on an offer to purchase
                mobjBuyer = GetBuyer(BuyerClientID)
            End If
            If objForm.ShowSellers Then
                mobjSeller = GetSeller(SellerClientID)
            End If

            If objForm.CanRepresentSellers And chkRepresentSeller.Checked = True Then
                objForm.SellerBrokerage = GetBrokerage()
            Else
                objForm.SellerBrokerage = Nothing
            End If

            ' Buyer and seller brokerage are decided independently, so both can hold the user's
            ' brokerage, one can, or neither.
            If objForm.CanRepresentBuyers And chkRepresentBuyer.Checked = True Then
                objForm.BuyerBrokerage = GetBrokerage()
            Else
                objForm.BuyerBrokerage = Nothing
            End If

            ' Buyer and Seller are taken from the fields, which keep their values between runs;
            ' they must be set before PopulateForm.
            objForm.Seller = mobjSeller
            objForm.Buyer = mobjBuyer
            objForm.PopulateForm()
            Dim newID = Guid.NewGuid()
            Dim strUUID As String = newID.ToString()
            objForm.PDFDocument.Save(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DorvaTor\Pdf\" & objForm.PDFSourceFileName & strUUID & ".pdf")
            objForm.PDFDocument.ReleaseStream()
            FileIO.OpenWithDesktop(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DorvaTor\Pdf\" & objForm.PDFSourceFileName & strUUID & ".pdf")
            objForm.PDFDocument = Nothing
            objForm = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message & "  " & ex.StackTrace.ToString, "error")
        End Try

    End Sub

    ''' <summary>
    ''' Same sequence as PopulatePurchaseContract2007, casting the selected document to
    ''' PurchaseContract2006.
    ''' </summary>
    Private Sub PopulatePurchaseContract2006(SellerClientID As String, BuyerClientID As String)

        If mobjSelectedPDF Is Nothing Then
            Return
        End If
        Try
            Dim objForm As PurchaseContract2006
            ' Implicit cast to PurchaseContract2006; a different document type throws here and the
            ' Catch reports it.
            objForm = mobjSelectedPDF
            If objForm.ShowBuyers Then 'yes of course we show the buyer on an offer to purchase
                mobjBuyer = GetBuyer(BuyerClientID)
            End If
            If objForm.ShowSellers Then
                mobjSeller = GetSeller(SellerClientID)
            End If

            If objForm.CanRepresentSellers And chkRepresentSeller.Checked = True Then
                objForm.SellerBrokerage = GetBrokerage()
            Else
                objForm.SellerBrokerage = Nothing
            End If

            If objForm.CanRepresentBuyers And chkRepresentBuyer.Checked = True Then
                objForm.BuyerBrokerage = GetBrokerage()
            Else
                objForm.BuyerBrokerage = Nothing
            End If

            ' Parties and brokerages have to be on the form before PopulateForm writes it.
            objForm.Seller = mobjSeller
            objForm.Buyer = mobjBuyer
            objForm.PopulateForm()
            Dim newID = Guid.NewGuid()
            Dim strUUID As String = newID.ToString()
            ' Each generated file gets a new GUID in its name; the folder is emptied by
            ' CleanUpTempFiles when the form opens and closes.
            objForm.PDFDocument.Save(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DorvaTor\Pdf\" & objForm.PDFSourceFileName & strUUID & ".pdf")
            objForm.PDFDocument.ReleaseStream()
            FileIO.OpenWithDesktop(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DorvaTor\Pdf\" & objForm.PDFSourceFileName & strUUID & ".pdf")
            objForm.PDFDocument = Nothing
            objForm = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message & "  " & ex.StackTrace.ToString, "error")
        End Try

    End Sub

#End Region

#Region "Buyers Grid"

    ''' <summary>
    ''' Reloads gridSellers from the database. With argResetColumns False the current column widths
    ''' and row are saved first and restored after the grid is rebuilt; that path needs the grid to
    ''' be bound already, since it looks columns up by name.
    ''' </summary>
    Public Sub RefreshSellersGrid(Optional ByVal argResetColumns As Boolean = False)
        Dim objOLEConn As OleDb.OleDbConnection

        'Suspend grid repaint until data refresh is complete.
        Me.SuspendLayout()
        'Reset the column widths to default values if requested.  Otherwise, save the widths.
        Dim intGroupWidth As Integer, intLastNameWidth As Integer, intFirstNameWidth As Integer, intAddress1Width As Integer, intAddress2Width As Integer
        Dim intCityWidth As Integer, intProvinceWidth As Integer, intCountryWidth As Integer, intPostalCodeWidth As Integer, intGroupRow As Integer

        ' ClearStructure and RetrieveStructure below recreate every column, so the user's widths
        ' and row have to be read before that happens or they are lost.
        If argResetColumns = False Then
            intGroupWidth = gridSellers.RootTable.Columns("Group").Width
            intLastNameWidth = gridSellers.RootTable.Columns("Last").Width
            intFirstNameWidth = gridSellers.RootTable.Columns("First").Width
            intAddress1Width = gridSellers.RootTable.Columns("Address 1").Width
            intAddress2Width = gridSellers.RootTable.Columns("Address 2").Width
            intCityWidth = gridSellers.RootTable.Columns("City").Width
            intProvinceWidth = gridSellers.RootTable.Columns("Prov/State").Width
            intCountryWidth = gridSellers.RootTable.Columns("Country").Width
            intPostalCodeWidth = gridSellers.RootTable.Columns("Postal Code").Width
            intGroupRow = gridSellers.Row
        End If

        'Tell the computer you are busy.
        Cursor = Cursors.WaitCursor

        'Instantiate objects.
        objOLEConn = New OleDb.OleDbConnection
        ' The adapter and dataset fields are shared with RefreshBuyersGrid and replaced on each
        ' call; each grid keeps its binding to the dataset it was given, and the fields end up
        ' pointing at whichever grid was refreshed last.
        m_dataAdapter = New OleDb.OleDbDataAdapter
        m_dataSet = New DataSet
        Dim strSQL As New Text.StringBuilder
        'Build SQL statement.
        strSQL.Append("SELECT CUSTOMER.ID, CLIENTGROUPS.GroupName AS [Group], CUSTOMER.LastName AS [Last], CUSTOMER.FirstName AS [First], CUSTOMER.Address1 AS [Address 1], CUSTOMER.Address2 AS [Address 2], ")
        ' The aliases are the column names that the width code, SetInfoText and btnOK rely on.
        ' CUSTOMER.ID must stay first because btnOK reads cell 0 as the ID.
        strSQL.Append("CUSTOMER.City, PROVINCE.Abbreviation AS [Prov/State], COUNTRY.Abbreviation AS Country, CUSTOMER.PostCode As [Postal Code] ")
        ' LEFT JOINs keep customers that have no province, country or group; those columns come
        ' back empty instead of the customer being dropped.
        strSQL.Append("FROM ((CUSTOMER LEFT JOIN PROVINCE ON CUSTOMER.ProvStateID = PROVINCE.ID) LEFT JOIN COUNTRY ON CUSTOMER.CountryID = COUNTRY.ID) LEFT JOIN CLIENTGROUPS ON CUSTOMER.ID = CLIENTGROUPS.ID ")
        strSQL.Append("ORDER BY CUSTOMER.LastName, CUSTOMER.FirstName;")
        'Set connection string.
        objOLEConn.ConnectionString = frmMain.objCulture.DatabaseConnString
        'Set data adapter select command.
        m_dataAdapter.SelectCommand = New OleDb.OleDbCommand(strSQL.ToString, objOLEConn)
        Try
            'Fill the dataset.
            m_dataAdapter.Fill(m_dataSet)
        Catch exDatabase As OleDb.OleDbException
            ' When the fill fails, layout and cursor are restored and the method returns, leaving
            ' the grid bound to its previous data.
            MessageBox.Show("A database error occurred during grid refresh: " & exDatabase.Message, "Database Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.ResumeLayout()
            Cursor = Cursors.Default
            Return
        End Try

        'Clear the old structure.
        gridSellers.ClearStructure()
        'Populate the grid.
        gridSellers.SetDataBinding(m_dataSet, m_dataSet.Tables(0).TableName)
        'Build the new structure.
        gridSellers.RetrieveStructure()

        If argResetColumns = True Then
            ' The ID column is hidden in both branches but stays in the row, where btnOK reads it.
            gridSellers.RootTable.Columns("ID").Visible = False
            gridSellers.RootTable.Columns("Group").Width = 100
            gridSellers.RootTable.Columns("Last").Width = 100
            gridSellers.RootTable.Columns("First").Width = 100
            gridSellers.RootTable.Columns("Address 1").Width = 100
            gridSellers.RootTable.Columns("Address 2").Width = 100
            gridSellers.RootTable.Columns("City").Width = 100
            gridSellers.RootTable.Columns("Prov/State").Width = 100
            gridSellers.RootTable.Columns("Country").Width = 100
            gridSellers.RootTable.Columns("Postal Code").Width = 100
        Else
            gridSellers.RootTable.Columns("ID").Visible = False
            gridSellers.RootTable.Columns("Group").Width = intGroupWidth
            gridSellers.RootTable.Columns("Last").Width = intLastNameWidth
            gridSellers.RootTable.Columns("First").Width = intFirstNameWidth
            gridSellers.RootTable.Columns("Address 1").Width = intAddress1Width
            gridSellers.RootTable.Columns("Address 2").Width = intAddress2Width
            gridSellers.RootTable.Columns("City").Width = intCityWidth
            gridSellers.RootTable.Columns("Prov/State").Width = intProvinceWidth
            gridSellers.RootTable.Columns("Country").Width = intCountryWidth
            gridSellers.RootTable.Columns("Postal Code").Width = intPostalCodeWidth
            ' The old row is restored only if it still exists: with 5 rows the highest index is 4,
            ' so a saved row of 7 is skipped and the grid's own current row is kept.
            If intGroupRow <= gridSellers.RowCount - 1 Then gridSellers.Row = intGroupRow
        End If

        Me.ResumeLayout()
        'Tell the computer you are no longer busy.
        Cursor = Cursors.Default

        'Close the connection.
        objOLEConn.Close()
        objOLEConn = Nothing

    End Sub

    ''' <summary>
    ''' Same reload as RefreshSellersGrid, applied to gridBuyers: the same customer query, so every
    ''' customer is listed in both grids.
    ''' </summary>
    Public Sub RefreshBuyersGrid(Optional ByVal argResetColumns As Boolean = False)
        Dim objOLEConn As OleDb.OleDbConnection

        'Suspend grid repaint until data refresh is complete.
        Me.SuspendLayout()
        'Reset the column widths to default values if requested.  Otherwise, save the widths.
        Dim intGroupWidth As Integer, intLastNameWidth As Integer, intFirstNameWidth As Integer, intAddress1Width As Integer, intAddress2Width As Integer
        Dim intCityWidth As Integer, intProvinceWidth As Integer, intCountryWidth As Integer, intPostalCodeWidth As Integer, intGroupRow As Integer

        ' Widths and row must be captured before the structure is cleared below, and this path
        ' needs the grid to be bound already.
        If argResetColumns = False Then
            intGroupWidth = gridBuyers.RootTable.Columns("Group").Width
            intLastNameWidth = gridBuyers.RootTable.Columns("Last").Width
            intFirstNameWidth = gridBuyers.RootTable.Columns("First").Width
            intAddress1Width = gridBuyers.RootTable.Columns("Address 1").Width
            intAddress2Width = gridBuyers.RootTable.Columns("Address 2").Width
            intCityWidth = gridBuyers.RootTable.Columns("City").Width
            intProvinceWidth = gridBuyers.RootTable.Columns("Prov/State").Width
            intCountryWidth = gridBuyers.RootTable.Columns("Country").Width
            intPostalCodeWidth = gridBuyers.RootTable.Columns("Postal Code").Width
            intGroupRow = gridBuyers.Row
        End If

        'Tell the computer you are busy.
        Cursor = Cursors.WaitCursor

        'Instantiate objects.
        objOLEConn = New OleDb.OleDbConnection
        ' These fields are shared with RefreshSellersGrid; gridBuyers stays bound to the dataset
        ' created in this call.
        m_dataAdapter = New OleDb.OleDbDataAdapter
        m_dataSet = New DataSet
        Dim strSQL As New Text.StringBuilder
        'Build SQL statement.
        strSQL.Append("SELECT CUSTOMER.ID, CLIENTGROUPS.GroupName AS [Group], CUSTOMER.LastName AS [Last], CUSTOMER.FirstName AS [First], CUSTOMER.Address1 AS [Address 1], CUSTOMER.Address2 AS [Address 2], ")
        strSQL.Append("CUSTOMER.City, PROVINCE.Abbreviation AS [Prov/State], COUNTRY.Abbreviation AS Country, CUSTOMER.PostCode As [Postal Code] ")
        ' The LEFT JOINs keep customers that have no province, country or group row.
        strSQL.Append("FROM ((CUSTOMER LEFT JOIN PROVINCE ON CUSTOMER.ProvStateID = PROVINCE.ID) LEFT JOIN COUNTRY ON CUSTOMER.CountryID = COUNTRY.ID) LEFT JOIN CLIENTGROUPS ON CUSTOMER.ID = CLIENTGROUPS.ID ")
        strSQL.Append("ORDER BY CUSTOMER.LastName, CUSTOMER.FirstName;")
        'Set connection string.
        objOLEConn.ConnectionString = frmMain.objCulture.DatabaseConnString
        'Set data adapter select command.
        m_dataAdapter.SelectCommand = New OleDb.OleDbCommand(strSQL.ToString, objOLEConn)
        Try
            'Fill the dataset.
            m_dataAdapter.Fill(m_dataSet)
        Catch exDatabase As OleDb.OleDbException
            ' On a database error the old binding is left in place and the method returns early.
            MessageBox.Show("A database error occurred during grid refresh: " & exDatabase.Message, "Database Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.ResumeLayout()
            Cursor = Cursors.Default
            Return
        End Try

        'Clear the old structure.
        gridBuyers.ClearStructure()
        'Populate the grid.
        gridBuyers.SetDataBinding(m_dataSet, m_dataSet.Tables(0).TableName)
        'Build the new structure.
        gridBuyers.RetrieveStructure()

        If argResetColumns = True Then
            ' ID is hidden but stays the first cell of each row, which btnOK reads as the buyer
            ' ID.
            gridBuyers.RootTable.Columns("ID").Visible = False
            gridBuyers.RootTable.Columns("Group").Width = 100
            gridBuyers.RootTable.Columns("Last").Width = 100
            gridBuyers.RootTable.Columns("First").Width = 100
            gridBuyers.RootTable.Columns("Address 1").Width = 100
            gridBuyers.RootTable.Columns("Address 2").Width = 100
            gridBuyers.RootTable.Columns("City").Width = 100
            gridBuyers.RootTable.Columns("Prov/State").Width = 100
            gridBuyers.RootTable.Columns("Country").Width = 100
            gridBuyers.RootTable.Columns("Postal Code").Width = 100
        Else
            gridBuyers.RootTable.Columns("ID").Visible = False
            gridBuyers.RootTable.Columns("Group").Width = intGroupWidth
            gridBuyers.RootTable.Columns("Last").Width = intLastNameWidth
            gridBuyers.RootTable.Columns("First").Width = intFirstNameWidth
            gridBuyers.RootTable.Columns("Address 1").Width = intAddress1Width
            gridBuyers.RootTable.Columns("Address 2").Width = intAddress2Width
            gridBuyers.RootTable.Columns("City").Width = intCityWidth
            gridBuyers.RootTable.Columns("Prov/State").Width = intProvinceWidth
            gridBuyers.RootTable.Columns("Country").Width = intCountryWidth
            gridBuyers.RootTable.Columns("Postal Code").Width = intPostalCodeWidth
            ' The previous row is only restored if it is still within the reloaded rows.
            If intGroupRow <= gridBuyers.RowCount - 1 Then gridBuyers.Row = intGroupRow
        End If

        Me.ResumeLayout()
        'Tell the computer you are no longer busy.
        Cursor = Cursors.Default

        'Close the connection.
        objOLEConn.Close()
        objOLEConn = Nothing

    End Sub

#End Region


#Region "Events"

    ''' <summary>
    ''' The button Key holds the form type set in RefreshDocumentList. A key that matches none of
    ''' the three cases leaves mobjSelectedPDF as it was, while mSelectedPDFType still takes the new
    ''' value.
    ''' </summary>
    Private Sub buttonbarMain_ItemClick(sender As Object, e As Janus.Windows.ButtonBar.ItemEventArgs) Handles buttonbarMain.ItemClick

        mSelectedPDFType = e.Item.Key
        Select Case mSelectedPDFType
            Case Enumerations.PDFFormTypes.PurchaseContract2007
                ' A new document object is built on every click, so nothing filled in during an
                ' earlier generation is carried into the next one.
                mobjSelectedPDF = New PurchaseContract2007(frmMain.objCulture.ApplicationDirectory & "\Pdf")
            Case Enumerations.PDFFormTypes.PurchaseContract2006
                mobjSelectedPDF = New PurchaseContract2006(frmMain.objCulture.ApplicationDirectory & "\Pdf")
            Case Enumerations.PDFFormTypes.ListingContract
                mobjSelectedPDF = New SellerBrokerageAgreement(frmMain.objCulture.ApplicationDirectory & "\Pdf")
        End Select

        ' The checkboxes and grids follow the form's capabilities; for example a form with
        ' ShowBuyers False disables gridBuyers and its label reads "not applicable".
        If mobjSelectedPDF IsNot Nothing Then
            chkRepresentBuyer.Enabled = mobjSelectedPDF.CanRepresentBuyers
            chkRepresentSeller.Enabled = mobjSelectedPDF.CanRepresentSellers
            gridBuyers.Enabled = mobjSelectedPDF.ShowBuyers
            gridSellers.Enabled = mobjSelectedPDF.ShowSellers
            If mobjSelectedPDF.ShowSellers Then
                lblSellers.Text = "Select a Seller (if applicable)"
            Else
                lblSellers.Text = "Select a Seller (not applicable for this form)"
            End If
            If mobjSelectedPDF.ShowBuyers Then
                lblBuyers.Text = "Select a Buyer (if applicable)"
            Else
                lblBuyers.Text = "Select a Buyer (not applicable for this form)"
            End If
            SetInfoText()
            ' OK is enabled only once a document object exists; the Populate routines also return
            ' at once when it is Nothing.
            btnOK.Enabled = True
        Else
            SetInfoText()
            btnOK.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Deletes the generated PDFs when the form closes; any file still open in a viewer is left for
    ''' the next cleanup.
    ''' </summary>
    Private Sub frmPDFViewer_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        CleanUpTempFiles()
    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Needs at least one selected row in either grid. The ID is read from cell 0, the hidden
    ''' CUSTOMER.ID column, of the first selected row; a grid with no selection passes an empty ID.
    ''' </summary>
    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click

        If gridBuyers.SelectedItems.Count < 1 And gridSellers.SelectedItems.Count < 1 Then Return
        Dim strBuyerID As String = ""
        Dim strSellerID As String = ""
        If gridBuyers.SelectedItems.Count > 0 Then strBuyerID = gridBuyers.SelectedItems(0).GetRow.Cells.Item(0).Text.ToString
        If gridSellers.SelectedItems.Count > 0 Then strSellerID = gridSellers.SelectedItems(0).GetRow.Cells.Item(0).Text
        Cursor.Current = Cursors.WaitCursor
        PopulatePDF(strBuyerID, strSellerID, mSelectedPDFType)
        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Both selection handlers only refresh the summary line; the IDs themselves are read again
    ''' when OK is clicked.
    ''' </summary>
    Private Sub gridSellers_SelectionChanged(sender As System.Object, e As System.EventArgs) Handles gridSellers.SelectionChanged
        SetInfoText()
    End Sub

    Private Sub gridBuyers_SelectionChanged(sender As System.Object, e As System.EventArgs) Handles gridBuyers.SelectionChanged
        SetInfoText()
    End Sub

    ''' <summary>
    ''' Builds the summary line from the selected form's Name and the First and Last cells. A name
    ''' is shown only when exactly one row is selected: with two buyers selected the line shows
    ''' "(none)", although OK would still use the first of them.
    ''' </summary>
    Private Sub SetInfoText()
        Dim strSeller As String
        Dim strBuyer As String
        Dim strForm As String

        If mobjSelectedPDF Is Nothing Then
            strForm = "(none)"
        Else
            strForm = mobjSelectedPDF.Name
        End If

        If gridBuyers.SelectedItems.Count = 1 Then
            strBuyer = gridBuyers.SelectedItems(0).GetRow.Cells.Item("First").Text & " " & gridBuyers.SelectedItems(0).GetRow.Cells.Item("Last").Text
        Else
            strBuyer = "(none)"
        End If
        If gridSellers.SelectedItems.Count = 1 Then
            strSeller = gridSellers.SelectedItems(0).GetRow.Cells.Item("First").Text & " " & gridSellers.SelectedItems(0).GetRow.Cells.Item("Last").Text
        Else
            strSeller = "(none)"
        End If
        ' Gives, for example, "Selected Form: (none)  | Buyer: Ann Lee  | Seller: (none)" when
        ' only a buyer is selected and no form has been chosen yet.
        lblInfo.Text = "Selected Form: " & strForm & "  | Buyer: " & strBuyer & "  | Seller: " & strSeller

    End Sub

#End Region

End Class
