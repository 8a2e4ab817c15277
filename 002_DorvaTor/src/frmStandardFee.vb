''' <summary>
''' Adds or edits a standard fee (STANDARDFEES) that frmStandardFeesMgr shows, or a client's or
''' listing's own fee (argFeeType, argParentID) of its Fees tab: a flat amount or a percentage of the
''' gross, with the account and sub-account its expense entry is filed under.
''' </summary>
Public Class frmStandardFee
    Inherits dlgBaseDialog

    Private mstrObjectID As String = ""
    Private mFeeType As Enumerations.FeeType
    Private mstrParentID As String
    ' Parallel to the items of each combo: entry i holds the ID of item i ("" for the blank first item).
    Private mobjAccountIDs As New ArrayList
    Private mobjSubAccountIDs As New ArrayList

    Public Sub New(ByVal argMode As Enumerations.DialogMode, ByVal ObjectId As String, Optional ByVal argFeeType As Enumerations.FeeType = Enumerations.FeeType.Standard, Optional ByVal argParentID As String = "")
        MyBase.New(argMode, "Standard Fee")
        InitializeComponent()
        mFeeType = argFeeType
        mstrParentID = argParentID

        Dim objFee As New StandardFee(frmMain.objCulture, mFeeType)
        objFee.InitListUI("SELECT ID, AccountName FROM ACCOUNTLEVEL1 ORDER BY AccountName", "AccountName", cboAccount, mobjAccountIDs, _
                          frmMain.objCulture.DatabaseConnString, True)
        LoadSubAccounts()

        If argMode = Enumerations.DialogMode.EditRecord AndAlso ObjectId IsNot Nothing Then
            mstrObjectID = ObjectId
            Dim dataRead As OleDb.OleDbDataReader = objFee.GetRecord(ObjectId)
            While dataRead.Read()
                txtName.Text = DataAccess.DBNz(dataRead("FeeName"))
                txtDescr.Text = DataAccess.DBNz(dataRead("Description"))
                txtAmount.Text = DataAccess.DBNz(dataRead("Amount"))
                chkIsPercentage.Checked = CBool(dataRead("IsPercentage"))
                chkCreateExpenseEntry.Checked = CBool(dataRead("CreateExpenseEntry"))
                cboAccount.SelectedIndex = mobjAccountIDs.IndexOf(DataAccess.DBNz(dataRead("AccountID")))
                cboSubAccount.SelectedIndex = mobjSubAccountIDs.IndexOf(DataAccess.DBNz(dataRead("SubAccountID")))
            End While
            dataRead.Close()
            objFee.DataAccObject.Close()
            Me.Text = "Edit Standard Fee - " & txtName.Text
        End If
    End Sub

    ''' <summary>The sub-accounts of the selected account, after a blank item.</summary>
    Private Sub LoadSubAccounts()
        Dim strAccountID As String = ""
        If cboAccount.SelectedIndex > 0 Then strAccountID = mobjAccountIDs(cboAccount.SelectedIndex).ToString()
        Dim objFee As New StandardFee(frmMain.objCulture, Enumerations.FeeType.Client_Purchase)
        objFee.InitListUI("SELECT ID, AccountName FROM ACCOUNTLEVEL2 WHERE ParentAccountID = """ & strAccountID.Replace("""", """""") & _
                          """ ORDER BY AccountName", "AccountName", cboSubAccount, mobjSubAccountIDs, frmMain.objCulture.DatabaseConnString, True)
    End Sub

    Private Sub cboAccount_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAccount.SelectedIndexChanged
        LoadSubAccounts()
    End Sub

    Protected Overrides Function Save() As Boolean
        If txtName.Text.Length = 0 OrElse Not IsNumeric(txtAmount.Text) Then
            MessageBox.Show("A Fee Name and a numeric Amount are required for a Standard Fee record", "Required Field", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        Dim objFee As New StandardFee(frmMain.objCulture, mFeeType)
        Dim strName As String = """" & txtName.Text.Replace("""", """""") & """"
        Dim strDescr As String = """" & txtDescr.Text.Replace("""", """""") & """"
        Dim strAccount As String = """" & mobjAccountIDs(Math.Max(cboAccount.SelectedIndex, 0)).ToString().Replace("""", """""") & """"
        Dim strSubAccount As String = """" & mobjSubAccountIDs(Math.Max(cboSubAccount.SelectedIndex, 0)).ToString().Replace("""", """""") & """"
        Dim strAmount As String = CDbl(txtAmount.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)

        If Mode = Enumerations.DialogMode.NewRecord Then
            Return objFee.Save(If(mFeeType = Enumerations.FeeType.Standard, "", """" & mstrParentID.Replace("""", """""") & """,") & strName & "," & strDescr & "," & strAccount & "," & strSubAccount & "," & strAmount & "," & _
                               chkIsPercentage.Checked & "," & chkCreateExpenseEntry.Checked)
        End If
        Return objFee.ReSave("SET FeeName = " & strName & ", Description = " & strDescr & ", AccountID = " & strAccount & _
                             ", SubAccountID = " & strSubAccount & ", Amount = " & strAmount & ", IsPercentage = " & chkIsPercentage.Checked & _
                             ", CreateExpenseEntry = " & chkCreateExpenseEntry.Checked & " WHERE ID = """ & mstrObjectID.Replace("""", """""") & """")
    End Function

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If Me.Save() Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub

End Class
