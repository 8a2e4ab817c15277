''' <summary>
''' Adds or edits a sub-account (ACCOUNTLEVEL2) under the parent account that frmSubAccountMgr shows.
''' </summary>
Public Class frmSubAccount
    Inherits dlgBaseDialog

    Private mstrObjectID As String = ""
    Private mstrParentAccountID As String = ""

    Public Sub New(ByVal argMode As Enumerations.DialogMode, ByVal parentAccountID As String, ByVal ObjectId As String)
        MyBase.New(argMode, "Sub-Account")

        InitializeComponent()
        mstrParentAccountID = parentAccountID

        If argMode = Enumerations.DialogMode.EditRecord AndAlso ObjectId IsNot Nothing Then
            mstrObjectID = ObjectId
            Me.PopulateData(ObjectId)
            Me.Text = "Edit Sub-Account - " & txtName.Text
        End If
    End Sub

    Private Sub PopulateData(ByVal ObjectId As String)
        Dim objAccount As New AccountLevel2(frmMain.objCulture)
        Dim dataRead As OleDb.OleDbDataReader = objAccount.GetRecord(ObjectId)

        While dataRead.Read()
            txtName.Text = DataAccess.DBNz(dataRead("AccountName"))
            txtDescr.Text = DataAccess.DBNz(dataRead("Description"))
            txtGLCode.Text = DataAccess.DBNz(dataRead("GLCode"))
        End While

        dataRead.Close()
        objAccount.DataAccObject.Close()
    End Sub

    Protected Overrides Function Save() As Boolean
        If txtName.Text.Length = 0 Then
            MessageBox.Show("An Account Name is required for a Sub-Account record", "Required Field", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        Dim objAccount As New AccountLevel2(frmMain.objCulture)
        Dim strName As String = """" & txtName.Text.Replace("""", """""") & """"
        Dim strDescr As String = """" & txtDescr.Text.Replace("""", """""") & """"
        Dim strGLCode As String = """" & txtGLCode.Text.Replace("""", """""") & """"

        If Mode = Enumerations.DialogMode.NewRecord Then
            Return objAccount.Save(strName & "," & strDescr & "," & strGLCode & ",""" & mstrParentAccountID.Replace("""", """""") & """")
        End If
        Return objAccount.ReSave("SET AccountName = " & strName & ", Description = " & strDescr & ", GLCode = " & strGLCode & " WHERE ID = """ & mstrObjectID.Replace("""", """""") & """")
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
