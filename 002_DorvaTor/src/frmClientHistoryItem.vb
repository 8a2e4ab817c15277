Imports System.Data.OleDb

''' <summary>
''' One contact history record of a client (CLIENTHISTORY): its date, action and description. A new
''' record is written through HistoryItem.RecordItem, as the program records its own; an edited one
''' is updated in place.
''' </summary>
Public Class frmClientHistoryItem

    Private ReadOnly mstrClientID As String
    Private ReadOnly mstrObjectID As String

    Public Sub New(ByVal argMode As Enumerations.DialogMode, ByVal ClientID As String, Optional ByVal ObjectId As String = Nothing)
        MyBase.New(argMode, "Contact History")
        InitializeComponent()
        mstrClientID = ClientID
        mstrObjectID = ObjectId
        For Each enmAction As Enumerations.ClientHistoryActions In [Enum].GetValues(GetType(Enumerations.ClientHistoryActions))
            cboAction.Items.Add(HistoryItem.GetClientActionTypeDescr(enmAction))
        Next
        cboAction.SelectedIndex = 0
        cboDate.Value = Now
        If argMode = Enumerations.DialogMode.EditRecord AndAlso ObjectId IsNot Nothing Then
            PopulateData(ObjectId)
            Me.Text = "Edit Contact History"
        End If
        txtDescription.Select()
    End Sub

    Private Sub PopulateData(ByVal ObjectId As String)
        Dim objHistory As New HistoryItem(frmMain.objCulture, Enumerations.HistoryItemType.ClientHistoryItem)
        Dim drHistory As OleDbDataReader = objHistory.GetRecord(ObjectId)
        Do While drHistory.Read
            cboDate.Value = CDate(drHistory.Item("DateEntered"))
            cboAction.SelectedItem = DataAccess.DBNz(drHistory.Item("Action"))
            txtDescription.Text = DataAccess.DBNz(drHistory.Item("Description"))
        Loop
        drHistory.Close()
        objHistory.DataAccObject.Close()
    End Sub

    Protected Overrides Function Save() As Boolean
        If txtDescription.Text.Length = 0 Then
            MessageBox.Show("You must supply a Description", "Required Field", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If
        If Mode = Enumerations.DialogMode.NewRecord Then
            Dim objHistory As New HistoryItem(frmMain.objCulture, Enumerations.HistoryItemType.ClientHistoryItem, mstrClientID, txtDescription.Text)
            objHistory.EntryDate = cboDate.Value
            objHistory.ClientHistoryAction = HistoryItem.GetClientActionType(cboAction.Text)
            Return objHistory.RecordItem("")
        End If
        Using objConnection As New OleDbConnection(frmMain.objCulture.DatabaseConnString)
            objConnection.Open()
            Using objCommand As New OleDbCommand("UPDATE CLIENTHISTORY SET DateEntered = ?, [Description] = ?, [Action] = ? WHERE ID = ?", objConnection)
                objCommand.Parameters.AddWithValue("?", cboDate.Value)
                objCommand.Parameters.AddWithValue("?", txtDescription.Text)
                objCommand.Parameters.AddWithValue("?", cboAction.Text)
                objCommand.Parameters.AddWithValue("?", mstrObjectID)
                objCommand.ExecuteNonQuery()
            End Using
        End Using
        Return True
    End Function

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If Save() Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub

End Class
