''' <summary>
''' Adds or edits a master client task (MASTERCLIENTTASKS) that frmMasterClientTasksMgr shows.
''' </summary>
Public Class frmMasterClientTask
    Inherits dlgBaseDialog

    Private mstrObjectID As String = ""
    ' Parallel to the items of each combo: entry i holds the ID of item i.
    Private mobjRealRemindTypeIDs As New ArrayList
    Private mobjTaskTypeIDs As New ArrayList
    Private mobjPriorityIDs As New ArrayList
    Private mobjSeverityIDs As New ArrayList

    Public Sub New(ByVal argMode As Enumerations.DialogMode, ByVal ObjectId As String)
        MyBase.New(argMode, "RealRemind Task")
        InitializeComponent()

        Dim objTask As New ClientMasterTask(frmMain.objCulture)
        Dim strConn As String = frmMain.objCulture.DatabaseConnString
        objTask.InitListUI("SELECT ID, Name FROM REALREMINDTYPE ORDER BY Name", "Name", cboRealRemindType, mobjRealRemindTypeIDs, strConn)
        objTask.InitListUI("SELECT ID, TypeName FROM TASKTYPE ORDER BY TypeName", "TypeName", cboTaskType, mobjTaskTypeIDs, strConn)
        objTask.InitListUI("SELECT ID, Priority FROM PRIORITY ORDER BY SortOrdinal", "Priority", cboPriority, mobjPriorityIDs, strConn)
        objTask.InitListUI("SELECT ID, Severity FROM SEVERITY ORDER BY SortOrdinal", "Severity", cboSeverity, mobjSeverityIDs, strConn)

        If argMode = Enumerations.DialogMode.EditRecord AndAlso ObjectId IsNot Nothing Then
            mstrObjectID = ObjectId
            Dim dataRead As OleDb.OleDbDataReader = objTask.GetRecord(ObjectId)
            While dataRead.Read()
                txtName.Text = DataAccess.DBNz(dataRead("Name"))
                txtDescr.Text = DataAccess.DBNz(dataRead("Description"))
                cboRealRemindType.SelectedIndex = mobjRealRemindTypeIDs.IndexOf(DataAccess.DBNz(dataRead("RealRemindTypeID")))
                cboTaskType.SelectedIndex = mobjTaskTypeIDs.IndexOf(DataAccess.DBNz(dataRead("TypeID")))
                cboPriority.SelectedIndex = mobjPriorityIDs.IndexOf(DataAccess.DBNz(dataRead("PriorityID")))
                cboSeverity.SelectedIndex = mobjSeverityIDs.IndexOf(DataAccess.DBNz(dataRead("SeverityID")))
                chkIncludeReminder.Checked = CBool(dataRead("IncludeReminder"))
                chkIncludeScheduleItem.Checked = CBool(dataRead("IncludeScheduleItem"))
            End While
            dataRead.Close()
            objTask.DataAccObject.Close()
            Me.Text = "Edit RealRemind Task - " & txtName.Text
        End If
    End Sub

    ''' <summary>The selected item's ID as a quoted SQL string, "" when nothing is selected.</summary>
    Private Shared Function SelectedID(ByVal argCombo As ComboBox, ByVal argIDs As ArrayList) As String
        If argCombo.SelectedIndex < 0 Then Return """"""
        Return """" & argIDs(argCombo.SelectedIndex).ToString().Replace("""", """""") & """"
    End Function

    Protected Overrides Function Save() As Boolean
        If txtName.Text.Length = 0 OrElse cboRealRemindType.SelectedIndex < 0 Then
            MessageBox.Show("A Task Name and a RealRemind Date are required for a RealRemind Task record", "Required Field", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        Dim objTask As New ClientMasterTask(frmMain.objCulture)
        Dim strName As String = """" & txtName.Text.Replace("""", """""") & """"
        Dim strDescr As String = """" & txtDescr.Text.Replace("""", """""") & """"
        Dim strRealRemindType As String = SelectedID(cboRealRemindType, mobjRealRemindTypeIDs)
        Dim strType As String = SelectedID(cboTaskType, mobjTaskTypeIDs)
        Dim strPriority As String = SelectedID(cboPriority, mobjPriorityIDs)
        Dim strSeverity As String = SelectedID(cboSeverity, mobjSeverityIDs)

        If Mode = Enumerations.DialogMode.NewRecord Then
            Return objTask.Save(strName & "," & strRealRemindType & "," & strType & "," & strDescr & "," & strPriority & "," & strSeverity & "," & _
                                chkIncludeReminder.Checked & "," & chkIncludeScheduleItem.Checked)
        End If
        Return objTask.ReSave("SET Name = " & strName & ", RealRemindTypeID = " & strRealRemindType & ", TypeID = " & strType & _
                              ", Description = " & strDescr & ", PriorityID = " & strPriority & ", SeverityID = " & strSeverity & _
                              ", IncludeReminder = " & chkIncludeReminder.Checked & ", IncludeScheduleItem = " & chkIncludeScheduleItem.Checked & _
                              " WHERE ID = """ & mstrObjectID.Replace("""", """""") & """")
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
