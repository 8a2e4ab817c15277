''' <summary>
''' Lets the user pick a telephone input mask for a MaskedTextBox supplied by the caller, either the
''' fixed North American mask or a custom one. The constructor selects the option that matches the
''' current mask and preloads any other mask as custom text. OK writes the chosen mask back and
''' closes, while Button1 closes without changing it.
''' </summary>
Public Class frmFormatPickerTelephone
    Private mTextbox As System.Windows.Forms.MaskedTextBox

    Public Sub New(ByRef argTextbox As System.Windows.Forms.MaskedTextBox, ByVal currentFormat As String)
        InitializeComponent()
        mTextbox = argTextbox
    
        Select Case currentFormat
            Case "(999) 000-0000"
                optTelephoneStyleNorthAm.Checked = True
                optTelephoneStyleOther.Checked = False
                txtCustomTelMask.Enabled = False
            Case Else
                optTelephoneStyleNorthAm.Checked = False
                optTelephoneStyleOther.Checked = True
                txtCustomTelMask.Enabled = True
                txtCustomTelMask.Text = currentFormat
        End Select
    End Sub

    Private Sub optTelephoneStyleNorthAm_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optTelephoneStyleNorthAm.CheckedChanged
        ' Tracks the North American option rather than Other, which works with two choices:
        ' clearing one means the other is selected.
        txtCustomTelMask.Enabled = (optTelephoneStyleNorthAm.Checked = False)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If optTelephoneStyleNorthAm.Checked Then
            mTextbox.Mask = "(999) 000-0000"
        ElseIf optTelephoneStyleOther.Checked Then
            ' The Other option uses the custom text exactly as typed.
            mTextbox.Mask = txtCustomTelMask.Text
        End If
        Me.Close()
    End Sub
End Class
