' Shared helpers for clients in the CUSTOMER table. The constructor sets up a business object over
' the client columns, and the shared functions look up names, groups, expenses, photos and project
' status by client ID, either through Culture.GetTextField or through a DataAccess reader. Each ID
' or name built into SQL text is wrapped in double quotes, with any embedded double quotes
' doubled. Group membership lives in CUSTOMER.GroupID as a pipe-delimited ID list: GetGroupIDs
' splits that list, and the name lookups turn the IDs into comma-separated text.
Imports System.Data.OleDb

Public Class ClientORIG
	Inherits BusinessObject

	Private Const TABLENAME As String = "CUSTOMER"


#Region " Constructors and Destructors "

	Public Sub New(ByRef argCulture As Culture)
		' Passes argCulture to the base but takes the connection string from frmMain.objCulture,
		' so the database used is the global culture's, not the argument's.
		MyBase.New(argCulture, TABLENAME, frmMain.objCulture.DatabaseConnString)

		Me.ColumnList = "FirstName,LastName,TypeID,Address1,Address2,City,CountryID,ProvStateID,PostCode,Telephone," & _
			"DateOfBirth,EmailAddress,ClientNum,PayFrequencyID,Salary,Cellular,CreateDate,LastUpdatedUser,LastUpdatedDate," & _
			"CreateUser,TelephoneMask,CellularMask,PostCodeMask,UseCustomCommission,UseCustomCommissionPurchase,HotProspect,ActiveFlag,FaxNumber,FaxMask,EmployerCompany"

	End Sub 'New

#End Region

#Region " Retrieval "

#End Region

#Region "Validation"

