Option Explicit On 

Imports DorvaTor.CustomFieldEntry
Imports DorvaTor.Defaults
Imports System.Data.OleDb

''' <summary>
''' Client records in the CUSTOMER table. The shared helpers query by client ID, either through a
''' new DataAccess on frmMain.objCulture's connection or through Culture lookups.
''' </summary>
Public Class Client
    Inherits BusinessObject

    ' The name of the database table corresponding to this object
    Private Const TABLENAME As String = "CUSTOMER"

#Region " Properties "

#End Region

#Region " Methods "

    Public Sub New(ByRef argCulture As Culture)
        ' The connection comes from the application-wide frmMain.objCulture, not from argCulture,
        ' though argCulture is still stored as CultureObject. The 30 columns set next fix the
        ' order Save's ValueList must follow, and they are the only columns CopyRow carries over.
        MyBase.New(argCulture, TABLENAME, frmMain.objCulture.DatabaseConnString)
        'Column list for save and update
        ColumnList = "FirstName,LastName,TypeID,Address1,Address2,City,CountryID,ProvStateID,PostCode,Telephone,DateOfBirth,EmailAddress,ClientNum," & _
                      "PayFrequencyID,Salary,Cellular,CreateDate,LastUpdatedUser,LastUpdatedDate,CreateUser,TelephoneMask,CellularMask,PostCodeMask," & _
                      "UseCustomCommissionPurchase,HotProspect,ActiveFlag,FaxNumber,FaxMask,EmployerCompany,SharingStatus"
    End Sub

    'Returns the value as a double-quoted SQL string literal
    Private Shared Function SqlString(ByVal value As String) As String
        ' Repeated here because the base class helper is private; it quotes and doubles quotes the
        ' same way.
        Return """" & If(value, String.Empty).Replace("""", """""") & """"
    End Function

    Public Shared Function GetOnProjectStatus(ByVal ProjectDataConnString As String, ByVal ClientID As String) As Boolean
        ' A client counts as on a project when CLIENTS_ON_PROJECT has a row with its ID, i.e. the
        ' lookup returns a non-empty string.
        Dim strReturn As String = Culture.GetTextField("CLIENTS_ON_PROJECT", "ID", "ID=" & SqlString(ClientID), ProjectDataConnString, "", "")
        If strReturn = "" Then
            Return False
        End If
        Return True
    End Function

    Public Shared Function GetClientFirst_LastNameFromID(ByVal DataConnString As String, ByVal ClientID As String) As String
        ' The join is done in SQL with & and aliased CName, which is the field read back;
        ' FirstName Ann and LastName Lee give "Ann Lee".
        Return Culture.GetTextField(TABLENAME, "FirstName & ' ' & LastName As CName", "ID = " & SqlString(ClientID), DataConnString, "CName", "")
    End Function

    Public Shared Function GetClientLast_comma_FirstFromID(ByVal DataConnString As String, ByVal ClientID As String) As String
        ' Same pattern with a comma; Ann Lee gives "Lee, Ann".
        Return Culture.GetTextField(TABLENAME, "LastName & ', ' & FirstName as CName", "ID = " & SqlString(ClientID), DataConnString, "CName", "")
    End Function

    Public Shared Sub RecordHistoryItem(ByVal argClientID As String, _
                                        ByVal argDescription As String, _
                                        ByVal argActionType As Enumerations.ClientHistoryActions)

        'Record History item
        Dim clsHistoryItem As New HistoryItem(frmMain.objCulture, Enumerations.HistoryItemType.ClientHistoryItem, argClientID, argDescription)
        ' The entry is stamped with the local time of the call before it is recorded.
        clsHistoryItem.EntryDate = Now
        clsHistoryItem.ClientHistoryAction = argActionType
        clsHistoryItem.RecordItem("")

    End Sub

    ''' <summary>
    ''' Copy a client.
    ''' </summary>
    '''  
    Public Overrides Sub CopyRow()
        ' Delegates to the base: the row is copied under a new GUID with the ColumnList columns,
        ' and ObjectID then refers to the copy.
        MyBase.CopyRow()
    End Sub


    '''<summary>Gets weighted total expenses from all expense entries, given a client id</summary>
    Public Shared Function GetExpensesForClient(ByVal ObjectID As String _
                                                  , ByVal ForSpecificCommissionType As Enumerations.CommissionOnWhat) As Double
        Dim da As DataAccess = New DataAccess(frmMain.objCulture.DatabaseConnString)
        Dim strSQL As String
        Dim rdr As System.Data.OleDb.OleDbDataReader
        Dim dblTotal As Double = 0.0

        strSQL = ""

        ' SUM returns a single row, which is NULL when no expenses match, leaving the total at
        ' 0.0.
        strSQL = "SELECT Sum(ACCOUNTINGENTRY_EXPENSE.Amount) AS SumOfAmount FROM ACCOUNTINGENTRY_EXPENSE WHERE ACCOUNTINGENTRY_EXPENSE.ClientID=" & SqlString(ObjectID)
        ' Sale, Purchase and Listing narrow the sum to the effort ID looked up by that name;
        ' AllOrNotApplicable adds no filter and sums every expense of the client.
        Select Case ForSpecificCommissionType
            Case Enumerations.CommissionOnWhat.Sale
                strSQL = strSQL & " AND ACCOUNTINGENTRY_EXPENSE.ExpenseEffortID = " & SqlString(ExpenseLedgerEntry.GetExpenseEffortID("Sale"))
            Case Enumerations.CommissionOnWhat.Purchase
                strSQL = strSQL & " AND ACCOUNTINGENTRY_EXPENSE.ExpenseEffortID = " & SqlString(ExpenseLedgerEntry.GetExpenseEffortID("Purchase"))
            Case Enumerations.CommissionOnWhat.Listing
                strSQL = strSQL & " AND ACCOUNTINGENTRY_EXPENSE.ExpenseEffortID = " & SqlString(ExpenseLedgerEntry.GetExpenseEffortID("Listing"))
            Case Enumerations.CommissionOnWhat.AllOrNotApplicable
        End Select
        rdr = da.blnExecuteSQL(strSQL, False)
        ' Only the first row is read; either branch leaves the loop.
        Do While rdr.Read
            If IsDBNull(rdr("SumOfAmount")) Then
                Exit Do
            Else
                dblTotal = CDbl(rdr("SumOfAmount"))
                Exit Do
            End If
        Loop
        rdr.Close()
        da.Close()

        Return dblTotal
    End Function

    Public Shared Function GetFeatureSheetPhotos(ByVal argClientID As String) As String()

        Dim da As DataAccess = New DataAccess(frmMain.objCulture.DatabaseConnString)
        Dim rdr As System.Data.OleDb.OleDbDataReader
        ' Four fixed slots, all preset to "" so that missing photos come back as empty strings;
        ' TOP 4 caps the rows to match.
        Dim arrImageListing(3) As String
        Dim intImageCount As Integer

        arrImageListing(0) = ""
        arrImageListing(1) = ""
        arrImageListing(2) = ""
        arrImageListing(3) = ""

        intImageCount = 0

        rdr = da.blnExecuteSQL("SELECT TOP 4 CLIENT_HOMEPHOTOS.ImageFilePath " & _
                               "FROM(CLIENT_HOMEPHOTOS) WHERE CLIENT_HOMEPHOTOS.ClientID=" & SqlString(argClientID), False)
        Do While rdr.Read
            ' With two photos, slots 0 and 1 get their paths and slots 2 and 3 stay "".
            arrImageListing(intImageCount) = rdr("ImageFilePath").ToString
            intImageCount += 1
        Loop
        rdr.Close()
        da.Close()
        Return arrImageListing
    End Function
    Public Shared Function GetFeatureSheetListingPhotos(ByVal argListingID As String) As String()

        Dim da As DataAccess = New DataAccess(frmMain.objCulture.DatabaseConnString)
        Dim rdr As System.Data.OleDb.OleDbDataReader
        Dim arrImageListing(3) As String
        Dim intImageCount As Integer

        arrImageListing(0) = ""
        arrImageListing(1) = ""
        arrImageListing(2) = ""
        arrImageListing(3) = ""

        intImageCount = 0

        ' Same as GetFeatureSheetPhotos, but for listing photos matched by ListingId.
        rdr = da.blnExecuteSQL("SELECT TOP 4 LISTING_HOMEPHOTOS.ImageFilePath " & _
                               "FROM(LISTING_HOMEPHOTOS) WHERE LISTING_HOMEPHOTOS.ListingId=" & SqlString(argListingID), False)
        Do While rdr.Read
            arrImageListing(intImageCount) = rdr("ImageFilePath").ToString
            intImageCount += 1
        Loop
        rdr.Close()
        da.Close()
        Return arrImageListing
    End Function

    'returns True if user over Client # limit
    Public Shared Function CheckIfOverClientLimit() As Boolean

        'if this is a trial version, check if over limit
        With frmMain.objCulture
            ' Only trial versions are checked; a full version returns False without a message.
            If .VersionInfo.IsVersionTrial Then
                If Culture.NowAtClientBoundary(frmMain.objCulture) Then
                    Dim strClient As String
                    ' Wording is singular only when the limit is exactly 1.
                    If .VersionInfo.MaxClients = 1 Then
                        strClient = "client"
                    Else
                        strClient = "clients"
                    End If
                    MessageBox.Show("You are running a " & .VersionInfo.Description & " version of DorvaTor Accelerator. This version is limited to " & .VersionInfo.MaxClients & " " & strClient & ". Please upgrade your copy of DorvaTor to add additional Clients.", "Upgrade DorvaTor Accelerator", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return True
                Else
                    Return False
                End If
            Else 'full version no check - return False
                Return False
            End If
        End With
    End Function


#Region " Client Grouping "

    Public Shared Sub AssignToGroup(ByVal GroupID As String _
                                        , ByVal ClientIDsCommaSepList As String)

        Dim da As DataAccess = New DataAccess(frmMain.objCulture.DatabaseConnString)

        ' ClientIDsCommaSepList goes unquoted inside IN (...), so each entry must already be a
        ' quoted literal. GroupID is overwritten with this single ID, not appended.
        da.blnExecuteSQL("UPDATE CUSTOMER SET GroupID = " & SqlString(GroupID) & " WHERE ID IN (" & ClientIDsCommaSepList & ")", False)
        da.Close()
        da = Nothing
    End Sub


    'Given a comma separated list of group names, returns a pipe separated list of group IDs
    Public Shared Function GetGroupIDsFromGroupNames(ByVal GroupNamesCSV As String) As String
        Dim arrGroupNames() As String
        Dim strReturn As String = ""

        ' Split on commas without trimming, so "A, B" looks up " B"; each name costs one
        ' CLIENTGROUPS lookup.
        arrGroupNames = GroupNamesCSV.Split(CChar(","))
        For Each strName As String In arrGroupNames
            strReturn = strReturn & Culture.GetTextField("CLIENTGROUPS", "ID", "GroupName=" & SqlString(strName), frmMain.objCulture.DatabaseConnString, "", "") & "|"
        Next
        strReturn = strReturn.Trim()
        ' "A,B" builds "id1|id2|" and ends as "id1|id2". A name not found adds an empty segment;
        ' trailing ones go with TrimEnd, so "A,Missing" gives "id1".
        strReturn = strReturn.TrimEnd("|"c)
        Return strReturn
    End Function 'GetGroupIDsFromGroupNames

    'returns an array of group IDs that the client is assigned to
    Public Shared Function GetGroupIDs(ByVal ClientID As String) As String()
        Dim da As DataAccess = New DataAccess(frmMain.objCulture.DatabaseConnString)
        ' GroupID holds a pipe-separated list of group IDs for the client.
        Dim rdr As System.Data.OleDb.OleDbDataReader = da.blnExecuteSQL("SELECT GroupID FROM CUSTOMER WHERE CUSTOMER.ID = " & SqlString(ClientID), False)

        ' Starts empty, so an unknown client or a NULL or "" GroupID returns a zero-length array;
        ' otherwise the value is split on "|".
        Dim arrGroupIDs() As String = New String() {}

        Do While rdr.Read
            If Not IsDBNull(rdr("GroupID")) Then
                If rdr("GroupID") <> "" Then
                    arrGroupIDs = Split(CStr(rdr("GroupID")), "|")
                End If
            End If
        Loop

        rdr.Close()
        rdr = Nothing
        da.Close()
        da = Nothing
        Return arrGroupIDs
    End Function

    Public Shared Function GetGroupAssignmentsFromGroupIDs(ByVal GroupIDsString As String) As String
        Dim strReturn As String = ""

        ' Empty input returns "" without querying.
        If GroupIDsString = "" Then Return ""

        Dim arrGroupNames() As String = Split(GroupIDsString, "|")
        For Each strID As String In arrGroupNames
            strReturn = strReturn & Culture.GetTextField("CLIENTGROUPS", "GroupName", "ID = " & SqlString(strID), frmMain.objCulture.DatabaseConnString, "", "") & ", "
        Next
        ' Trim has to come first to drop the trailing space so TrimEnd can reach the last comma:
        ' "N1, N2, " becomes "N1, N2," and then "N1, N2".
        strReturn = strReturn.Trim()
        strReturn = strReturn.TrimEnd(","c)
        Return strReturn
    End Function

    'Given a client ID, returns a comma separated list of group names to which client belongs
    Public Shared Function GetGroupAssignments(ByVal ClientID As String) As String
        Dim strReturn As String = ""
        ' Uses GetGroupIDs, then joins the names the same way as GetGroupAssignmentsFromGroupIDs;
        ' a client with no groups yields "".
        Dim arrGroupIDs() As String = GetGroupIDs(ClientID)

        For Each strID As String In arrGroupIDs
            strReturn = strReturn & Culture.GetTextField("CLIENTGROUPS", "GroupName", "ID = " & SqlString(strID), frmMain.objCulture.DatabaseConnString, "", "") & ", "
        Next
        strReturn = strReturn.Trim()
        strReturn = strReturn.TrimEnd(","c)
        Return strReturn
    End Function

    Public Shared Sub DuplicateStandardFees(ByVal ClientID As String)
        ' Client_Purchase is used both to build the fee object and as the type duplicated for the
        ' client.
        Dim clsStandardFee As New StandardFee(frmMain.objCulture, Enumerations.FeeType.Client_Purchase)
        clsStandardFee.DuplicateStandardFees(ClientID, Enumerations.FeeType.Client_Purchase)
    End Sub

#End Region

    'Used by maintenance to fix postCodeMask in database
    Public Shared Function DeterminePostCodeMask(ByVal argCountry As String) As String

        ' Matched after upper-casing, so "usa" hits the first case. Only the listed spellings
        ' match; e.g. "U.S.A." with a trailing dot returns "". A Nothing argument throws on
        ' ToUpper.
        Select Case argCountry.ToUpper()
            Case "UNITED STATES", "US", "USA", "UNITED STATES OF AMERICA", "U.S.", "U.S.A"
                Return "#####"
            Case "CANADA", "CAN", "CDN"
                Return "L0L 0L0"
            Case Else
                Return ""
        End Select
    End Function

#End Region


End Class
