Imports System.Data.OleDb

''' <summary>
''' The standard fee schedule (table STANDARDFEES): fees deducted from a gross commission unless a
''' client or listing overrides them. A fee is a flat Amount, or a percent of the gross when
''' IsPercentage is set. A new client's purchase fees start as a copy of the schedule.
''' </summary>
Public Class StandardFee
    Inherits BusinessObject

    Private Const TABLENAME As String = "STANDARDFEES"
    Private Const FEECOLUMNS As String = "FeeName,Description,AccountID,SubAccountID,Amount,IsPercentage,CreateExpenseEntry"
    ' By fee type: the table of its fees and the column naming the client or listing they belong to.
    Friend Shared ReadOnly TABLES() As String = {TABLENAME, "PURCHASEFEES", "LISTINGFEES"}
    Friend Shared ReadOnly PARENTCOLUMNS() As String = {"", "ClientID", "ListingID"}

    Public Sub New(ByRef argCulture As Culture, ByVal argFeeType As Enumerations.FeeType)
        MyBase.New(argCulture, TABLES(argFeeType), argCulture.DatabaseConnString)
        ColumnList = If(argFeeType = Enumerations.FeeType.Standard, "", PARENTCOLUMNS(argFeeType) & ",") & FEECOLUMNS
    End Sub

    ''' <summary>
    ''' Flat fees plus the percentages of the gross. Example: flat fees of 200 and a 10% fee on 5000
    ''' gross give 200 + 500 = 700.
    ''' </summary>
    Public Shared Function GetTotalStandardFee(ByVal GrossCommission As Double) As Double
        Dim objDA As New DataAccess(frmMain.objCulture.DatabaseConnString)
        Dim dblTotal As Double = 0
        For Each drFee As DataRow In objDA.GetDataSet("SELECT Amount FROM STANDARDFEES WHERE IsPercentage=True", TABLENAME).Tables(0).Rows
            dblTotal += GrossCommission * CDbl(drFee("Amount")) / 100
        Next
        ' A negative flat sum (or none, which reads as -1) adds nothing.
        Dim dblFlatFees As Double = Culture.GetNumericField(TABLENAME, "SUM (Amount) AS SumAmt", "IsPercentage=False", frmMain.objCulture.DatabaseConnString, "SumAmt")
        If dblFlatFees > 0 Then dblTotal += dblFlatFees
        Return dblTotal
    End Function

    ''' <summary>
    ''' Copies every standard fee to the own fees of the client or listing (of this object's fee
    ''' type), each under a new ID.
    ''' </summary>
    Public Sub DuplicateStandardFees(ByVal ClientID As String, ByVal argFeeType As Enumerations.FeeType)
        Dim strSQL As String = "INSERT INTO " & DatabaseTable & " (ID," & ColumnList & ") SELECT ?,?," & FEECOLUMNS & " FROM STANDARDFEES WHERE ID = ?"
        Using objConnection As New OleDbConnection(DataAccObject.DBConnString)
            objConnection.Open()
            For Each drFee As DataRow In DataAccObject.GetDataSet("SELECT ID FROM STANDARDFEES", TABLENAME).Tables(0).Rows
                Using objCommand As New OleDbCommand(strSQL, objConnection)
                    objCommand.Parameters.AddWithValue("?", Guid.NewGuid.ToString())
                    objCommand.Parameters.AddWithValue("?", ClientID)
                    objCommand.Parameters.AddWithValue("?", drFee("ID"))
                    objCommand.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub
End Class
