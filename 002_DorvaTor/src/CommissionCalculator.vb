''' <summary>
''' Computes commission for one final sale price from an ICommission configuration; instance methods
''' read the stored configuration, and the shared overloads take raw values. Rates are percentages
''' divided by 100. In the tiered case, Tier1Rate covers the price up to Tier1Ceiling and Tier2Rate
''' covers the rest: with a ceiling of 100000, rates 7 and 3 and a price of 250000, the result is
''' 7000 + 4500 = 11500. The fee methods return 0 when gross commission is not positive; otherwise
''' the stored OverrideStandardFees flag picks per-client or per-listing fees over standard fees.
''' </summary>
Public Class CommissionCalculator
  Private mobjClientCommission As ICommission
  Private mdblFinalSalePrice As Double = 0

  Public Sub New(ByVal arg_objClientCommission As ICommission, ByVal arg_dblFinalSalePrice As Double)
    mobjClientCommission = arg_objClientCommission
    mdblFinalSalePrice = arg_dblFinalSalePrice
  End Sub


  Public Function GetTieredCommission() As Double
    Return Me.GetTier1Commission + GetTier2Commission()
  End Function

  Public Function GetFixedRateCommission() As Double
    Return GetFixedRateCommission(Me.mdblFinalSalePrice, Me.mobjClientCommission.FixedRate)
  End Function


  Public Shared Function GetTier1Commission(ByVal dblTier1Rate As Double, ByVal dblTier1Ceiling As Double, _
                                            ByVal dblFinalSalePrice As Double) As Double
    If dblTier1Ceiling >= dblFinalSalePrice Then
      Return (dblFinalSalePrice * (dblTier1Rate / 100))
    Else
      Return (dblTier1Ceiling * (dblTier1Rate / 100))
    End If
  End Function

  Public Function GetTier1Commission() As Double

    If Me.mobjClientCommission.Tier1Ceiling >= Me.mdblFinalSalePrice Then
      Return (Me.mdblFinalSalePrice * (Me.mobjClientCommission.Tier1Rate / 100))
    Else
      Return (Me.mobjClientCommission.Tier1Ceiling * (Me.mobjClientCommission.Tier1Rate / 100))
    End If

  End Function

  Public Shared Function GetTier2Commission(ByVal dblRemainder As Double, ByVal dblTier2Rate As Double) As Double
    Dim dblTier2Commission As Double
    If dblRemainder < 0 Then
      dblTier2Commission = 0
    Else
      dblTier2Commission = dblRemainder * (dblTier2Rate / 100)
    End If
    Return dblTier2Commission
  End Function

  Public Function GetTier2Commission() As Double
    If Me.mobjClientCommission.Tier1Ceiling >= Me.mdblFinalSalePrice Then
      Return 0
    Else
      Dim Remainder As Double = Me.mdblFinalSalePrice - Me.mobjClientCommission.Tier1Ceiling
      Return (Remainder * (Me.mobjClientCommission.Tier2Rate / 100))
    End If
  End Function

  Public Shared Function GetFixedRateCommission(ByVal dblFinalSalePrice As Double, ByVal dblFixedRate As Double) As Double
    Return ((dblFixedRate / 100) * dblFinalSalePrice)
  End Function


  Public Shared Function GetTotalFeesForClient(ByVal ClientID As String, ByVal GrossCommission As Double) As Double
    Dim blnOverrideStandardFees As Boolean = Culture.GetBooleanField("CUSTOMER_BUYER", "OverrideStandardFees", "CustomerID = """ & Replace(ClientID, """", """""") & """", DorvaTor.frmMain.objCulture.DatabaseConnString, "")
    Return GetTotalFeesForClient(blnOverrideStandardFees, ClientID, GrossCommission)
  End Function

  Public Shared Function GetTotalFeesForClient(ByVal OverrideStandardFees As Boolean, ByVal ClientID As String, ByVal GrossCommission As Double) As Double
    Dim dblTotalFees As Double = 0
    If GrossCommission <= 0 Then Return 0
    If OverrideStandardFees Then
      dblTotalFees = Client_BuyerInfo.GetTotalPurchaseFee(GrossCommission, ClientID)
    Else 'use standard fees for client type
      dblTotalFees = StandardFee.GetTotalStandardFee(GrossCommission)
    End If
    Return dblTotalFees
  End Function

  Public Shared Function GetTotalFeesForListing(ByVal ListingID As String, ByVal GrossCommission As Double) As Double
    Dim blnOverrideStandardFees As Boolean = Culture.GetBooleanField("CUSTOMER_HOME", "OverrideStandardFees", "ID = """ & Replace(ListingID, """", """""") & """", DorvaTor.frmMain.objCulture.DatabaseConnString, "")
    Return GetTotalFeesForListing(blnOverrideStandardFees, ListingID, GrossCommission)
  End Function

  Public Shared Function GetTotalFeesForListing(ByVal OverrideStandardFees As Boolean, ByVal ListingID As String, ByVal GrossCommission As Double) As Double
    Dim dblTotalFees As Double = 0
    If GrossCommission <= 0 Then Return 0
    If OverrideStandardFees Then
      dblTotalFees = Client_HomeInfo.GetTotalListingFee(GrossCommission, ListingID)
    Else 'use standard fees for client type
      dblTotalFees = StandardFee.GetTotalStandardFee(GrossCommission)
    End If
    Return dblTotalFees
  End Function

End Class
