Imports System.IO

'The database jobs: DorvaTor's own data classes on a fresh copy of the shipped database.
Public Class DatabaseTests

    'A copy of the database.mdb that the build made, and its Jet connection string.
    Friend Shared Function FreshDatabase() As String
        Dim strFile As String = Path.Combine(Path.GetTempPath(), "dorvator-" & Guid.NewGuid().ToString() & ".mdb")
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "database.mdb"), strFile)
        Return "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strFile & ";"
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

End Class
