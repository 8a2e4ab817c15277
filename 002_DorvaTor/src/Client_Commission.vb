' Represents per-client commission settings in CLIENT_COMMISSION, taking its behaviour from
' Commission and adding a flag and a delete by client. UseClientSetting is only held in memory;
' nothing in this class reads or saves it.
Option Explicit On

Public Class Client_Commission
    Inherits DorvaTor.Commission

    Private Const TABLENAME As String = "CLIENT_COMMISSION"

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
    ''' The parameters are untyped Object, so the connection string is cast and the ID converted to
    ''' a string before use. Every row for the client is removed. Any exception comes back as False,
    ''' and True means the statement ran without error even if no row matched.
    ''' </summary>
    Public Overloads Function Delete(ByVal argConnString, ByVal argClientID) As Boolean
        ' -- Delete the Client_Commission record for the clientId
        Dim DataAccess As DataAccess

        Try
            ' Create an instance of the data access object
            DataAccess = New DataAccess(CType(argConnString, String))

            ' Define the SQL that will be executed
            DataAccess.blnExecuteSQL("DELETE * FROM CLIENT_COMMISSION WHERE ClientID = """ & Replace(Convert.ToString(argClientID), """", """""") & """;")

            ' Close the data connection
            DataAccess.Close()
            DataAccess = Nothing


        Catch ex As Exception
            Return False
        End Try
        Return True

    End Function

End Class
