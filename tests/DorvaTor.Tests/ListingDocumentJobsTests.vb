Imports System.Windows.Forms

'The listing window's dates, save prompt, remuneration, next open house, double-ended buyer, post
'code format and photos, and the document window opening its file, on the main window's database.
<Collection("User folder")>
Public Class ListingDocumentJobsTests

    Private Shared Function Find(Of T As Control)(ByVal frm As Form, ByVal strName As String) As T
        Return DirectCast(frm.Controls.Find(strName, True)(0), T)
    End Function

    'A fresh main window database holding the clients Ann Lee (c1) and Bob Kerr (c2, as the client
'window saves him).
    Private Shared Function TwoClients() As String
        Dim strConn As String = BaseDialogTests.MainWindowDatabase()
        Dim objData As New DorvaTor.DataAccess(strConn)
        objData.blnExecuteSQL("INSERT INTO CUSTOMER (ID, FirstName, LastName) VALUES (""c1"", ""Ann"", ""Lee"")")
        objData.blnExecuteSQL("INSERT INTO CUSTOMER (ID, FirstName, LastName, DateOfBirth, CreateDate, LastUpdatedDate, Salary, TypeID, CountryID, PayFrequencyID) " &
                              "VALUES (""c2"", ""Bob"", ""Kerr"", CDATE(""1970-01-01""), Now(), Now(), 0, (SELECT MIN(ID) FROM CUSTOMERTYPE), (SELECT MIN(ID) FROM COUNTRY), (SELECT MIN(ID) FROM PAYFREQ))")
        objData.Close()
        Return strConn
    End Function

    'A new listing of Ann Lee at 5 Pine St, shown.
    Private Shared Function NewListing() As DorvaTor.frmListing
        Dim frm As New DorvaTor.frmListing(DorvaTor.Enumerations.DialogMode.NewRecord, "c1")
        frm.Show()
        Find(Of TextBox)(frm, "txtAddress1").Text = "5 Pine St"
        Return frm
    End Function

    'Brings forward the listing window's page that holds the control, as the user does.
    Private Shared Sub ShowPageOf(ByVal frm As Form, ByVal strControl As String)
        Dim objPage As Control = Find(Of Control)(frm, strControl)
        Do Until TypeOf objPage Is TabPage
            objPage = objPage.Parent
        Loop
        Find(Of TabControl)(frm, "tabListing").SelectedTab = objPage
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub NewListingIsListedTodayAndIsNotAmongTheExpiredOnes()
        Dim strConn As String = TwoClients()
        Using frm As DorvaTor.frmListing = NewListing()
            Find(Of CheckBox)(frm, "chkCurrentlyListed").Checked = True
            Find(Of Button)(frm, "btnOK").PerformClick()
        End Using

        Assert.Equal(Today, CDate(DorvaTor.Culture.GetTextField("CUSTOMER_HOME", "HomeListingDate", "Address = ""5 Pine St""", strConn, "", "")))
        Assert.Equal(0L, DorvaTor.Culture.GetRecordCount("CUSTOMER_HOME", "ListingExpiryDate < Now()", strConn))
    End Sub

    <Fact>
    Public Sub CancelOnAChangedListingAsksAndYesSavesIt()
        Dim strConn As String = TwoClients()
        Using frm As DorvaTor.frmListing = NewListing()
            Find(Of CheckBox)(frm, "chkCurrentlyListed").Checked = True
            Assert.Equal(1, DatabaseTests.AnsweringMessageBoxes(Sub() Find(Of Button)(frm, "btnCancel").PerformClick(), "Yes"))
            Assert.Equal(DialogResult.OK, frm.DialogResult)
        End Using

        Assert.Equal(1L, DorvaTor.Culture.GetRecordCount("CUSTOMER_HOME", "Address = ""5 Pine St"" AND CurrentlyListed = True", strConn))
    End Sub

    <Fact>
    Public Sub ListingRemunerationIsWorkedOutOnTheListPriceAtTheListingsOwnRate()
        TwoClients()
        Using frm As DorvaTor.frmListing = NewListing()
            ' The rates take part once the user has shown them.
            ShowPageOf(frm, "ListingCommissionCtl")
            Find(Of CheckBox)(frm, "chkCurrentlyListed").Checked = True
            Find(Of TextBox)(frm, "txtListingPrice").Text = "300000"
            Find(Of CheckBox)(frm, "chkOverride").Checked = True
            Find(Of RadioButton)(frm, "optFixedRate").Checked = True
            Find(Of TextBox)(frm, "txtFixedRate").Text = "5"

            Dim objGrid As Janus.Windows.GridEX.GridEX = Find(Of Janus.Windows.GridEX.GridEX)(frm, "gridCommission")
            Dim dicAmounts As New Dictionary(Of String, Object)
            For intRow As Integer = 0 To objGrid.RowCount - 1
                objGrid.Row = intRow
                dicAmounts(objGrid.SelectedItems(0).GetRow().Cells("Description").Value) = objGrid.SelectedItems(0).GetRow().Cells("Amount").Value
            Next
            Assert.Equal(15000.0, dicAmounts("Gross Remuneration"))
        End Using
    End Sub

    <Fact>
    Public Sub ScheduleItMakesTheOpenHouseTaskOfTheClientAndTheListingKeepsIt()
        Dim strConn As String = TwoClients()
        Using frm As DorvaTor.frmListing = NewListing()
            ClientWindowTests.AnsweringWindow(Of DorvaTor.AppointmentForm)(Sub(frmAppointment)
                                                                               Dim bar = Find(Of ToolBar)(frmAppointment, "toolBar1")
                                                                               GetType(ToolBar).GetMethod("OnButtonClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(bar, {New ToolBarButtonClickEventArgs(bar.Buttons(0))})
                                                                           End Sub, Sub() Find(Of Button)(frm, "btnScheduleNextOpenHouse").PerformClick())
            Find(Of Button)(frm, "btnOK").PerformClick()
        End Using

        Dim strTaskID As String = DorvaTor.Culture.GetTextField("TASK", "ID", "Name = ""Open House""", strConn, "", "")
        Assert.NotEqual("", strTaskID)
        Assert.Equal("c1", DorvaTor.Culture.GetTextField("TASK", "ClientID", "ID = """ & strTaskID & """", strConn, "", ""))
        Assert.Equal("Open House for listing: 5 Pine St", DorvaTor.Culture.GetTextField("TASK", "Description", "ID = """ & strTaskID & """", strConn, "", ""))
        Assert.Equal(strTaskID, DorvaTor.Culture.GetTextField("CUSTOMER_HOME", "NextOpenHouseTaskID", "Address = ""5 Pine St""", strConn, "", ""))
    End Sub

    <Fact>
    Public Sub DoubleEndedListingOpensItsBuyerAndSavesHim()
        Dim strConn As String = TwoClients()
        Using frm As DorvaTor.frmListing = NewListing()
            Find(Of CheckBox)(frm, "chkDoubleEnded").Checked = True
            Dim cboBuyer As ComboBox = Find(Of ComboBox)(frm, "cboDoubleEndedClient")
            cboBuyer.SelectedIndex = cboBuyer.FindStringExact("Kerr, Bob")
            Dim strShown As String = Nothing
            ClientWindowTests.AnsweringWindow(Of DorvaTor.frmClientsV2)(Sub(frmClient)
                                                                            strShown = Find(Of TextBox)(frmClient, "txtLastName").Text
                                                                            frmClient.Close()
                                                                        End Sub, Sub() Find(Of Button)(frm, "btnOpenDblEndedClient").PerformClick())
            Assert.Equal("Kerr", strShown)
            Find(Of Button)(frm, "btnOK").PerformClick()
        End Using

        Assert.Equal("c2", DorvaTor.Culture.GetTextField("CUSTOMER_HOME", "DoubleEndedClientID", "Address = ""5 Pine St""", strConn, "", ""))
    End Sub

    <Fact>
    Public Sub PostCodeFormatChosenForTheListingIsSavedWithItsPostCode()
        Dim strConn As String = TwoClients()
        Using frm As DorvaTor.frmListing = NewListing()
            ClientWindowTests.AnsweringWindow(Of DorvaTor.frmFormatPickerPostCode)(Sub(frmPicker)
                                                                                       Find(Of RadioButton)(frmPicker, "optPostCodeUSA").Checked = True
                                                                                       Find(Of Button)(frmPicker, "btnOK").PerformClick()
                                                                                   End Sub, Sub() Find(Of Button)(frm, "btnChangePostCodeFormat").PerformClick())
            Find(Of MaskedTextBox)(frm, "txtPostCode").Text = "90210"
            Find(Of Button)(frm, "btnOK").PerformClick()
        End Using

        Assert.Equal("#####", DorvaTor.Culture.GetTextField("CUSTOMER_HOME", "PostCodeMask", "Address = ""5 Pine St""", strConn, "", ""))
        Assert.Equal("90210", DorvaTor.Culture.GetTextField("CUSTOMER_HOME", "PostCode", "Address = ""5 Pine St""", strConn, "", ""))
    End Sub

    <Fact>
    Public Sub PhotoWhoseFileIsGoneCanBeDeletedFromTheListing()
        Dim strConn As String = TwoClients()
        Dim strPhoto As String = IO.Path.GetTempFileName()
        Using bmp As New Bitmap(8, 8)
            bmp.Save(strPhoto, Imaging.ImageFormat.Png)
        End Using
        Using frm As DorvaTor.frmListing = NewListing()
            ShowPageOf(frm, "homePhotos")
            Dim objPhotos As DorvaTor.ImageGallery = Find(Of DorvaTor.ImageGallery)(frm, "homePhotos")
            objPhotos.AddImage(strPhoto)
            ' The photo added last is the one selected.
            objPhotos.AddImage("/gone/front.jpg")
            Dim lstOldBoxes As List(Of PictureBox) = objPhotos.Controls.Find("panelGallery", True)(0).Controls.OfType(Of PictureBox)().ToList()
            Find(Of Button)(frm, "btnDeleteImage").PerformClick()
            ' The gallery shows the photos left in new boxes, and releases the old ones.
            Assert.Equal(2, lstOldBoxes.Count)
            Assert.True(lstOldBoxes.All(Function(b) b.IsDisposed))
            Find(Of Button)(frm, "btnOK").PerformClick()
        End Using

        Dim strListingID As String = DorvaTor.Culture.GetTextField("CUSTOMER_HOME", "ID", "Address = ""5 Pine St""", strConn, "", "")
        Assert.Equal(1L, DorvaTor.Culture.GetRecordCount("LISTING_HOMEPHOTOS", "ListingID = """ & strListingID & """", strConn))
        Assert.Equal(strPhoto, DorvaTor.Culture.GetTextField("LISTING_HOMEPHOTOS", "ImageFilePath", "ListingID = """ & strListingID & """", strConn, "", ""))
    End Sub

    <Fact>
    Public Sub OpenDocumentSaysSoWhenTheLinkedFileIsGone()
        Dim strConn As String = BaseDialogTests.MainWindowDatabase()
        Dim objData As New DorvaTor.DataAccess(strConn)
        objData.blnExecuteSQL("INSERT INTO DOCLINK (ID, FilePath, FileName, Description) VALUES (""d1"", ""/gone/offer.pdf"", ""offer.pdf"", ""Offer"")")
        objData.Close()
        Using frm As New DorvaTor.frmDocuments(Nothing, DorvaTor.Enumerations.DialogMode.EditRecord, "d1")
            frm.Show()
            Dim strText As String = Nothing
            Using objTimer As New Timer() With {.Interval = 100}
                AddHandler objTimer.Tick, Sub()
                                              Dim objBox As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                                              If objBox Is Nothing Then Return
                                              strText = objBox.Text
                                              objBox.Close()
                                          End Sub
                objTimer.Start()
                Find(Of Button)(frm, "btnOpenDocument").PerformClick()
            End Using
            Assert.Equal("Cannot Open Document", strText)
        End Using
    End Sub

    <Fact>
    Public Sub OpenDocumentHandsTheFileToTheDesktopOpener()
        ' A desktop opener first in PATH that writes down what it is given.
        Dim strFolder As String = IO.Path.Combine(IO.Path.GetTempPath(), "desktop " & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(strFolder)
        Dim strLog As String = IO.Path.Combine(strFolder, "opened.log")
        IO.File.WriteAllText(IO.Path.Combine(strFolder, "xdg-open"), "#!/bin/sh" & vbLf & "printf '%s\n' ""$@"" > '" & strLog & ".part' && mv '" & strLog & ".part' '" & strLog & "'" & vbLf)
        Diagnostics.Process.Start("chmod", "+x """ & IO.Path.Combine(strFolder, "xdg-open") & """").WaitForExit()
        IO.File.WriteAllText(IO.Path.Combine(strFolder, "offer letter.txt"), "Offer")
        Dim strConn As String = BaseDialogTests.MainWindowDatabase()
        Dim objData As New DorvaTor.DataAccess(strConn)
        ' Stored as the program stores a path built with backslashes.
        objData.blnExecuteSQL("INSERT INTO DOCLINK (ID, FilePath, FileName, Description) VALUES (""d1"", """ & strFolder & "\offer letter.txt"", ""offer letter.txt"", ""Offer"")")
        objData.Close()
        Dim strPath As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", strFolder & IO.Path.PathSeparator & strPath)
        Try
            Using frm As New DorvaTor.frmDocuments(Nothing, DorvaTor.Enumerations.DialogMode.EditRecord, "d1")
                frm.Show()
                Assert.Equal(0, DatabaseTests.AnsweringMessageBoxes(Sub() Find(Of Button)(frm, "btnOpenDocument").PerformClick()))
            End Using
            For intWait As Integer = 1 To 50
                If IO.File.Exists(strLog) Then Exit For
                Threading.Thread.Sleep(100)
            Next
            Assert.Equal({IO.Path.Combine(strFolder, "offer letter.txt")}, IO.File.ReadAllLines(strLog))
        Finally
            Environment.SetEnvironmentVariable("PATH", strPath)
            IO.Directory.Delete(strFolder, True)
        End Try
    End Sub

End Class
