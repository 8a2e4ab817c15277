Imports System.IO

'The database jobs: DorvaTor's own data classes on a fresh copy of the shipped database.
Public Class DatabaseTests

    'A copy of the database.mdb that the build made, and its Jet connection string.
    Friend Shared Function FreshDatabase() As String
        Dim strFile As String = Path.Combine(Path.GetTempPath(), "dorvator-" & Guid.NewGuid().ToString() & ".mdb")
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "database.mdb"), strFile)
        Return "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strFile & ";"
    End Function

    'The database of the main window's Culture, which the business objects use: the program's
    'start copied the shipped one into the user's folder (here a temporary one).
    Friend Shared Function ProgramDatabase() As String
        SyncLock GetType(DatabaseTests)
            Dim strConfig As String = Environment.GetEnvironmentVariable("XDG_CONFIG_HOME")
            If strConfig Is Nothing OrElse Not File.Exists(Path.Combine(strConfig, "DorvaTor", "database.mdb")) Then
                strConfig = Path.Combine(Path.GetTempPath(), "dorvator-home-" & Guid.NewGuid().ToString())
                Directory.CreateDirectory(Path.Combine(strConfig, "DorvaTor"))
                For Each strFile As String In {"database.mdb", "dorvator.udl"}
                    File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, strFile), Path.Combine(strConfig, "DorvaTor", strFile))
                Next
                Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", strConfig)
            End If
            'The main window may have started in another test's folder: the user's folder is then that one.
            Dim strConnection As String = New DorvaTor.Country(Nothing).DataAccObject.DBConnString
            Dim strFolder As String = Path.GetDirectoryName(New DorvaTor.DataAccess(strConnection).DatabasePath.Replace("\", "/"))
            If Path.GetFileName(strFolder) = "DorvaTor" Then Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Path.GetDirectoryName(strFolder))
            Return strConnection
        End SyncLock
    End Function

    'Runs a job that may end in message boxes, answering each with the given button (else closing it); returns how many there were.
    Friend Shared Function AnsweringMessageBoxes(ByVal job As Action, Optional ByVal answer As String = "") As Integer
        Dim intBoxes As Integer = 0
        Using objTimer As New System.Windows.Forms.Timer() With {.Interval = 100}
            AddHandler objTimer.Tick, Sub()
                                          For Each objForm As System.Windows.Forms.Form In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().ToList()
                                              If objForm.GetType().Name = "MessageBoxForm" Then
                                                  intBoxes += 1
                                                  Dim objButton = objForm.Controls.OfType(Of System.Windows.Forms.Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = answer)
                                                  If objButton IsNot Nothing Then objButton.PerformClick() Else objForm.Close()
                                              End If
                                          Next
                                      End Sub
            objTimer.Start()
            job()
        End Using
        Return intBoxes
    End Function

    <Fact>
    Public Sub DataAccessRunsTheJetSqlTheCodeSends()
        Dim objData As New DorvaTor.DataAccess(FreshDatabase())
        objData.blnExecuteSQL("INSERT INTO COUNTRY (ID, Name, Abbreviation) VALUES (""c1"", ""Côte d'Ivoire"", ""CI"")")
        objData.blnExecuteSQL("INSERT INTO PROVINCE (ID, Name, Abbreviation, CountryID) VALUES (""p1"", ""Lagunes"", Null, ""c1"")")
        Dim rdr = objData.blnExecuteSQL("SELECT PROVINCE.Name & ' - ' & PROVINCE.Abbreviation & "" ("" & COUNTRY.Name & "")"" AS [PROV], COUNTRY.ID, PROVINCE.ID FROM PROVINCE INNER JOIN COUNTRY ON PROVINCE.CountryID = COUNTRY.ID WHERE COUNTRY.Abbreviation = ""ci"";")
        Assert.True(rdr.Read())
        Assert.Equal("Lagunes -  (Côte d'Ivoire)", rdr("prov"))
        Assert.Equal("c1", rdr("COUNTRY.ID"))
        Assert.Equal("p1", rdr("PROVINCE.ID"))
        Assert.False(rdr.Read())
        objData.Close()
        Assert.True(objData.RecordExists("PROVINCE", "ID", "WHERE Name = ""LAGUNES"""))
        objData.blnExecuteSQL("DELETE * FROM PROVINCE WHERE CountryID = ""c1""")
        Assert.False(objData.RecordExists("PROVINCE", "ID", "WHERE Name = ""Lagunes"""))
    End Sub

    <Fact>
    Public Sub CompactingKeepsTheRowsInASmallerOrEqualFile()
        Dim strConnection As String = FreshDatabase()
        Dim objData As New DorvaTor.DataAccess(strConnection)
        For i As Integer = 1 To 200
            objData.blnExecuteSQL("INSERT INTO CLIENTCOMMENTS (ID, Comment) VALUES (""" & i & """, """ & New String("x"c, 2000) & """)")
        Next
        objData.blnExecuteSQL("DELETE FROM CLIENTCOMMENTS WHERE ID <> ""7""")
        objData.Close()
        Dim strFile As String = objData.DatabasePath
        Dim lngBefore As Long = New FileInfo(strFile).Length
        Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DorvaTor")

        AnsweringMessageBoxes(Sub() DorvaTor.DatabaseCompacter.Compact(strConnection))

        Assert.True(New FileInfo(strFile).Length < lngBefore)
        Assert.True(objData.RecordExists("CLIENTCOMMENTS", "ID", "WHERE ID = ""7"""))
        Assert.True(objData.RecordExists("TASKTYPE", "ID", "WHERE TypeName = ""Open House"""))
    End Sub

    <Fact>
    Public Sub EmailTemplatesExportThenImportBringsBackTheTemplates()
        Dim strConnection As String = FreshDatabase()
        Dim objData As New DorvaTor.DataAccess(strConnection)
        objData.blnExecuteSQL("INSERT INTO EMAILTEMPLATES (ID, TemplateName, TemplateDescr, TemplateTypeID, DocumentHTML, UseHTML, StyleID, Subject) VALUES (""t1"", ""Welcome"", ""First letter"", ""e7ca084c-39fb-4a58-9c1d-28a0a4c546ff"", ""<p class=""""x"""">O'Brien & co</p>"", True, """", ""Hello"")")
        Dim strFile As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".rat")
        Dim objExporter As New DorvaTor.ArtVandelayImporterExporter(strConnection, strFile)
        objExporter.Export("SELECT EMAILTEMPLATE_TYPE.*, EMAILTEMPLATES.* FROM EMAILTEMPLATE_TYPE INNER JOIN EMAILTEMPLATES ON EMAILTEMPLATE_TYPE.ID = EMAILTEMPLATES.TemplateTypeID;", "EMAILTEMPLATES")
        objData.blnExecuteSQL("DELETE FROM EMAILTEMPLATES")

        Dim objImporter As New DorvaTor.ArtVandelayImporterExporter(strConnection, strFile)
        Assert.True(objImporter.DataExists("EMAILTEMPLATES"))
        objImporter.Import()
        objImporter.UpdateEmailTemplatesData()

        Dim rdr = objData.blnExecuteSQL("SELECT * FROM EMAILTEMPLATES")
        Assert.True(rdr.Read())
        Assert.Equal("<p class=""x"">O'Brien & co</p>", rdr("DocumentHTML"))
        Assert.Equal(True, rdr("UseHTML"))
        Assert.False(rdr.Read())
        Assert.Equal(4L, DorvaTor.Culture.GetRecordCount("EMAILTEMPLATE_TYPE", "1=1", strConnection))
    End Sub

    <Fact>
    Public Sub EmailTemplatesOfAUserMadeGroupComeBackWithTheirGroup()
        Dim strConnection As String = FreshDatabase()
        Dim objData As New DorvaTor.DataAccess(strConnection)
        ' A group made by the user has no TypeCode; the shipped User Defined group has one.
        objData.blnExecuteSQL("INSERT INTO EMAILTEMPLATE_TYPE (ID, TemplateType) VALUES (""g1"", ""Open house letters"")")
        objData.blnExecuteSQL("INSERT INTO EMAILTEMPLATES (ID, TemplateName, TemplateDescr, TemplateTypeID, DocumentHTML, UseHTML, StyleID, Subject) VALUES (""t1"", ""Invite"", ""Saturday"", ""g1"", ""<p>Come</p>"", False, """", ""Open house""), (""t2"", ""Welcome"", ""First letter"", ""e7ca084c-39fb-4a58-9c1d-28a0a4c546ff"", ""<p>Hi</p>"", True, """", ""Hello"")")
        Dim strFile As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".rat")
        Dim objExporter As New DorvaTor.ArtVandelayImporterExporter(strConnection, strFile)
        objExporter.Export("SELECT EMAILTEMPLATE_TYPE.*, EMAILTEMPLATES.* FROM EMAILTEMPLATE_TYPE INNER JOIN EMAILTEMPLATES ON EMAILTEMPLATE_TYPE.ID = EMAILTEMPLATES.TemplateTypeID;", "EMAILTEMPLATES")
        objData.blnExecuteSQL("DELETE FROM EMAILTEMPLATES")
        objData.blnExecuteSQL("DELETE FROM EMAILTEMPLATE_TYPE WHERE ID = ""g1""")

        Dim objImporter As New DorvaTor.ArtVandelayImporterExporter(strConnection, strFile)
        Assert.Equal(0, AnsweringMessageBoxes(Sub()
                                                  objImporter.Import()
                                                  objImporter.UpdateEmailTemplatesData()
                                              End Sub))

        Assert.Equal(1L, DorvaTor.Culture.GetRecordCount("EMAILTEMPLATE_TYPE", "ID = ""g1"" AND TypeCode IS NULL AND TemplateType = ""Open house letters""", strConnection))
        Assert.Equal("Invite", DorvaTor.Culture.GetTextField("EMAILTEMPLATES", "TemplateName", "TemplateTypeID = ""g1""", strConnection, "", ""))
        Assert.Equal(2L, DorvaTor.Culture.GetRecordCount("EMAILTEMPLATES", "1=1", strConnection))
    End Sub

    <Fact>
    Public Sub AMissingDatabaseFileIsADatabaseError()
        Dim objData As New DorvaTor.DataAccess("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".mdb") & ";")
        Assert.Null(objData.GetDataSet("SELECT * FROM COUNTRY", "COUNTRY"))
        Assert.False(objData.RecordExists("COUNTRY", "ID", ""))
    End Sub

    <Fact>
    Public Sub CountryIsSavedReadChangedAndDeletedOnceNoProvinceUsesIt()
        Dim strConnection As String = ProgramDatabase()
        Dim objCountry As New DorvaTor.Country(Nothing)
        objCountry.Save("""Narnia"", ""NA""")
        Dim rdr = objCountry.GetRecord(objCountry.ObjectID)
        Assert.True(rdr.Read())
        Assert.Equal("NA", rdr("ABBREVIATION"))
        objCountry.ReSave("SET Name = ""Narnia's Realm"", Abbreviation = ""NR""WHERE ID = """ & objCountry.ObjectID & """")
        rdr = objCountry.GetRecord(objCountry.ObjectID)
        Assert.True(rdr.Read())
        Assert.Equal("Narnia's Realm", rdr("Name"))

        Dim objProvince As New DorvaTor.Province(Nothing)
        objProvince.Save("""Cair Paravel"", ""CP"", """ & objCountry.ObjectID & """")
        Dim enmProblem As DorvaTor.Enumerations.CountryReferentialIntegrities = DorvaTor.Enumerations.CountryReferentialIntegrities.Customer
        Assert.False(DorvaTor.Country.DeletionOK(objCountry.ObjectID, strConnection, enmProblem))
        Assert.Equal(DorvaTor.Enumerations.CountryReferentialIntegrities.Province, enmProblem)
        objProvince.Delete()
        Assert.True(DorvaTor.Country.DeletionOK(objCountry.ObjectID, strConnection, enmProblem))
        objCountry.Delete()
        Assert.Equal(0L, DorvaTor.Culture.GetRecordCount("COUNTRY", "Name = ""NARNIA'S REALM""", strConnection))
    End Sub

    <Fact>
    Public Sub UpdatingTheDatabaseTwiceLeavesOneVersionAndNoError()
        Dim strConnection As String = ProgramDatabase()
        Dim strVersion As String = GetType(DorvaTor.DataAccess).Assembly.GetName().Version.ToString()
        Dim intBoxes As Integer = AnsweringMessageBoxes(
            Sub()
                For i As Integer = 1 To 2
                    DorvaTor.DatabaseUpdate.UpdateOutOfDateDatabase()
                    DorvaTor.DatabaseUpdate.UpdateDatabaseVersion(strVersion)
                Next
            End Sub)

        Assert.Equal(0, intBoxes)
        Assert.Equal(1L, DorvaTor.Culture.GetRecordCount("VERSION", "1=1", strConnection))
        Assert.Equal(New Version(strVersion), DorvaTor.DatabaseUpdate.GetDatabaseVersion())
        Assert.False(DorvaTor.DatabaseUpdate.DatabaseVersionIsOld())
        Assert.Equal(1L, DorvaTor.Culture.GetRecordCount("CULTURE", "KeyName = ""CommissionCalcsIncludeStdFees""", strConnection))
    End Sub

    <Fact>
    Public Sub UpdatingTheDatabaseAgainKeepsTheCustomersSharingStatus()
        Dim strConnection As String = ProgramDatabase()
        Dim objData As New DorvaTor.DataAccess(strConnection)
        objData.blnExecuteSQL("INSERT INTO CUSTOMER (ID, FirstName, LastName, SharingStatus) VALUES (""shared-1"", ""Ann"", ""Lee"", 1)")
        objData.Close()

        Assert.Equal(0, AnsweringMessageBoxes(Sub() DorvaTor.DatabaseUpdate.UpdateOutOfDateDatabase()))

        Assert.Equal("1", DorvaTor.Culture.GetTextField("CUSTOMER", "SharingStatus", "ID = ""shared-1""", strConnection, "", ""))
    End Sub

    <Fact>
    Public Sub RegionFileWritesItsRegionsAndTheirNeighbourhoods()
        Dim strConnection As String = ProgramDatabase()
        Dim strFile As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".csv")
        File.WriteAllLines(strFile, {"North Shore,""O'Hare, West""", "Lynn Valley,Deep Cove", "Airport"})

        Dim objReader As New DorvaTor.RegionFileReader(strFile)
        objReader.Read()

        Dim strRegion As String = DorvaTor.Culture.GetTextField("NEIGHBOURHOOD_LEVEL1", "ID", "NeighbourhoodLevel1Name = ""O'Hare, West""", strConnection, "", "")
        Assert.NotEqual("", strRegion)
        Assert.Equal("Airport", DorvaTor.Culture.GetTextField("NEIGHBOURHOOD_LEVEL2", "NeighbourhoodLevel2Name", "Level1ID = """ & strRegion & """", strConnection, "", ""))
        Dim strNorthShore As String = DorvaTor.Culture.GetTextField("NEIGHBOURHOOD_LEVEL1", "ID", "NeighbourhoodLevel1Name = ""north shore""", strConnection, "", "")
        Assert.Equal(2L, DorvaTor.Culture.GetRecordCount("NEIGHBOURHOOD_LEVEL2", "Level1ID = """ & strNorthShore & """", strConnection))
    End Sub

    <Fact>
    Public Sub PriorityListEditsAreWrittenBackWhenTheUserSavesOnClosing()
        Dim strConnection As String = ProgramDatabase()
        Dim form As New DorvaTor.frmPriorityMgr(New DorvaTor.Culture())
        form.Show()
        System.Windows.Forms.Application.DoEvents()
        Dim grid = form.Controls.Find("gridManage", True)(0).Controls.OfType(Of System.Windows.Forms.DataGridView)().First(Function(g) g.Columns.Contains("Priority Code"))
        Dim row = grid.Rows.Cast(Of System.Windows.Forms.DataGridViewRow)().First(Function(r) CStr(r.Cells("Priority Code").Value) = "Normal")
        row.Cells("Priority Code").Value = "Normal's Urgent"
        grid.EndEdit()

        Dim intBoxes As Integer = AnsweringMessageBoxes(Sub() form.Close(), "Yes")

        Assert.Equal(1, intBoxes)
        Assert.True(form.IsDisposed)
        Assert.Equal("Normal's Urgent", DorvaTor.Priority.GetPriority(strConnection, "a386c408-f5b7-4614-98d9-e4c6608102bb"))
    End Sub

    <Fact>
    Public Sub PriorityListStaysOpenWhenItsSaveOnClosingFails()
        Dim objData As New DorvaTor.DataAccess(ProgramDatabase())
        objData.blnExecuteSQL("INSERT INTO PRIORITY (ID, Priority, SortOrdinal) VALUES (""p-gone"", ""Someday"", 9)")
        Dim form As New DorvaTor.frmPriorityMgr(New DorvaTor.Culture())
        form.Show()
        System.Windows.Forms.Application.DoEvents()
        Dim grid = form.Controls.Find("gridManage", True)(0).Controls.OfType(Of System.Windows.Forms.DataGridView)().First(Function(g) g.Columns.Contains("Priority Code"))
        grid.Rows.Cast(Of System.Windows.Forms.DataGridViewRow)().First(Function(r) CStr(r.Cells("Priority Code").Value) = "Someday").Cells("Priority Code").Value = "Soon"
        grid.EndEdit()
        objData.blnExecuteSQL("DELETE FROM PRIORITY WHERE ID = ""p-gone""")
        objData.Close()

        Assert.Equal(2, AnsweringMessageBoxes(Sub() form.Close(), "Yes"))
        Assert.False(form.IsDisposed)
        Assert.Equal(1, AnsweringMessageBoxes(Sub() form.Close(), "No"))
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub ClientPhotosMoveToTheClientsListingWhileTheyAreRead()
        Dim strConnection As String = ProgramDatabase()
        Dim objData As New DorvaTor.DataAccess(strConnection)
        objData.blnExecuteSQL("INSERT INTO CUSTOMER_HOME (ID, CustomerID) VALUES (""home-7"", ""client-7"")")
        objData.blnExecuteSQL("INSERT INTO CLIENT_HOMEPHOTOS (ID, ClientID, ImageFilePath) VALUES (""photo-7"", ""client-7"", ""C:\Photos\front door.jpg"")")

        Dim intBoxes As Integer = AnsweringMessageBoxes(Sub() DorvaTor.DatabaseUpdate.ConvertClientHomePhotosToListingPhotos())

        Assert.Equal(0, intBoxes)
        Assert.Equal("home-7", DorvaTor.Culture.GetTextField("LISTING_HOMEPHOTOS", "ListingID", "ID = ""photo-7""", strConnection, "", ""))
        Assert.Equal("C:\Photos\front door.jpg", DorvaTor.Culture.GetTextField("LISTING_HOMEPHOTOS", "ImageFilePath", "ID = ""photo-7""", strConnection, "", ""))
    End Sub

End Class