#End Region


   ''' <summary>
   ''' Looks in CLIENTS_ON_PROJECT in the project database, not the main one, and returns True when
   ''' a row has this ID; an empty lookup result counts as not on the project.
   ''' </summary>
   Public Shared Function GetOnProjectStatus(ByVal ProjectDataConnString As String, ByVal ClientID As String) As Boolean
     If Culture.GetTextField("CLIENTS_ON_PROJECT", "ID", "ID=""" & Replace(ClientID, """", """""") & """", ProjectDataConnString, "", "") = "" Then Return False
     Return True
   End Function

   Public Shared Function GetClientFirst_LastNameFromID(ByVal DataConnString As String, ByVal ClientID As String) As String
     ' The select text is a Jet expression that joins first and last name with a space under the
     ' alias CName, and CName is the field read back, so first X and last Y give "X Y".
     Return Culture.GetTextField(TABLENAME, "FirstName & ' ' & LastName As CName", "ID = """ & Replace(ClientID, """", """""") & """", DataConnString, "CName", "")
   End Function

   Public Shared Function GetClientLast_comma_FirstFromID(ByVal DataConnString As String, ByVal ClientID As String) As String
     ' Same lookup with a comma-space order, so first X and last Y give "Y, X".
     Return Culture.GetTextField(TABLENAME, "LastName & ', ' & FirstName as CName", "ID = """ & Replace(ClientID, """", """""") & """", DataConnString, "CName", "")
   End Function

   'RecordHistoryItem held here, not in individual client classes because so that we can call from Orphan config Settle object
   Public Shared Sub RecordHistoryItem(ByVal argClientID As String, ByVal argDescription As String, ByVal argActionType As Enumerations.ClientHistoryActions)
     Dim objHistoryItem As HistoryItem = New HistoryItem(frmMain.objCulture, Enumerations.HistoryItemType.ClientHistoryItem, argClientID, argDescription)
     ' Stamps the entry with the current local time before RecordItem writes it.
     objHistoryItem.EntryDate = Now
     objHistoryItem.ClientHistoryAction = argActionType
     objHistoryItem.RecordItem("")
   End Sub

   ''' <summary>
   ''' Sums the expense amounts for one client, narrowed to the Sale, Purchase or Listing
   ''' expense-effort ID; AllOrNotApplicable adds no filter, so every expense for the client is
   ''' summed.
   ''' </summary>
   Public Shared Function GetExpensesForClient(ByVal ObjectID As String, ByVal ForSpecificCommissionType As Enumerations.CommissionOnWhat) As Double
     Dim objDA As DataAccess = New DataAccess(frmMain.objCulture.DatabaseConnString)
     Dim objReader As OleDb.OleDbDataReader
     Dim G As Double = 0
     Dim SQL As String = ""
     SQL = "SELECT Sum(ACCOUNTINGENTRY_EXPENSE.Amount) AS SumOfAmount FROM ACCOUNTINGENTRY_EXPENSE WHERE ACCOUNTINGENTRY_EXPENSE.ClientID=""" & Replace(ObjectID, """", """""") & """"
     Select Case ForSpecificCommissionType
       Case Enumerations.CommissionOnWhat.Sale
         SQL &= " AND ACCOUNTINGENTRY_EXPENSE.ExpenseEffortID = """ & ExpenseLedgerEntry.GetExpenseEffortID("Sale") & """"
       Case Enumerations.CommissionOnWhat.Purchase
         SQL &= " AND ACCOUNTINGENTRY_EXPENSE.ExpenseEffortID = """ & ExpenseLedgerEntry.GetExpenseEffortID("Purchase") & """"
       Case Enumerations.CommissionOnWhat.Listing
         SQL &= " AND ACCOUNTINGENTRY_EXPENSE.ExpenseEffortID = """ & ExpenseLedgerEntry.GetExpenseEffortID("Listing") & """"
       Case Enumerations.CommissionOnWhat.AllOrNotApplicable
         'do nothing.....
     End Select

     objReader = objDA.blnExecuteSQL(SQL, False)
     ' The SUM query yields a single row, so only the first read matters; SUM is NULL when no
     ' expenses match, which leaves G at 0.
     Do While objReader.Read()
       If IsDBNull(objReader("SumOfAmount")) Then Exit Do
       G = CDbl(objReader("SumOfAmount"))
       Exit Do
     Loop
     objReader.Close()
     objReader = Nothing
     objDA.Close()
     objDA = Nothing
     Return G
   End Function

   ''' <summary>
   ''' Always returns a four-slot array: found image paths fill it from index 0 and the remaining
   ''' slots stay as empty strings, so two photos give path1, path2, "", "".
   ''' </summary>
   Public Shared Function GetFeatureSheetPhotos(ByVal argClientID As String) As String()
     Dim objDA As DataAccess = New DataAccess(frmMain.objCulture.DatabaseConnString)
     Dim objReader As OleDbDataReader
     Dim strArrResults(3) As String
     Dim intCount As Integer = 0
     strArrResults(0) = ""
     strArrResults(1) = ""
     strArrResults(2) = ""
     strArrResults(3) = ""

     objReader = objDA.blnExecuteSQL("SELECT TOP 4 CLIENT_HOMEPHOTOS.ImageFilePath FROM(CLIENT_HOMEPHOTOS) WHERE CLIENT_HOMEPHOTOS.ClientID=""" & Replace(argClientID, """", """""") & """", False)
     Do While objReader.Read()
       strArrResults(intCount) = objReader("ImageFilePath").ToString
       intCount += 1
     Loop
     objReader.Close()
     objReader = Nothing
     objDA.Close()
     objDA = Nothing

     Return strArrResults
   End Function

   ''' <summary>
   ''' Shows the upgrade message and returns True only for a trial version that is at its client
   ''' boundary; every other case returns False without a message.
   ''' </summary>
   Public Shared Function CheckIfOverClientLimit() As Boolean
     Dim strOfferClientOrClients As String = ""
     If frmMain.objCulture.VersionInfo.IsVersionTrial = True Then
       If Culture.NowAtClientBoundary(frmMain.objCulture) Then
         ' Uses the singular word "client" only when the limit is exactly one.
         If Not (frmMain.objCulture.VersionInfo.MaxClients = 1) Then
           strOfferClientOrClients = "clients"
         Else
           strOfferClientOrClients = "client"
         End If
         MessageBox.Show("You are running a " & frmMain.objCulture.VersionInfo.Description & " version of DorvaTor Accelerator. This version is limited to " & frmMain.objCulture.VersionInfo.MaxClients & " " & strOfferClientOrClients & ". Please upgrade your copy of DorvaTor to add additional Clients.", "Upgrade DorvaTor Accelerator", MessageBoxButtons.OK, MessageBoxIcon.Information)
         Return True
       Else
         Return False
       End If
     Else
       Return False
     End If 'is version trial
   End Function

 Public Shared Sub AssignToGroup(ByVal GroupID As String, ByVal ClientIDsCommaSepList As String)
   'Can handle assignment of 1 to list of Clients to ONE group at a time.
   Dim objDA As DataAccess = New DataAccess(frmMain.objCulture.DatabaseConnString)
   ' Overwrites each listed client's whole GroupID with this single group, which replaces any
   ' pipe-delimited list that client already had.
   objDA.blnExecuteSQL("UPDATE CUSTOMER SET GroupID = """ & Replace(GroupID, """", """""") & """ WHERE ID IN (" & QuoteIDList(ClientIDsCommaSepList) & ")", False)
   objDA.Close()
   objDA = Nothing
 End Sub

 ''' <summary>
 ''' Rebuilds a comma-separated ID list as double-quoted SQL literals. Each item is trimmed, one
 ''' surrounding pair of double or single quotes is removed with its doubled inner quotes undone,
 ''' and the item is re-quoted with inner double quotes doubled. For example, 5, "7", '8' becomes
 ''' "5","7","8".
 ''' </summary>
 Private Shared Function QuoteIDList(ByVal IDsCommaSepList As String) As String
   Dim strResult As String = ""
   Dim strItem As String
   For Each strRaw As String In IDsCommaSepList.Split(CChar(","))
     strItem = strRaw.Trim
     If strItem.Length >= 2 AndAlso strItem.StartsWith("""") AndAlso strItem.EndsWith("""") Then
       strItem = Replace(strItem.Substring(1, strItem.Length - 2), """""", """")
     ElseIf strItem.Length >= 2 AndAlso strItem.StartsWith("'") AndAlso strItem.EndsWith("'") Then
       strItem = Replace(strItem.Substring(1, strItem.Length - 2), "''", "'")
     End If
     If strResult <> "" Then strResult &= ","
     strResult &= """" & Replace(strItem, """", """""") & """"
   Next
   Return strResult
 End Function

 ''' <summary>
 ''' Looks up each comma-separated group name in CLIENTGROUPS and joins the IDs with pipes; names
 ''' are not trimmed, so a space after a comma is part of the name searched.
 ''' </summary>
 Public Shared Function GetGroupIDsFromGroupNames(ByVal GroupNamesCSV As String) As String
   'returns pipe delimited group IDs
   Dim arrTemp() As String
   Dim strGroupList As String = ""
   Dim strG As String
   arrTemp = GroupNamesCSV.Split(CChar(","))
   For Each strG In arrTemp
     strGroupList &= Culture.GetTextField("CLIENTGROUPS", "ID", "GroupName=""" & Replace(strG, """", """""") & """", frmMain.objCulture.DatabaseConnString, "", "") & "|"
   Next
   strGroupList = strGroupList.Trim
   ' TrimEnd removes every trailing pipe, not just the last one, so "1|2|" becomes "1|2" and any
   ' empty IDs at the end vanish too.
   strGroupList = strGroupList.TrimEnd(CChar("|"))
   Return strGroupList
 End Function

 Public Shared Function GetGroupIDs(ByVal ClientID As String) As String()
   Dim arrGroups() As String
   Dim objDA As DataAccess = New DataAccess(frmMain.objCulture.DatabaseConnString)
   Dim objR As OleDbDataReader = objDA.blnExecuteSQL("SELECT GroupID FROM CUSTOMER WHERE CUSTOMER.ID = """ & Replace(ClientID, """", """""") & """", False)

   ' Starts as a zero-length array, so a missing row or an empty GroupID yields no items rather
   ' than Nothing.
   ReDim arrGroups(-1)
   ' If several rows matched, only the last non-empty GroupID would be kept, since each one
   ' replaces the array.
   Do While objR.Read
     If Not IsDBNull(objR("GroupID")) Then
       If objR("GroupID") <> "" Then
         'could be delim string, shouldn't be arry
         arrGroups = Split(objR("GroupID"), "|")
       End If
     End If
   Loop
   objR.Close()
   objR = Nothing
   objDA.Close()
   objDA = Nothing

   Return arrGroups
 End Function

 ''' <summary>
 ''' Turns a pipe-delimited ID list into comma-separated group names, so "1|2" with names N1 and N2
 ''' gives "N1, N2"; an empty input returns "" before any lookup.
 ''' </summary>
 Public Shared Function GetGroupAssignmentsFromGroupIDs(ByVal GroupIDsString As String) As String
   Dim strGroupsString As String = ""
   Dim strGroup As String
   If GroupIDsString = "" Then Return ""
   For Each strGroup In Split(GroupIDsString, "|")
     strGroupsString &= Culture.GetTextField("CLIENTGROUPS", "GroupName", "ID = """ & Replace(strGroup, """", """""") & """", frmMain.objCulture.DatabaseConnString, "", "") & ", "
   Next
   ' Trim drops the space of the final ", " separator and TrimEnd then drops its comma.
   strGroupsString = strGroupsString.Trim
   strGroupsString = strGroupsString.TrimEnd(CChar(","))
   Return strGroupsString
 End Function

 Public Shared Function GetGroupAssignments(ByVal ClientID As String) As String
   Dim strGroupsString As String = ""
   Dim strGroup As String
   ' The IDs come from the client's stored GroupID via GetGroupIDs; an empty array skips the loop
   ' and returns "".
   For Each strGroup In GetGroupIDs(ClientID)
     strGroupsString &= Culture.GetTextField("CLIENTGROUPS", "GroupName", "ID = """ & Replace(strGroup, """", """""") & """", frmMain.objCulture.DatabaseConnString, "", "") & ", "
   Next
   strGroupsString = strGroupsString.Trim
   strGroupsString = strGroupsString.TrimEnd(CChar(","))
   Return strGroupsString
 End Function

 ''' <summary>
 ''' Matches common spellings of the United States and Canada without regard to case and returns
 ''' that country's mask; any other country gets an empty mask.
 ''' </summary>
 Public Shared Function DeterminePostCodeMask(ByVal argCountry As String) As String
   Dim strCountry As String = argCountry.ToUpper
   If strCountry = "UNITED STATES" Or _
      strCountry = "US" Or _
      strCountry = "USA" Or _
      strCountry = "UNITED STATES OF AMERICA" Or _
      strCountry = "U.S." Or _
      strCountry = "U.S.A" Then Return "#####"
   If strCountry = "CANADA" Or _
   strCountry = "CAN" Or _
   strCountry = "CDN" Then Return "L0L 0L0"
   Return ""
 End Function


 End Class
