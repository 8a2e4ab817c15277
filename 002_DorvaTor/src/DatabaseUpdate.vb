Imports System.Security.AccessControl

''' <summary>
''' Schema upgrades, version bookkeeping and one-time data conversions, each creating its own
''' DataAccess from the main form's culture connection string.
''' </summary>
Public Class DatabaseUpdate
    ''' <summary>
    ''' Every statement runs in quiet mode, so any that fail, for example because a table or column
    ''' already exists, are skipped without notice, and the list can be rerun on a database at any
    ''' stage. Order matters: PURCHASEFEES and LISTINGFEES are created before their foreign keys AAA
    ''' and BBB are added, and SharingStatus is added before it is filled with 0.
    ''' </summary>
    Public Shared Sub UpdateOutOfDateDatabase()
        Dim objDataAccess As New DataAccess(frmMain.objCulture.DatabaseConnString)
        Dim strSQL() As String = { _
                                    "ALTER TABLE CUSTOMER ALTER COLUMN GroupID TEXT(255)", _
                                    "CREATE TABLE WEBLEADS (ID TEXT(50) PRIMARY KEY, FirstName TEXT(50), LastName TEXT(50), Address TEXT(50), City TEXT(50), CountryID TEXT(50), " & _
                                    "ProvStateID TEXT(50), PostCode TEXT(50), Telephone TEXT(50), EmailAddress TEXT(255), Notes MEMO, Community TEXT(50), DesiredListPrice CURRENCY, Bedrooms TEXT(50), " & _
                                    "MinPrice CURRENCY, MaxPrice CURRENCY, HomeType TEXT(50), HomeStyle TEXT(50), IsBuyerLead YESNO, IsSellerLead YESNO)", _
                                    "CREATE TABLE VERSION (VersionNum TEXT(50))", _
                                    "CREATE TABLE MAILINGLIST (ID TEXT(50) PRIMARY KEY, Name TEXT(50), Description TEXT(255))", _
                                    "CREATE TABLE MAILINGLISTITEM  (ID TEXT(50) PRIMARY KEY, MailingListID TEXT(50), EmailAddress TEXT(255))", _
                                    "CREATE TABLE LISTING_HOMEPHOTOS (ID TEXT(50) PRIMARY KEY, ListingID TEXT(50), ImageFilePath TEXT(255))", _
                                    "CREATE TABLE LISTING_COMMISSION (ID TEXT(50) PRIMARY KEY, ListingID TEXT(50), IsTiered YESNO, IsFixedRate YESNO, IsFlatFee YESNO, " & _
                                    "Tier1Ceiling CURRENCY, Tier1Rate NUMBER, Tier2Rate NUMBER, FixedRate NUMBER, FlatFee CURRENCY, CurrencyFlat TEXT(50), CurrencyTiered TEXT(50))", _
                                    "ALTER TABLE CUSTOMER_HOME ADD COLUMN UseCustomCommission YESNO", _
                                    "ALTER TABLE ACCOUNTINGENTRY_INCOME ADD COLUMN ListingID TEXT(50)", _
                                    "ALTER TABLE ACCOUNTINGENTRY_EXPENSE ADD COLUMN ListingID TEXT(50)", _
                                    "ALTER TABLE CUSTOMER_HOME ADD COLUMN Address TEXT(255)", _
                                    "ALTER TABLE CUSTOMER_HOME ADD COLUMN ProvStateID TEXT(50)", _
                                    "ALTER TABLE CUSTOMER_HOME ADD COLUMN City TEXT(50)", _
                                    "ALTER TABLE CUSTOMER_HOME ADD COLUMN PostCode TEXT(50)", _
                                    "ALTER TABLE CUSTOMER_HOME ADD COLUMN PostCodeMask TEXT(50)", _
                                    "ALTER TABLE CUSTOMER_HOME ADD COLUMN CountryID TEXT(50)", _
                                    "ALTER TABLE CUSTOMER_HOME ADD COLUMN NextOpenHouseTaskID TEXT(50)", _
                                    "ALTER TABLE CUSTOMER_HOME ADD COLUMN NextShowingTaskID TEXT(50)", _
                                    "CREATE TABLE STANDARDFEES (ID TEXT(50) PRIMARY KEY, FeeName TEXT(50), Description TEXT(255), AccountID TEXT(50), SubAccountID TEXT(50), Amount DOUBLE, " & _
                                    "IsPercentage YESNO, CreateExpenseEntry YESNO)", _
                                    "INSERT INTO CULTURE (KeyName,KeyValue) VALUES ('CommissionCalcsIncludeStdFees','True')", _
                                    "CREATE TABLE PURCHASEFEES (ID TEXT(50) PRIMARY KEY, ClientID TEXT(50), FeeName TEXT(50), Description TEXT(255), AccountID TEXT(50), SubAccountID TEXT(50), Amount DOUBLE, " & _
                                    "IsPercentage YESNO, CreateExpenseEntry YESNO)", _
                                    "ALTER TABLE PURCHASEFEES ADD CONSTRAINT AAA FOREIGN KEY (ClientID) REFERENCES CUSTOMER (ID) ON UPDATE CASCADE ON DELETE CASCADE", _
                                    "CREATE TABLE LISTINGFEES (ID TEXT(50) PRIMARY KEY, ListingID TEXT(50), FeeName TEXT(50), Description TEXT(255), AccountID TEXT(50), SubAccountID TEXT(50), Amount DOUBLE, " & _
                                    "IsPercentage YESNO, CreateExpenseEntry YESNO)", _
                                    "ALTER TABLE LISTINGFEES ADD CONSTRAINT BBB FOREIGN KEY (ListingID) REFERENCES CUSTOMER_HOME (ID) ON UPDATE CASCADE ON DELETE CASCADE", _
                                    "ALTER TABLE CUSTOMER_BUYER ADD COLUMN OverrideStandardFees YESNO", _
                                    "ALTER TABLE CUSTOMER_HOME ADD COLUMN OverrideStandardFees YESNO", _
                                    "ALTER TABLE CUSTOMER ADD COLUMN SharingStatus SHORT NOT NULL", _
                                    "UPDATE CUSTOMER SET SharingStatus = 0 WHERE SharingStatus IS NULL" _
                                   }
        For Each s As String In strSQL
            ' The returned reader is discarded; the next call closes the still-open connection
            ' before reopening it.
            objDataAccess.blnExecuteSQL(s, True)
        Next
        If objDataAccess IsNot Nothing Then objDataAccess.Close()
        objDataAccess = Nothing
    End Sub

    Public Shared Sub UpdateDatabaseVersion(ByVal arg_strThisVersionNumber As String)
        Dim objDataAccess As New DataAccess(frmMain.objCulture.DatabaseConnString)
        objDataAccess.SQL = "DELETE FROM VERSION"
        objDataAccess.blnExecuteSQL(True)
        objDataAccess.SQL = "INSERT INTO VERSION (VersionNum) VALUES (""" & arg_strThisVersionNumber & """)"
        Try
            ' Not quiet, so a failed insert is reported by message box from blnExecuteSQL.
            objDataAccess.blnExecuteSQL()
        Catch objExc As Exception
            'may get unique constraint error if MULTI INDICATOR is on
            'can't tell database version before they have updated/synchronized!
        Finally
            objDataAccess.Close()
            objDataAccess = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' If there are several rows, the last one read wins. A null value, no rows or a failed query
    ''' returns Nothing. Text that System.Version cannot parse throws and returns whatever was read
    ''' before that row.
    ''' </summary>
    Public Shared Function GetDatabaseVersion() As System.Version
        Dim objDataAccess As New DataAccess(frmMain.objCulture.DatabaseConnString)
        Dim objDataReader As OleDb.OleDbDataReader
        Dim verDatabase As System.Version = Nothing
        objDataAccess.SQL = "SELECT VersionNum FROM VERSION"
        Try
            objDataReader = objDataAccess.blnExecuteSQL(True)
            If objDataReader Is Nothing Then Return Nothing
            Do While objDataReader.Read
                If IsDBNull(objDataReader.Item("VersionNum")) Then
                    verDatabase = Nothing
                Else
                    verDatabase = New System.Version(CType(objDataReader.Item("VersionNum"), String))
                End If
            Loop
        Catch objExc As Exception
            Return verDatabase
        Finally
            objDataReader = Nothing
            objDataAccess.Close()
            objDataAccess = Nothing
        End Try

        Return verDatabase
    End Function

    Public Shared Function DatabaseVersionIsOld() As Boolean
        Dim objDataAccess As New DataAccess(frmMain.objCulture.DatabaseConnString)
        Dim objDataReader As OleDb.OleDbDataReader
        Dim bOutOfDate As Boolean = True
        objDataAccess.SQL = "SELECT VersionNum FROM VERSION"

        Try
            objDataReader = objDataAccess.blnExecuteSQL(True)
            If objDataReader Is Nothing Then Return True
            Do While objDataReader.Read
                If IsDBNull(objDataReader.Item("VersionNum")) Then
                    bOutOfDate = True
                Else
                    Dim verDatabase As New System.Version(CType(objDataReader.Item("VersionNum"), String))
                    If verDatabase < My.Application.Info.Version Then
                        bOutOfDate = True
                    Else
                        bOutOfDate = False
                    End If
                End If
            Loop
        Catch objExc As Exception
            'may get unique constraint error if MULTI INDICATOR is on
            'can't tell database version before they have updated/synchronized!
            Return True
        Finally
            objDataReader = Nothing
            objDataAccess.Close()
            objDataAccess = Nothing
        End Try

        Return bOutOfDate
    End Function

    Public Shared Sub ConvertClientHomePhotosToListingPhotos()
        Dim verDatabase As System.Version = GetDatabaseVersion()
        If Not verDatabase Is Nothing AndAlso verDatabase >= New System.Version("1.0.57.0") Then Exit Sub

        Dim objDataAccess As New DataAccess(frmMain.objCulture.DatabaseConnString)
        ' The first connection stays held by the open reader. The second object only supplies the
        ' connection string and error display to ExecuteParameterizedSQL, which opens its own
        ' connection for each insert.
        Dim objDataAccess2 As New DataAccess(frmMain.objCulture.DatabaseConnString)
        Dim objDataReader As OleDb.OleDbDataReader
        Dim strListingID As String = ""

        ' Not quiet, so a missing source table shows an error box, and the method then exits on
        ' the Nothing check.
        objDataReader = objDataAccess.blnExecuteSQL("SELECT * FROM CLIENT_HOMEPHOTOS")
        If objDataReader Is Nothing Then Exit Sub

        Do While objDataReader.Read
            ' Finds the CUSTOMER_HOME ID whose CUSTOMERID equals this row's ClientID; the value is
            ' placed inside double quotes in the where text.
            strListingID = CType(Culture.GetTextField("CUSTOMER_HOME", "ID", "CUSTOMERID = """ & objDataReader.Item("ClientID") & """", frmMain.objCulture.DatabaseConnString, "", ""), String)
            ' OleDb binds "?" placeholders by position, so the values must follow the column
            ' order: photo ID, listing ID, image path.
            ExecuteParameterizedSQL(objDataAccess2, "INSERT INTO LISTING_HOMEPHOTOS (ID, LISTINGID, IMAGEFILEPATH) VALUES (?, ?, ?)", _
                                    objDataReader.Item("ID"), strListingID, objDataReader.Item("ImageFilePath"))
        Loop

        ' Cleanup runs only on the normal path; an exception inside the loop skips it.
        objDataAccess2.Close()
        objDataAccess2 = Nothing
        objDataReader.Close()
        objDataAccess.Close()

        objDataReader = Nothing
        objDataAccess = Nothing
    End Sub

    Public Shared Sub ConvertClientCommissionToListingCommission()
        Dim verDatabase As System.Version = GetDatabaseVersion()
        ' Same version gate as the photo conversion; both run or skip together.
        If Not verDatabase Is Nothing AndAlso verDatabase >= New System.Version("1.0.57.0") Then Exit Sub

        Dim objDataAccess As New DataAccess(frmMain.objCulture.DatabaseConnString)
        Dim objDataAccess2 As New DataAccess(frmMain.objCulture.DatabaseConnString)
        Dim objDataReader As OleDb.OleDbDataReader
        Dim strListingID As String = ""
        Dim sbSQL As New System.Text.StringBuilder

        objDataReader = objDataAccess.blnExecuteSQL("SELECT * FROM CLIENT_COMMISSION")
        If objDataReader Is Nothing Then Exit Sub

        Do While objDataReader.Read
            strListingID = CType(Culture.GetTextField("CUSTOMER_HOME", "ID", "CUSTOMERID = """ & objDataReader.Item("ClientID") & """", frmMain.objCulture.DatabaseConnString, "", ""), String)
            ' Setting Length to zero empties the builder so each row starts a new statement.
            sbSQL.Length = 0
            sbSQL.Append("INSERT INTO LISTING_COMMISSION (ID, LISTINGID, ISTIERED, ISFIXEDRATE, ISFLATFEE, Tier1Ceiling, Tier1Rate, Tier2Rate, FixedRate, FlatFee, CurrencyFlat, CurrencyTiered) ")
            sbSQL.Append("VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)")
            ' Twelve placeholders and twelve values, in the column order of the INSERT; the
            ' listing ID replaces the client ID in second place.
            ExecuteParameterizedSQL(objDataAccess2, sbSQL.ToString, _
                                    objDataReader.Item("ID"), strListingID, objDataReader.Item("IsTiered"), _
                                    objDataReader.Item("IsFixedRate"), objDataReader.Item("IsFlatFee"), _
                                    objDataReader.Item("Tier1Ceiling"), objDataReader.Item("Tier1Rate"), _
                                    objDataReader.Item("Tier2Rate"), objDataReader.Item("FixedRate"), _
                                    objDataReader.Item("FlatFee"), objDataReader.Item("CurrencyFlat"), _
                                    objDataReader.Item("CurrencyTiered"))
        Loop

        objDataAccess2.Close()
        objDataAccess2 = Nothing
        objDataReader.Close()
        objDataAccess.Close()

        objDataReader = Nothing
        objDataAccess = Nothing
    End Sub

    ''' <summary>
    ''' Each call opens and disposes its own connection through Using, even when the command fails.
    ''' </summary>
    Private Shared Sub ExecuteParameterizedSQL(ByVal arg_objDataAccess As DataAccess, ByVal arg_strSQL As String, ByVal ParamArray arg_objValues() As Object)
        Using objConnection As New OleDb.OleDbConnection(arg_objDataAccess.DBConnString)
            Using objCommand As New OleDb.OleDbCommand(arg_strSQL, objConnection)
                For Each objValue As Object In arg_objValues
                    ' Nothing becomes DBNull.Value so the column receives a database null. All
                    ' parameters share the name "?" because OleDb matches them by position only.
                    objCommand.Parameters.AddWithValue("?", If(objValue Is Nothing, DBNull.Value, objValue))
                Next
                Try
                    objConnection.Open()
                    objCommand.ExecuteNonQuery()
                Catch ex As Exception
                    ' Only a message box is shown and the exception is not rethrown, so a failing
                    ' row does not stop the calling loop.
                    arg_objDataAccess.ThrowErrorMessage(ex, 9999, "ExecuteSQL Error", MessageBoxIcon.Error)
                End Try
            End Using
        End Using
    End Sub
End Class
