''' <summary>
''' Dialog for choosing the row and column of the first label to print on a sheet. The constructor
''' seeds the text boxes and the public StartRow and StartCol fields. OK validates the entries
''' against the template's NumRows and NumCols, raises low values to 1, stores them and closes.
''' Cancel closes and leaves the seeded values in place.
''' </summary>
Public Class frmLabelPrintStartSettings
    Private mobjMailingLabel As MailingLabel

    ''' <summary>
    ''' The caller reads these after the form closes; they change only when OK passes every check.
    ''' </summary>
    Public StartRow As Integer = 1
    Public StartCol As Integer = 1

    Public Sub New(ByRef LabelTemplate As MailingLabel, ByVal argStartRow As Integer, ByVal argStartCol As Integer)
        MyBase.new()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mobjMailingLabel = LabelTemplate
        txtStartRoww.Text = argStartRow
        txtStartCol.Text = argStartCol
        StartRow = argStartRow
        StartCol = argStartCol
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If IsNumeric(txtStartCol.Text) = False Then
            MessageBox.Show("Start Col must be a numeric value.", "Start Col Not Numeric", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        ElseIf IsNumeric(txtStartRoww.Text) = False Then
            MessageBox.Show("Start Row must be a numeric value.", "Start Row Not Numeric", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        ElseIf CInt(txtStartRoww.Text) > mobjMailingLabel.NumRows Then
            MessageBox.Show("This label has a maximum of " & mobjMailingLabel.NumRows & " row(s) per page.  Please specify a number less than or equal to " & mobjMailingLabel.NumRows & ".", "Start Row Out of Range", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        ElseIf CInt(txtStartCol.Text) > mobjMailingLabel.NumCols Then
            MessageBox.Show("This label has a maximum of " & mobjMailingLabel.NumCols & " column(s) per row.  Please specify a number less than or equal to " & mobjMailingLabel.NumCols & ".", "Start Column Out of Range", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        Else
            ' Check if <=0 and reset to 1 first
            If CInt(txtStartRoww.Text) < 1 Then
                txtStartRoww.Text = "1"
            End If
            If CInt(txtStartCol.Text) < 1 Then
                txtStartCol.Text = "1"
            End If

            StartCol = CInt(txtStartCol.Text)
            StartRow = CInt(txtStartRoww.Text)
            Me.Close()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
