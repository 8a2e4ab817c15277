''' <summary>
''' Adds or edits an accounting period (ACCOUNTINGPERIOD) for frmAccountingPeriodMgr. A new period
''' starts inactive; the manager marks the active one.
''' </summary>
Public Class frmAcctPeriod
    Inherits dlgBaseDialog

    Private mstrObjectID As String = ""

    Public Sub New(ByVal argMode As Enumerations.DialogMode, ByVal ObjectId As String)
        MyBase.New(argMode, "Accounting Period")

        InitializeComponent()

        If argMode = Enumerations.DialogMode.EditRecord AndAlso ObjectId IsNot Nothing Then
            mstrObjectID = ObjectId
            Me.PopulateData(ObjectId)
            Me.Text = "Edit Accounting Period - " & txtName.Text
        End If
    End Sub

    Private Sub PopulateData(ByVal ObjectId As String)
        Dim objPeriod As New AccountingPeriod(frmMain.objCulture)
        Dim dataRead As OleDb.OleDbDataReader = objPeriod.GetRecord(ObjectId)

        While dataRead.Read()
            txtName.Text = DataAccess.DBNz(dataRead("PeriodName"))
            txtDescr.Text = DataAccess.DBNz(dataRead("PeriodDescr"))
            If Not IsDBNull(dataRead("StartDate")) Then dtpStart.Value = CDate(dataRead("StartDate"))
            If Not IsDBNull(dataRead("EndDate")) Then dtpEnd.Value = CDate(dataRead("EndDate"))
        End While

        dataRead.Close()
        objPeriod.DataAccObject.Close()
    End Sub

    Protected Overrides Function Save() As Boolean
        If txtName.Text.Length = 0 Then
            MessageBox.Show("A Period Name is required for an Accounting Period record", "Required Field", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        Dim objPeriod As New AccountingPeriod(frmMain.objCulture)
        Dim strName As String = """" & txtName.Text.Replace("""", """""") & """"
        Dim strDescr As String = """" & txtDescr.Text.Replace("""", """""") & """"
        Dim strStart As String = "CDATE(""" & dtpStart.Value.Date.ToString & """)"
        Dim strEnd As String = "CDATE(""" & dtpEnd.Value.Date.ToString & """)"

        If Mode = Enumerations.DialogMode.NewRecord Then
            Return objPeriod.Save(strName & "," & strDescr & "," & strStart & "," & strEnd & ",False")
        End If
        Return objPeriod.ReSave("SET PeriodName = " & strName & ", PeriodDescr = " & strDescr & ", StartDate = " & strStart & ", EndDate = " & strEnd & " WHERE ID = """ & mstrObjectID.Replace("""", """""") & """")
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
