''' <summary>
''' Adds or edits an account (ACCOUNTLEVEL1) of the chart of accounts that frmAccountMgr shows.
''' </summary>
Public Class frmAccount
    Inherits dlgBaseDialog

    Private mstrObjectID As String = ""
    ''' <summary>Parallel to cboType's items: entry i holds the ACCOUNTTYPE ID of item i.</summary>
    Private mobjTypeIDs As New ArrayList

    Public Sub New(ByVal argMode As Enumerations.DialogMode, ByVal ObjectId As String)
        MyBase.New(argMode, "Account")
        InitializeComponent()

        Dim objAccount As New AccountLevel1(frmMain.objCulture)
        objAccount.InitListUI("SELECT ID, Type FROM ACCOUNTTYPE ORDER BY Type", "Type", cboType, mobjTypeIDs, frmMain.objCulture.DatabaseConnString)

        If argMode = Enumerations.DialogMode.EditRecord AndAlso ObjectId IsNot Nothing Then
            mstrObjectID = ObjectId
            Dim dataRead As OleDb.OleDbDataReader = objAccount.GetRecord(ObjectId)
            While dataRead.Read()
                txtName.Text = DataAccess.DBNz(dataRead("AccountName"))
                txtDescr.Text = DataAccess.DBNz(dataRead("Description"))
                txtGLCode.Text = DataAccess.DBNz(dataRead("GLCode"))
                cboType.SelectedIndex = mobjTypeIDs.IndexOf(DataAccess.DBNz(dataRead("AccountTypeID")))
            End While
            dataRead.Close()
            objAccount.DataAccObject.Close()
            Me.Text = "Edit Account - " & txtName.Text
        End If
    End Sub

    Protected Overrides Function Save() As Boolean
        If txtName.Text.Length = 0 OrElse cboType.SelectedIndex < 0 Then
            MessageBox.Show("An Account Name and an Account Type are required for an Account record", "Required Field", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        Dim objAccount As New AccountLevel1(frmMain.objCulture)
        Dim strName As String = """" & txtName.Text.Replace("""", """""") & """"
        Dim strType As String = """" & mobjTypeIDs(cboType.SelectedIndex).ToString().Replace("""", """""") & """"
        Dim strDescr As String = """" & txtDescr.Text.Replace("""", """""") & """"
        Dim strGLCode As String = """" & txtGLCode.Text.Replace("""", """""") & """"

        If Mode = Enumerations.DialogMode.NewRecord Then
            Return objAccount.Save(strName & "," & strType & "," & strDescr & "," & strGLCode)
        End If
        Return objAccount.ReSave("SET AccountName = " & strName & ", AccountTypeID = " & strType & ", Description = " & strDescr & _
                                 ", GLCode = " & strGLCode & " WHERE ID = """ & mstrObjectID.Replace("""", """""") & """")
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
