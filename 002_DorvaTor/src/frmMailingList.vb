''' <summary>
''' Adds or edits a mailing list (MAILINGLIST): its name and description.
''' </summary>
Public Class frmMailingList
    Inherits dlgBaseDialog

    Private mstrObjectID As String = ""

    Public Sub New(ByVal argMode As Enumerations.DialogMode, ByVal ObjectId As String)
        MyBase.New(argMode, "Mailing List")

        InitializeComponent()

        If argMode = Enumerations.DialogMode.EditRecord AndAlso ObjectId IsNot Nothing Then
            mstrObjectID = ObjectId
            Me.PopulateData(ObjectId)
            Me.Text = "Edit Mailing List - " & txtName.Text
        End If
    End Sub

    Private Sub PopulateData(ByVal ObjectId As String)
        Dim objList As New MailingList(frmMain.objCulture)
        Dim dataRead As OleDb.OleDbDataReader = objList.GetRecord(ObjectId)

        While dataRead.Read()
            txtName.Text = DataAccess.DBNz(dataRead("Name"))
            txtDescr.Text = DataAccess.DBNz(dataRead("Description"))
        End While

        dataRead.Close()
        objList.DataAccObject.Close()
    End Sub

    Protected Overrides Function Save() As Boolean
        If txtName.Text.Length = 0 Then
            MessageBox.Show("A Name is required for a Mailing List record", "Required Field", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        Dim objList As New MailingList(frmMain.objCulture)
        Dim strName As String = """" & txtName.Text.Replace("""", """""") & """"
        Dim strDescr As String = """" & txtDescr.Text.Replace("""", """""") & """"

        If Mode = Enumerations.DialogMode.NewRecord Then
            Return objList.Save(strName & "," & strDescr)
        End If
        Return objList.ReSave("SET Name = " & strName & ", Description = " & strDescr & " WHERE ID = """ & mstrObjectID.Replace("""", """""") & """")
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
