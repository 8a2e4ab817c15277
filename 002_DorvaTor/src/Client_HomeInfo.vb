' Maps a client's home and listing details to CUSTOMER_HOME through the business-object base class
' and adds raw-SQL helpers. CopyListings duplicates every listing of one client under another. It
' reads source IDs on its own connection while each copy is inserted through the base class's
' DataAccObject. The shared functions total money for one listing: expenses from
' ACCOUNTINGENTRY_EXPENSE, optionally limited to one kind of effort, and listing fees from
' LISTINGFEES as flat amounts plus percentages of a gross commission. Each shared function opens
' and closes its own DataAccess, so no instance is needed.
Option Explicit On

Imports System.Text
Imports System.Data.OleDb

Public Class Client_HomeInfo
    Inherits DorvaTor.BusinessObject

    Private Const TABLENAME As String = "CUSTOMER_HOME"

    ''' <summary>
    ''' Create a DataObject for Home Info
    ''' </summary>
    ''' <param name="argCulture"></param>
    ''' <remarks></remarks>
    Public Sub New(ByRef argCulture As Culture)
        MyBase.New(argCulture, TABLENAME, frmMain.objCulture.DatabaseConnString)
        ' CopyListings depends on this order. CustomerID must stay first to receive the
        ' destination client ID, and its SELECT lists the remaining columns in the same order, so
        ' any change here has to be made there as well.
        MyBase.ColumnList = _
            "CustomerID," & _
            "RegionID," & _
            "NeighbourhoodID," & _
            "HomeStyleID," & _
            "YearBuilt," & _
            "SquareFootage," & _
            "NumBedrooms," & _
            "NumFullBath," & _
            "NumHalfBath," & _
            "HeatTypeID," & _
            "ACTypeID," & _
            "BasementTypeID," & _
            "ParkingTypeID," & _
            "Condition," & _
            "PrimaryResidence," & _
            "LegalRelationshipID," & _
            "PlanningToSell," & _
            "MovingTo," & _
            "CurrentlyListed," & _
            "HomeListingDate," & _
            "HomeSaleDate," & _
            "HomeSalePrice," & _
            "LotSize," & _
            "PropertyTypeID," & _
            "MLSNumbers," & _
            "HomeSaleNotes," & _
            "CurrentlySold," & _
            "IsDoubleEnded," & _
            "DoubleEndedClientID," & _
            "ListingPrice," & _
            "RealRemindListingDate," & _
            "RealRemindSaleDate," & _
            "RealRemindPossessionDate," & _
            "PossessionDate," & _
            "ListingExpiryDate," & _
            "UseCustomCommission," & _
            "Address," & _
            "ProvStateID," & _
            "City," & _
            "PostCode," & _
            "PostCodeMask," & _
            "NextOpenHouseTaskID," & _
            "NextShowingTaskID," & _
            "CountryID," & _
            "OverrideStandardFees"

    End Sub

    ''' <summary>
    ''' Each source listing gets a new GUID ID and has its CustomerID replaced by DestClientID; all
    ''' other columns are copied unchanged. A source client with no listings leaves the table as it
    ''' was. The inserts are separate statements, so rows copied before a failure remain.
    ''' </summary>
    Public Sub CopyListings(ByVal SourceClientID As String, ByVal DestClientID As String)
        Dim dao As DataAccess
        Dim strOldID As String = ""
        Dim strNewID As String
        Dim strSQL As StringBuilder
        Dim rListing As OleDbDataReader


        strSQL = New StringBuilder()
        dao = New DataAccess(frmMain.objCulture.DatabaseConnString)

        ' This reader stays open on dao's connection for the whole loop. That is why each insert
        ' goes through DataAccObject rather than dao.
        rListing = dao.blnExecuteSQL("SELECT ID FROM CUSTOMER_HOME WHERE CUSTOMER_HOME.CustomerID = """ & Replace(SourceClientID, """", """""") & """", False)
        Try
            While rListing.Read
                ' Create a new ID for the copied record
                strNewID = Guid.NewGuid().ToString

                ' First, build an SQL statement that will create a mimic copy of the existing Listing record
                strSQL = New StringBuilder()
                strSQL.Append("INSERT INTO CUSTOMER_HOME(ID," & ColumnList & ") ")
                strSQL.Append("SELECT """ & strNewID & """ As NewId,""" & Replace(DestClientID, """", """""") & """ As ParentId,")
                strSQL.Append("RegionID," & _
                                "NeighbourhoodID," & _
                                "HomeStyleID," & _
                                "YearBuilt," & _
                                "SquareFootage," & _
                                "NumBedrooms," & _
                                "NumFullBath," & _
                                "NumHalfBath," & _
                                "HeatTypeID," & _
                                "ACTypeID," & _
                                "BasementTypeID," & _
                                "ParkingTypeID," & _
                                "Condition," & _
                                "PrimaryResidence," & _
                                "LegalRelationshipID," & _
                                "PlanningToSell," & _
                                "MovingTo," & _
                                "CurrentlyListed," & _
                                "HomeListingDate," & _
                                "HomeSaleDate," & _
                                "HomeSalePrice," & _
                                "LotSize," & _
                                "PropertyTypeID," & _
                                "MLSNumbers," & _
                                "HomeSaleNotes," & _
                                "CurrentlySold," & _
                                "IsDoubleEnded," & _
                                "DoubleEndedClientID," & _
                                "ListingPrice," & _
                                "RealRemindListingDate," & _
                                "RealRemindSaleDate," & _
                                "RealRemindPossessionDate," & _
                                "PossessionDate," & _
                                "ListingExpiryDate," & _
                                "UseCustomCommission," & _
                                "Address," & _
                                "ProvStateID," & _
                                "City," & _
                                "PostCode," & _
                                "PostCodeMask," & _
                                "NextOpenHouseTaskID," & _
                                "NextShowingTaskID," & _
                                "CountryID," & _
                                "OverrideStandardFees ")
                ' The source row is picked by the ID just read, with embedded double quotes
                ' doubled so the literal stays intact.
                strSQL.Append("FROM " & DatabaseTable & " WHERE " & DatabaseTable & ".ID = """ & Replace(rListing.Item("ID").ToString, """", """""") & """")

                ' Execute the SQL statement
                DataAccObject.blnExecuteSQL(strSQL.ToString, False)


            End While

        Catch e As Exception
            ' Rethrows the original exception only after Finally has closed both connections.
            Throw

        Finally
            ' Close the data connection
            If rListing IsNot Nothing Then
                rListing.Close()
            End If
            rListing = Nothing
            If dao IsNot Nothing Then
                dao.Close()
            End If
            dao = Nothing

            ' DataAccObject is closed once, after the loop, so all inserts share one open
            ' connection.
            DataAccObject.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Sums the expense amounts booked against one listing, either all of them or only those for
    ''' the effort that matches the commission type. Returns 0 when nothing matches.
    ''' </summary>
    Public Shared Function GetExpensesForListing(ByVal ObjectID As String, ByVal ForSpecificCommissionType As Enumerations.CommissionOnWhat) As Double
        ' Get the total expenses to apply to this home on the basis of what the commission was on
        Dim DataAccess As New DataAccess(frmMain.objCulture.DatabaseConnString)
        Dim rResult As System.Data.OleDb.OleDbDataReader
        Dim dblExpense As Double
        Dim strSQL As String = ""

        dblExpense = 0

        ' Get the total annual expense
        strSQL = "SELECT Sum(ACCOUNTINGENTRY_EXPENSE.Amount) AS SumOfAmount FROM ACCOUNTINGENTRY_EXPENSE WHERE ACCOUNTINGENTRY_EXPENSE.ListingID=""" & Replace(ObjectID, """", """""") & """"
        ' Sale, Purchase and Listing each add a filter on the ExpenseEffortID looked up by that
        ' name. AllOrNotApplicable adds no filter, so every expense on the listing is summed. For
        ' example, expenses of 100 (Sale) and 40 (Listing) give 100 for Sale and 140 for
        ' AllOrNotApplicable.
        Select Case ForSpecificCommissionType
            Case Enumerations.CommissionOnWhat.Sale
                strSQL = strSQL & " AND ACCOUNTINGENTRY_EXPENSE.ExpenseEffortID = """ & ExpenseLedgerEntry.GetExpenseEffortID("Sale") & """"
            Case Enumerations.CommissionOnWhat.Purchase
                strSQL = strSQL & " AND ACCOUNTINGENTRY_EXPENSE.ExpenseEffortID = """ & ExpenseLedgerEntry.GetExpenseEffortID("Purchase") & """"
            Case Enumerations.CommissionOnWhat.Listing
                strSQL = strSQL & " AND ACCOUNTINGENTRY_EXPENSE.ExpenseEffortID = """ & ExpenseLedgerEntry.GetExpenseEffortID("Listing") & """"
            Case Enumerations.CommissionOnWhat.AllOrNotApplicable
        End Select

        rResult = DataAccess.blnExecuteSQL(strSQL, False)
        ' At most one row is read. SUM over no matching rows returns NULL, which leaves dblExpense
        ' at 0.
        While rResult.Read
            If IsDBNull(rResult("SumOfAmount")) Then
                Exit While
            Else
                dblExpense = CDbl(rResult("SumOfAmount"))
            End If
            Exit While
        End While

        ' Close the data connection
        If rResult IsNot Nothing Then
            rResult.Close()
        End If
        rResult = Nothing
        DataAccess.Close()

        Return dblExpense
    End Function

    ''' <summary>
    ''' Example: GrossCommission 8000 with one 5 percent fee gives 400, and one flat fee of 200
    ''' brings the total to 600.
    ''' </summary>
    Public Shared Function GetTotalListingFee(ByVal GrossCommission As Double, ByVal ListingID As String) As Double
        Return GetTotalListingFeeAmounts(ListingID) + GetTotalListingFeePercentages(GrossCommission, ListingID)
    End Function

    Private Shared Function GetTotalListingFeePercentages(ByVal argGrossCommission As Double, ByVal ListingID As String) As Double
        Dim DataAccess As New DataAccess(frmMain.objCulture.DatabaseConnString)
        Dim rPercentages As System.Data.OleDb.OleDbDataReader
        Dim dblPercentages As Double

        dblPercentages = 0

        ' Get the LISTINGFEES records for the defined Listing that are percentage based
        rPercentages = DataAccess.blnExecuteSQL("SELECT Amount FROM LISTINGFEES WHERE IsPercentage=True AND ListingID = """ & Replace(ListingID, """", """""") & """", False)

        'Total up the percentages
        While rPercentages.Read
            ' Amount is a percentage, so it is divided by 100 before scaling the commission (5
            ' becomes 0.05). No percentage rows means 0.
            dblPercentages += argGrossCommission * CDbl(rPercentages("Amount") / 100)
        End While

        ' Close the data connection
        If rPercentages IsNot Nothing Then
            rPercentages.Close()
        End If
        rPercentages = Nothing
        DataAccess.Close()

        Return dblPercentages
    End Function

    Private Shared Function GetTotalListingFeeAmounts(ByVal ListingID As String) As Double
        'Get the sum of all NONpercentage sell off fees for the listing
        Dim dblFlatFees As Double
        dblFlatFees = 0

        ' The flat fees are summed in the database, and a negative result is returned as 0 below.
        dblFlatFees = Culture.GetNumericField("LISTINGFEES", "SUM (Amount) AS SumAmt", "IsPercentage=False AND ListingID=""" & Replace(ListingID, """", """""") & """", frmMain.objCulture.DatabaseConnString, "SumAmt")
        If dblFlatFees < 0 Then
            Return 0
        End If
        Return dblFlatFees
    End Function

End Class
