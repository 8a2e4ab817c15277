' Represents per-client purchase-commission settings in CLIENT_COMMISSIONPURCHASE, with the same
' columns as Client_Commission, on top of Commission. UseClientSetting lives only in memory;
' nothing in this class reads or saves it.
Option Explicit On

Public Class Client_CommissionPurchase

    Inherits DorvaTor.Commission

    Private Const TABLENAME As String = "CLIENT_COMMISSIONPURCHASE"

    Private mblnUseClientSetting As Boolean = False
    Public Property UseClientSetting() As Boolean
        Get
            Return mblnUseClientSetting
        End Get
        Set(ByVal Value As Boolean)
            mblnUseClientSetting = Value
        End Set
    End Property


    Public Sub New(ByRef argCulture As Culture)
        MyBase.New(argCulture, TABLENAME, frmMain.objCulture.DatabaseConnString)
        MyBase.ColumnList = "ClientID,IsTiered,IsFixedRate,IsFlatFee,Tier1Ceiling,Tier1Rate,Tier2Rate,FixedRate,FlatFee,CurrencyFlat,CurrencyTiered"
    End Sub

    ''' <summary>
    ''' Takes Object parameters, casting the connection string and converting the client ID to a
    ''' string. Embedded double quotes in the ID are doubled inside the literal. Any exception
    ''' yields False rather than propagating, and True is returned even when no row matched.
    ''' </summary>
    Public Overloads Function Delete(ByVal argConnString, ByVal argClientID) As Boolean
        ' delete all commissionpurchase values for this client
        Dim DataAccess As DataAccess

        Try
            ' Create an instance of the data access object
            DataAccess = New DataAccess(CType(argConnString, String))

            ' Define the SQL that will be executed
            DataAccess.blnExecuteSQL("DELETE * FROM CLIENT_COMMISSIONPURCHASE WHERE ClientID = """ & Replace(Convert.ToString(argClientID), """", """""") & """;")

            ' Close the data connection
            DataAccess.Close()
            DataAccess = Nothing


        Catch ex As Exception
            Return False
        End Try
        Return True

    End Function

End Class
