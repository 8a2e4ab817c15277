''' <summary>
''' Lets the user pick a postal code input mask and applies it to a MaskedTextBox supplied by the
''' caller. The constructor matches the current mask against the two fixed masks and selects the
''' corresponding option button; any other mask counts as custom and is preloaded into the custom
''' text box. OK copies the chosen mask to the held text box and closes, while Button1 closes
''' without changing it.
''' </summary>
Public Class frmFormatPickerPostCode
    Private mTextbox As System.Windows.Forms.MaskedTextBox

    Public Sub New(ByRef argTextbox As System.Windows.Forms.MaskedTextBox, ByVal currentFormat As String)
        InitializeComponent()
        mTextbox = argTextbox

        Select Case currentFormat
            Case "L0L 0L0"
                optPostCodeCanada.Checked = True
                optPostCodeUSA.Checked = False
                optPostCodeOther.Checked = False
                ' The custom box stays disabled for a fixed mask, so the user can only edit it
                ' after selecting Other.
                txtCustomPostCodeMask.Enabled = False
            Case "#####"
                optPostCodeCanada.Checked = False
                optPostCodeUSA.Checked = True
                optPostCodeOther.Checked = False
                txtCustomPostCodeMask.Enabled = False
            Case Else
                'assume that everything else is a custom format
                optPostCodeOther.Checked = True
                optPostCodeCanada.Checked = False
                optPostCodeUSA.Checked = False
                txtCustomPostCodeMask.Enabled = True
                txtCustomPostCodeMask.Text = currentFormat
        End Select
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        If optPostCodeUSA.Checked Then
            mTextbox.Mask = "#####"
        ElseIf optPostCodeCanada.Checked Then
            mTextbox.Mask = "L0L 0L0"
        ElseIf optPostCodeOther.Checked Then
            ' The Other option uses the custom text exactly as typed.
            mTextbox.Mask = txtCustomPostCodeMask.Text
        End If
        Me.Close()
    End Sub

    Private Sub optPostCodeOther_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPostCodeOther.CheckedChanged
        ' Keeps the custom box editable exactly while Other is selected, as the user switches
        ' options after construction.
        txtCustomPostCodeMask.Enabled = optPostCodeOther.Checked
    End Sub
End Class
