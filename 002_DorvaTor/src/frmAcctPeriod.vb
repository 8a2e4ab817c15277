''' <summary>
''' Adds or edits an accounting period (ACCOUNTINGPERIOD) for frmAccountingPeriodMgr. Its Active box
''' makes the period the active one (the others become inactive) or takes it off.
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
            chkActive.Checked = CBool(dataRead("IsActive"))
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
            If Not objPeriod.Save(strName & "," & strDescr & "," & strStart & "," & strEnd & ",False") Then Return False
            mstrObjectID = objPeriod.ObjectID
        ElseIf Not objPeriod.ReSave("SET PeriodName = " & strName & ", PeriodDescr = " & strDescr & ", StartDate = " & strStart & ", EndDate = " & strEnd & " WHERE ID = """ & mstrObjectID.Replace("""", """""") & """") Then
            Return False
        End If

        ' One period is active at a time: making this one active makes the others inactive.
        If chkActive.Checked Then
            AccountingPeriod.MakePeriodActive(frmMain.objCulture.DatabaseConnString, mstrObjectID)
        Else
            AccountingPeriod.MakePeriodInActive(frmMain.objCulture.DatabaseConnString, mstrObjectID)
        End If
        Return True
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
