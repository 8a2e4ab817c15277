''' <summary>
''' Commission settings for one listing, kept in the LISTING_COMMISSION table through the inherited
''' Commission base. It adds a UseClientSetting flag, which is not among the listed columns.
''' </summary>
Public Class Listing_Commission

    Inherits DorvaTor.Commission

    Private mblnUseClientSetting As Boolean = False
    Public Property UseClientSetting() As Boolean
        Get
            UseClientSetting = mblnUseClientSetting
        End Get
        Set(ByVal Value As Boolean)
            mblnUseClientSetting = Value
        End Set
    End Property


    Const TABLENAME = "LISTING_COMMISSION"
    Public Sub New(ByRef argCulture As Culture)
        MyBase.New(argCulture, TABLENAME, frmMain.objCulture.DatabaseConnString)
        Me.ColumnList = "ListingID,IsTiered,IsFixedRate,IsFlatFee,Tier1Ceiling,Tier1Rate,Tier2Rate,FixedRate,FlatFee,CurrencyFlat,CurrencyTiered"

    End Sub
    ''' <summary>
    ''' Removes every row for the given listing ID and returns False only if an exception is thrown.
    ''' </summary>
    Public Overloads Function Delete(ByVal argConnString, ByVal argListingID) As Boolean

        Try
            Dim objDataAccess As DataAccess
            objDataAccess = New DataAccess(CStr(argConnString))
            ' Doubling each double quote keeps the ID inside the quoted literal, and appending ""
            ' turns a Nothing ID into an empty one.
            objDataAccess.blnExecuteSQL(("DELETE * FROM LISTING_COMMISSION WHERE ListingID = """ & Replace(CStr(argListingID & ""), """", """""") & """;"))

            objDataAccess.Close()
            objDataAccess = Nothing
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function
End Class
