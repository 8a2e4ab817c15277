' Holds a commission-settings editor in which radio buttons choose tiered, fixed or flat-rate mode
' and show the matching panel, while text and combo boxes hold rates, ceiling, fee and currencies.
' PopulateDefaults fills these from the COMMISSION_CONFIG table and then turns on change tracking.
' Once tracking is on, each edit sets IsDirty and raises CommissionParametersChangedEvent.
' ValidateNumericFields checks the five numeric boxes.
Imports DorvaTor.DataAccess

Public Class CommissionRates
    Private mblnIsDirty As Boolean
    Public Event CommissionParametersChangedEvent()

    Public Property IsDirty() As Boolean
        Get
            Return mblnIsDirty
        End Get
        Set(ByVal Value As Boolean)
            mblnIsDirty = Value
        End Set
    End Property

    ''' <summary>
    ''' While False, changes made to controls neither set IsDirty nor raise
    ''' CommissionParametersChangedEvent.
    ''' </summary>
    Private mblnIsDoneLoading As Boolean = False
    Private Sub Options_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFlatRate.CheckedChanged, _
                    optFixedRate.CheckedChanged, _
                    optTieredRate.CheckedChanged
        'If the user changes a value then mark the control as changed
        If mblnIsDoneLoading Then mblnIsDirty = True
        'A change in radio buttons will switch the visibility of panels
        If Not (CType(sender, System.Windows.Forms.RadioButton)).Checked Then
            Exit Sub
        End If

        Me.panelTieredRate.Visible = optTieredRate.Checked
        Me.panelFixedRate.Visible = optFixedRate.Checked
        Me.panelFlatRate.Visible = optFlatRate.Checked

        If mblnIsDoneLoading Then
            RaiseEvent CommissionParametersChangedEvent()
        End If
    End Sub

    Public Function ValidateNumericFields() As Boolean
        ' Blank boxes become "0" first, so an empty field passes as zero; these assignments fire
        ' TextChanged and can set IsDirty.
        For Each txtBox As TextBox In New TextBox() {txtFixedRate, txtFlatRateFee, txtTier1Ceiling, txtTier1Rate, txtTier2Rate}
            If txtBox.Text.Length = 0 Then txtBox.Text = "0"
        Next

        For Each txtBox As TextBox In New TextBox() {txtFixedRate, txtFlatRateFee, txtTier1Ceiling, txtTier1Rate, txtTier2Rate}
            ' Stops at the first non-numeric box and uses its Tag as the field name in the
            ' message.
            If Not IsNumeric(txtBox.Text) Then
                MessageBox.Show("The " & txtBox.Tag & " field requires a numeric entry.", _
                                "Numeric Data Required", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
        Next

        Return True
    End Function

    Public Sub PopulateDefaults()
        Dim dac As New DataAccess(frmMain.objCulture.DatabaseConnString)
        Dim rs As OleDb.OleDbDataReader = dac.blnExecuteSQL("SELECT * FROM COMMISSION_CONFIG", False)
        If Not rs Is Nothing Then
            While rs.Read
                ' IsTiered wins over IsFixedRate, which wins over IsFlatFee; if none is true the
                ' current option stays checked. Each row overwrites the controls, so the last row
                ' read remains.
                If CBool(rs("IsTiered")) Then
                    Me.optTieredRate.Checked = True
                ElseIf CBool(rs("IsFixedRate")) Then
                    Me.optFixedRate.Checked = True
                ElseIf CBool(rs("IsFlatFee")) Then
                    Me.optFlatRate.Checked = True
                End If

                Me.txtTier1Ceiling.Text = DBNz(rs("Tier1Ceiling"))
                Me.txtTier1Rate.Text = DBNz(rs("Tier1Rate"))
                Me.txtTier2Rate.Text = DBNz(rs("Tier2Rate"))
                Me.txtFixedRate.Text = DBNz(rs("FixedRate"))
                Me.txtFlatRateFee.Text = DBNz(rs("FlatFee"))
                ' The stored currency value is used as an item index, so a stored 2 selects the
                ' third item.
                Me.cboFlatRateFee.SelectedItem = Me.cboFlatRateFee.Items(DBNz(rs("CurrencyFlat")))
                Me.cboCommissionCurrency.SelectedItem = Me.cboCommissionCurrency.Items(DBNz(rs("CurrencyTiered")))
            End While
            rs.Close()
        End If
        rs = Nothing

        dac.Close()
        rs = Nothing

        ' IsDirty is cleared after the assignments above, so filling the controls does not count
        ' as an edit.
        mblnIsDoneLoading = True
        mblnIsDirty = False
    End Sub

    Private Sub CommissionRates_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mblnIsDirty = False
        mblnIsDoneLoading = True
    End Sub

    Private Sub ComboBoxes_SelectedItemChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFlatRateFee.SelectedItemChanged, _
                            cboCommissionCurrency.SelectedItemChanged
        If mblnIsDoneLoading Then mblnIsDirty = True
        If mblnIsDoneLoading Then
            RaiseEvent CommissionParametersChangedEvent()
        End If
    End Sub

    Private Sub TextBoxes_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFixedRate.TextChanged, _
                            txtFlatRateFee.TextChanged, _
                            txtTier1Ceiling.TextChanged, _
                            txtTier1Rate.TextChanged, _
                            txtTier2Rate.TextChanged
        If mblnIsDoneLoading Then mblnIsDirty = True
        If mblnIsDoneLoading Then
            RaiseEvent CommissionParametersChangedEvent()
        End If
    End Sub
End Class
