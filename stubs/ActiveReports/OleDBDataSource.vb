' Plain stand-in for ActiveReports 3 (DataDynamics.ActiveReports.DataSources.OleDBDataSource): the
' data source of a bound report, a Jet connection string and the SQL to run. The rows come from the
' Jet replacement (stubs/JetSqlite), which turns the Jet SQL into SQLite and names the columns as Jet does.

Namespace DataSources

    Public Class OleDBDataSource
        Public Property ConnectionString As String
        Public Property SQL As String
        Public Property CommandTimeout As Integer
        ' Values for the ? marks of the SQL, in their order.
        Public ReadOnly Property Parameters As New List(Of Object)

        Public Sub New(ByVal connectionString As String, ByVal sql As String, ByVal commandTimeout As Integer)
            Me.ConnectionString = connectionString
            Me.SQL = sql
            Me.CommandTimeout = commandTimeout
        End Sub

        ' Reads all rows at once, so the connection is closed again before the report prints.
        Friend Sub Load(ByRef names As IList(Of String), ByRef rows As IList(Of Object()))
            Using objConnection As New JetSqlite.JetConnection(ConnectionString)
                objConnection.Open()
                Dim objResult As JetSqlite.JetResult = objConnection.Execute(SQL, Parameters)
                names = objResult.ColumnNames
                rows = objResult.Rows
            End Using
        End Sub
    End Class

End Namespace
