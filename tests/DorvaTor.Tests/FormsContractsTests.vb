Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms

'The forms jobs of the main window's "Forms" group: a contract in the form editor tab, the PDF forms
'window, and the feature sheet report, on the main window's database.
<Collection("User folder")>
Public Class FormsContractsTests

    Shared Sub New()
        'The main window's culture starts in the shared fresh user's folder, and makes its Pdf folder there.
        TestUserFolder.UseFreshCopy()
    End Sub

    'A client (with a province) and the home the client lists, under new IDs; returns the client's ID.
    Private Shared Function AddListedClient(ByVal strConnection As String, ByVal lastName As String) As String
        Dim strID As String = Guid.NewGuid().ToString()
        Dim objData As New DorvaTor.DataAccess(strConnection)
        objData.blnExecuteSQL("INSERT INTO PROVINCE (ID, Name, Abbreviation) VALUES (""" & strID & """, ""Saskatchewan"", ""SK"")")
        objData.blnExecuteSQL("INSERT INTO CUSTOMER (ID, FirstName, LastName, Address1, Address2, City, ProvStateID, PostCode, Telephone, EmailAddress, FaxNumber, ActiveFlag) VALUES (""" & strID & """, ""Ada"", """ & lastName & """, ""12 Main St"", """", ""Regina"", """ & strID & """, ""S4P 1A1"", ""306-555-0100"", ""ada@example.com"", """", True)")
        objData.blnExecuteSQL("INSERT INTO HOMESTYLE (ID, HomeStyle) VALUES (""" & strID & """, ""Bungalow"")")
        objData.blnExecuteSQL("INSERT INTO CUSTOMER_HOME (ID, CustomerID, Address, City, MLSNumbers, ListingPrice, NumBedrooms, HomeStyleID, CurrentlyListed, HomeListingDate) VALUES (""h" & strID & """, """ & strID & """, ""12 Main St"", ""Regina"", ""MLS4471"", 249900, 3, """ & strID & """, True, ""2026-11-02"")")
        objData.Close()
        Return strID
    End Function

    Private Shared Function Find(Of T As Control)(ByVal parent As Control, ByVal name As String) As T
        Return CType(parent.Controls.Find(name, True)(0), T)
    End Function

    'The text of the pages a report viewer shows.
    Private Shared Function ViewerText(ByVal viewer As Form) As String
        Return String.Join(vbLf, Find(Of DataDynamics.ActiveReports.Viewer)(viewer, "viewerReport").Document.Pages.Select(Function(p) p.GetText()))
    End Function

    'The text the PDF's pages write, read back through PDFsharp.
    Private Shared Function PdfText(ByVal file As String) As String
        Dim strText As String = ""
        Using objPdf = PdfSharp.Pdf.IO.PdfReader.Open(file, PdfSharp.Pdf.IO.PdfDocumentOpenMode.ReadOnly)
            For Each objPage As PdfSharp.Pdf.PdfPage In objPdf.Pages
                For intStream As Integer = 0 To objPage.Contents.Elements.Count - 1
                    strText &= Text.Encoding.GetEncoding(1252).GetString(objPage.Contents.Elements.GetDictionary(intStream).Stream.UnfilteredValue)
                Next
            Next
        End Using
        Return strText
    End Function

    'A left click on the button bar's item with this text.
    Private Shared Sub ClickItem(ByVal bar As Janus.Windows.ButtonBar.ButtonBar, ByVal text As String)
        Dim flags = BindingFlags.NonPublic Or BindingFlags.Instance
        If bar.SelectedGroup Is Nothing Then bar.SelectedGroup = bar.Groups(0)
        For y As Integer = 0 To bar.Height Step 4
            Dim item As Janus.Windows.ButtonBar.ButtonBarItem = bar.GetType().GetMethod("ItemAt", flags).Invoke(bar, {New Point(10, y)})
            If item IsNot Nothing AndAlso item.Text = text Then
                Dim objArgs As New MouseEventArgs(MouseButtons.Left, 1, 10, y, 0)
                bar.GetType().GetMethod("OnMouseDown", flags).Invoke(bar, {objArgs})
                bar.GetType().GetMethod("OnMouseClick", flags).Invoke(bar, {objArgs})
                Exit Sub
            End If
        Next
        Throw New InvalidOperationException("No item " & text)
    End Sub

    <Fact>
    Public Sub ListingContractInTheFormEditorTakesTheChosenClientAndPrints()
        Dim strConnection As String = DatabaseTests.ProgramDatabase()
        Dim strLastName As String = "Contract" & Guid.NewGuid().ToString("N").Substring(0, 8)
        AddListedClient(strConnection, strLastName)
        Dim objContract As New FormsContracts.ListingContract(strConnection, "1 Office Rd", "Regina", "agent@example.com", "Prairie Realty", "306-555-0199", "S4P 2B2", "SK", "Canada")
        Using host As New Form With {.Size = New Size(800, 700)}
            Dim tabs As New Janus.Windows.UI.Tab.UITab With {.Dock = DockStyle.Fill}
            host.Controls.Add(tabs)
            Dim tab As New DorvaTor.tabFormEditor(objContract)
            tabs.TabPages.Add(tab.TabPage)
            host.Show()
            Application.DoEvents()

            Dim tools As ToolStrip = Find(Of ToolStrip)(tab.TabPage, "toolstripMain")
            Dim cboClients As ToolStripComboBox = CType(tools.Items("cboClients"), ToolStripComboBox)
            cboClients.SelectedIndex = cboClients.Items.IndexOf(strLastName & ", Ada")
            Assert.Equal("Ada " & strLastName, Find(Of TextBox)(objContract, "SellerName").Text)
            Assert.Equal("249,900.00", Find(Of TextBox)(objContract, "ListingPrice").Text)
            Assert.Equal("12 Main St", Find(Of TextBox)(objContract, "PropertyAddress").Text)

            tools.Items("toolPrint").PerformClick()
            Using viewer As Form = Application.OpenForms.OfType(Of DorvaTor.frmReportViewer)().Single()
                Application.DoEvents()
                Dim strText As String = ViewerText(viewer)
                Assert.Contains("Listing Contract", strText)
                Assert.Contains("Ada " & strLastName, strText)
                Assert.Contains("MLS4471", strText)
                Assert.Contains("Prairie Realty", strText)
            End Using
        End Using
    End Sub

    'In the PDF forms window: picks the form, the seller's and the buyer's rows (by last name, where
    'given) and whom the user represents, then generates the form.
    Private Shared Sub Generate(ByVal frm As Form, ByVal formName As String, ByVal sellerLastName As String, ByVal buyerLastName As String, ByVal representSeller As Boolean, ByVal representBuyer As Boolean)
        ClickItem(Find(Of Janus.Windows.ButtonBar.ButtonBar)(frm, "buttonbarMain"), formName)
        For Each objPick In {New With {.Grid = "gridSellers", .Last = sellerLastName}, New With {.Grid = "gridBuyers", .Last = buyerLastName}}
            Dim grid As Janus.Windows.GridEX.GridEX = Find(Of Janus.Windows.GridEX.GridEX)(frm, objPick.Grid)
            For intRow As Integer = 0 To If(objPick.Last Is Nothing, -1, grid.RowCount - 1)
                grid.Row = intRow
                If grid.SelectedItems(0).GetRow.Cells("Last").Text = objPick.Last Then Exit For
            Next
        Next
        Find(Of CheckBox)(frm, "chkRepresentSeller").Checked = representSeller
        Find(Of CheckBox)(frm, "chkRepresentBuyer").Checked = representBuyer
        'No PDF viewer here: the program's Process.Start of the saved file may end in its message box.
        DatabaseTests.AnsweringMessageBoxes(Sub() Find(Of Button)(frm, "btnOK").PerformClick())
    End Sub

    <Fact>
    Public Sub PdfFormsSaveTheSellerBrokerageAgreementIntoTheUsersPdfFolder()
        Dim strConnection As String = DatabaseTests.ProgramDatabase()
        Dim strLastName As String = "Seller" & Guid.NewGuid().ToString("N").Substring(0, 8)
        AddListedClient(strConnection, strLastName)
        JanusUIFormsTests.MainCulture().UserName = "Prairie Realty"
        Dim strFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "/DorvaTor/Pdf"
        Using frm As New DorvaTor.frmPDFViewer()
            frm.Show()
            Application.DoEvents()
            Generate(frm, "Seller Brokerage Agreement", strLastName, Nothing, True, False)
            Assert.False(Find(Of Janus.Windows.GridEX.GridEX)(frm, "gridBuyers").Enabled)

            Dim strText As String = PdfText(Directory.GetFiles(strFolder, "SellerBrokerageAgreement*.pdf").Single())
            Assert.Contains("(Ada " & strLastName & ") Tj", strText)
            Assert.Contains("(Regina) Tj", strText)
            Assert.Contains("(Prairie Realty) Tj", strText)
            Assert.Contains("(249900) Tj", strText)
            Find(Of Button)(frm, "btnCancel").PerformClick()
        End Using
        'Closing the window clears its PDFs from the folder.
        Assert.Empty(Directory.GetFiles(strFolder))
    End Sub

    <Fact>
    Public Sub PurchaseContractTakesTheBuyerAndSellerAndOnlyTheSideTheUserRepresents()
        Dim strConnection As String = DatabaseTests.ProgramDatabase()
        Dim strSeller As String = "Seller" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim strBuyer As String = "Buyer" & Guid.NewGuid().ToString("N").Substring(0, 8)
        AddListedClient(strConnection, strSeller)
        AddListedClient(strConnection, strBuyer)
        JanusUIFormsTests.MainCulture().UserName = "Prairie Realty"
        Using frm As New DorvaTor.frmPDFViewer()
            frm.Show()
            Application.DoEvents()
            Generate(frm, "Purchase Contract (2007)", strSeller, strBuyer, False, True)

            Dim strText As String = PdfText(Directory.GetFiles(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "/DorvaTor/Pdf", "PurchaseContract2007*.pdf").Single())
            Assert.True(strText.IndexOf("(Ada " & strSeller & ") Tj") < strText.IndexOf("(Seller's Brokerage) Tj"), strText)
            Assert.True(strText.IndexOf("(Ada " & strBuyer & ") Tj") > strText.IndexOf("(Buyer) Tj"), strText)
            'The agent's brokerage stands once, on the buyer's side.
            Assert.True(strText.IndexOf("(Prairie Realty) Tj") > strText.IndexOf("(Buyer's Brokerage) Tj"), strText)
            Assert.Equal(strText.IndexOf("(Prairie Realty) Tj"), strText.LastIndexOf("(Prairie Realty) Tj"))
            Find(Of Button)(frm, "btnCancel").PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub FeatureSheetShowsTheListedHomeOfTheChosenClient()
        Dim strConnection As String = DatabaseTests.ProgramDatabase()
        Dim strLastName As String = "Feature" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim strID As String = AddListedClient(strConnection, strLastName)
        Dim strPhoto As String = Path.Combine(Path.GetTempPath(), strID & ".png")
        Using bmp As New Bitmap(40, 30)
            bmp.Save(strPhoto, Imaging.ImageFormat.Png)
        End Using
        Dim objData As New DorvaTor.DataAccess(strConnection)
        objData.blnExecuteSQL("INSERT INTO CUSTOMER_HOME (ID, CustomerID, Address, City, CurrentlyListed) VALUES (""o" & strID & """, """ & strID & """, ""7 Sold Crescent"", ""Regina"", False)")
        objData.blnExecuteSQL("INSERT INTO LISTING_HOMEPHOTOS (ID, ListingID, ImageFilePath) VALUES (""" & strID & """, ""h" & strID & """, """ & strPhoto & """)")
        objData.Close()
        Dim objCulture As DorvaTor.Culture = JanusUIFormsTests.MainCulture()
        objCulture.UserName = "Prairie Realty"
        Dim objReport As New DorvaTor.rptFeatureSheet(strConnection, objCulture)
        Using viewer As New DorvaTor.frmReportViewer(True, False, objReport, "Feature Sheet", False, False)
            viewer.Show()
            Dim cboClient As ComboBox = Find(Of ComboBox)(viewer, "cboClient")
            cboClient.SelectedIndex = cboClient.Items.Cast(Of DorvaTor.ComboItem)().ToList().FindIndex(Function(i) i.Text.StartsWith(strLastName))
            Find(Of Button)(viewer, "btnRunReport").PerformClick()
            Dim strText As String = ViewerText(viewer)
            Assert.Contains("12 Main St", strText)
            Assert.Contains("MLS# MLS4471", strText)
            Assert.Contains("Bungalow", strText)
            Assert.Contains("Prairie Realty", strText)
            Assert.DoesNotContain("7 Sold Crescent", strText)
            Assert.Equal(1, objReport.Document.Pages.Count)
            Assert.Contains(objReport.Document.Pages(0).Items, Function(i) i.Image IsNot Nothing)
        End Using
    End Sub

End Class
