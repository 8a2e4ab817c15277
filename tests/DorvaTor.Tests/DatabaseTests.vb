Imports System.IO

'The database jobs: DorvaTor's own data classes on a fresh copy of the shipped database.
<Collection("User folder")>
Public Class DatabaseTests

    'A copy of the database.mdb that the build made, and its Jet connection string.
    Friend Shared Function FreshDatabase() As String
        Dim strFile As String = Path.Combine(Path.GetTempPath(), "dorvator-" & Guid.NewGuid().ToString() & ".mdb")
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "database.mdb"), strFile)
        Return "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strFile & ";"
    End Function

    'Runs a job that ends in message boxes, answering each with its default button.
    Friend Shared Sub AnsweringMessageBoxes(ByVal job As Action)
        Using objTimer As New System.Windows.Forms.Timer() With {.Interval = 100}
            AddHandler objTimer.Tick, Sub()
                                          For Each objForm As System.Windows.Forms.Form In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().ToList()
                                              If objForm.GetType().Name = "MessageBoxForm" Then objForm.Close()
                                          Next
                                      End Sub
            objTimer.Start()
            job()
        End Using
    End Sub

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
    Public Sub AMissingDatabaseFileIsADatabaseError()
        Dim objData As New DorvaTor.DataAccess("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".mdb") & ";")
        Assert.Null(objData.GetDataSet("SELECT * FROM COUNTRY", "COUNTRY"))
        Assert.False(objData.RecordExists("COUNTRY", "ID", ""))
    End Sub

End Class
