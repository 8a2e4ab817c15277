' Maps a client's buyer preferences to CUSTOMER_BUYER through the business-object base class and
' adds two jobs: duplicating one buyer row under another parent, and totalling a client's purchase
' fees. CopyChildRow does the copy in a single INSERT ... SELECT on the base class's DataAccObject
' and closes that connection afterwards. GetTotalPurchaseFee adds two separate PURCHASEFEES
' queries: flat amounts summed by the database, and percentage rows scaled by the gross commission
' one at a time. Option Strict is off here, so the late-bound arithmetic on reader values
' compiles.
Option Explicit On

Imports System.Text

Public Class Client_BuyerInfo
    Inherits DorvaTor.BusinessObject


    Private Const TABLENAME As String = "CUSTOMER_BUYER"

    ''' <summary>
    ''' Create a DataObject for Buyer Info
    ''' </summary>
    ''' <param name="argCulture"></param>
    ''' <remarks></remarks>
    Public Sub New(ByRef argCulture As Culture)
        MyBase.New(argCulture, TABLENAME, frmMain.objCulture.DatabaseConnString)
        ' Order matters. CopyChildRow relies on CustomerID coming first so the new parent ID lands
        ' in it, and its SELECT repeats the remaining columns in this same order. Adding, removing
        ' or reordering a column here means changing that list too.
        MyBase.ColumnList = _
            "CustomerID," & _
            "PrimaryCity," & _
            "PrimaryProvStateID," & _
            "SecondaryCity," & _
            "SecondaryProvStateID," & _
            "Neighbourhood," & _
            "MLSAreas,SchoolDistrict," & _
            "MinPrice," & _
            "MaxPrice," & _
            "PropertyTypeID," & _
            "LotSize," & _
            "BuyerNotes," & _
            "SquareFeet," & _
            "MinBedrooms," & _
            "MinFullBathrooms," & _
            "MinHalfBathrooms," & _
            "ParkingTypeID," & _
            "RentOrOwn," & _
            "PlanningToBuy," & _
            "PurchaseDate," & _
            "PurchasePrice," & _
            "PreQualified," & _
            "LoanOfficerName," & _
            "CompanyName," & _
            "CompanyAddress," & _
            "BusinessTelephone," & _
            "BusinessFax," & _
            "EmailAddress," & _
            "HomePurchaseNotes," & _
            "IsPurchased," & _
            "HomeStyleID," & _
            "RealRemindPurchaseDate," & _
            "OverrideStandardFees"
    End Sub

    ''' <summary>
    ''' Copies the row whose ID is OldID into a new row with a fresh GUID ID and CustomerID set to
    ''' argParentID; every other column is copied unchanged. If OldID matches no row, the SELECT
    ''' yields nothing and nothing is inserted.
    ''' </summary>
    Public Sub CopyChildRow(ByVal OldID As String, ByVal argParentID As String)
        Dim strSQL As StringBuilder
        Dim strID As String
        Dim e As Exception


        ' Create a new ID for the copied record
        strID = Guid.NewGuid().ToString

        ' First, build an SQL statement that will create a mimic copy of the existing record
        strSQL = New StringBuilder
        strSQL.Append("INSERT INTO CUSTOMER_BUYER(ID," & ColumnList & ") ")
        ' Values are written as double-quoted string literals, and any embedded double quote is
        ' doubled so it cannot end the literal early. INSERT matches columns by position, so the
        ' NewId and ParentId aliases have no effect.
        strSQL.Append("SELECT """ & strID & """ As NewId,""" & Replace(argParentID, """", """""") & """ As ParentId,")
        strSQL.Append("PrimaryCity,PrimaryProvStateID,SecondaryCity,SecondaryProvStateID,Neighbourhood,MLSAreas,SchoolDistrict,MinPrice,MaxPrice,PropertyTypeID,LotSize,BuyerNotes,SquareFeet,MinBedrooms,MinFullBathrooms,MinHalfBathrooms,ParkingTypeID,RentOrOwn,PlanningToBuy,PurchaseDate,PurchasePrice,PreQualified,LoanOfficerName,CompanyName,CompanyAddress,BusinessTelephone,BusinessFax,EmailAddress,HomePurchaseNotes,IsPurchased,HomeStyleID,RealRemindPurchaseDate,OverrideStandardFees ")
        strSQL.Append("FROM " & DatabaseTable & " WHERE " & DatabaseTable & ".ID = """ & Replace(OldID, """", """""") & """")

        ' Execute the SQL statement
        Try
            DataAccObject.blnExecuteSQL(strSQL.ToString, False)
        Catch ex As Exception
            e = ex
            ' A bare Throw rethrows the original exception with its stack trace, after Finally has
            ' closed DataAccObject.
            Throw
        Finally
            ' Close the updating data connection
            DataAccObject.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Example: GrossCommission 10000 with percentage fees of 2.5 and 1 gives 250 + 100 = 350. Flat
    ''' fees of 200 and 150 add another 350, for a total of 700.
    ''' </summary>
    Public Shared Function GetTotalPurchaseFee(ByVal GrossCommission As Double, ByVal ClientID As String) As Double
        Return GetTotalPurchaseFeeAmounts(ClientID) + GetTotalPurchaseFeePercentages(GrossCommission, ClientID)
    End Function

    Private Shared Function GetTotalPurchaseFeePercentages(ByVal argGrossCommission As Double, ByVal ClientID As String) As Double
        Dim DataAccess As New DataAccess(frmMain.objCulture.DatabaseConnString)
        Dim rPercentages As System.Data.OleDb.OleDbDataReader
        Dim dblPercentages As Double

        dblPercentages = 0

        ' Get the PURCHASEFEES records for the defined Client that are percentage based
        rPercentages = DataAccess.blnExecuteSQL("SELECT Amount FROM PURCHASEFEES WHERE IsPercentage=True AND ClientID = """ & Replace(ClientID, """", """""") & """", False)

        'Total up the percentages
        While rPercentages.Read
            ' Amount holds a percentage, so dividing by 100 turns 2.5 into 0.025 before
            ' multiplying. With no percentage rows the loop never runs and 0 is returned.
            dblPercentages += argGrossCommission * CDbl(rPercentages("Amount") / 100)
        End While

        ' Close the data connection
        If rPercentages IsNot Nothing Then
            rPercentages.Close()
        End If
        rPercentages = Nothing
        ' The reader is closed before its DataAccess connection, which is the order a data reader
        ' needs.
        DataAccess.Close()

        Return dblPercentages
    End Function

    Private Shared Function GetTotalPurchaseFeeAmounts(ByVal ClientID As String) As Double
        'Get the sum of all NONpercentage purchase fees for the client
        Dim dblFlatFees As Double
        dblFlatFees = 0

        ' The database does the summing. A negative result is turned into 0 below, so this half of
        ' the total is never below zero.
        dblFlatFees = Culture.GetNumericField("PURCHASEFEES", "SUM (Amount) AS SumAmt", "IsPercentage=False AND ClientID=""" & Replace(ClientID, """", """""") & """", frmMain.objCulture.DatabaseConnString, "SumAmt")
        If dblFlatFees < 0 Then
            Return 0
        End If
        Return dblFlatFees
    End Function

End Class
