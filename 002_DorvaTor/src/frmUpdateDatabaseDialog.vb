''' <summary>
''' Runs the UPDATE.SQL file that an update left in the user's folder against the database, one
''' statement at a time, showing its progress, then deletes the file so it runs once, and closes.
''' A statement ends with a line ending in ";".
''' </summary>
Public Class frmUpdateDatabaseDialog
    Private mstrSQLFilePath As String
    Private mstrConnString As String

    Public Sub New(ByVal sqlFilePath As String, ByVal connString As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        mstrSQLFilePath = sqlFilePath
        mstrConnString = connString
    End Sub

    Private Sub frmUpdateDatabaseDialog_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim arrStatements As New ArrayList
        Dim sbStatement As New System.Text.StringBuilder
        For Each strLine As String In IO.File.ReadAllLines(mstrSQLFilePath)
            sbStatement.AppendLine(strLine)
            If strLine.Trim.EndsWith(";") Then
                arrStatements.Add(sbStatement.ToString.Trim)
                sbStatement.Length = 0
            End If
        Next
        If sbStatement.ToString.Trim <> "" Then arrStatements.Add(sbStatement.ToString.Trim)

        Dim objDataAccess As New DataAccess(mstrConnString)
        progBar.Maximum = arrStatements.Count
        For Each strSQL As String In arrStatements
            ' Quiet, as in DatabaseUpdate: a statement that is already applied fails silently.
            objDataAccess.blnExecuteSQL(strSQL, True)
            objDataAccess.Close()
            progBar.Value += 1
            progBar.Refresh()
        Next
        objDataAccess = Nothing

        IO.File.Delete(mstrSQLFilePath)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
