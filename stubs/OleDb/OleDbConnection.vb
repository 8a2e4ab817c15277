' Stands in for System.Data.OleDb's connection, command and exception (Mono has no OleDb): compiled
' into DorvaTor as source, and handing the work on to the Jet replacement in stubs/JetSqlite.
' Only what DorvaTor calls does anything.

Imports System.Data.Common
Imports JetSqlite

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbConnection
        Inherits DbConnection

        Private m_objJet As New JetConnection("")

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            m_objJet = New JetConnection(connectionString)
        End Sub

        Public Overrides Property ConnectionString() As String
            Get
                Return m_objJet.ConnectionString
            End Get
            Set(ByVal value As String)
                Close()
                m_objJet = New JetConnection(value)
            End Set
        End Property

        Public Overrides ReadOnly Property Database() As String
            Get
                Return ""
            End Get
        End Property

        'The database file.
        Public Overrides ReadOnly Property DataSource() As String
            Get
                Return m_objJet.DataSource
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion() As String
            Get
                Return "04.00.0000"
            End Get
        End Property

        Public Overrides ReadOnly Property State() As ConnectionState
            Get
                Return If(m_objJet.IsOpen, ConnectionState.Open, ConnectionState.Closed)
            End Get
        End Property

        Friend ReadOnly Property Jet() As JetConnection
            Get
                Return m_objJet
            End Get
        End Property

        Public Overrides Sub Open()
            Try
                m_objJet.Open()
            Catch ex As JetException
                Throw New OleDbException(ex)
            End Try
        End Sub

        Public Overrides Sub Close()
            m_objJet.Close()
        End Sub

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            Throw New NotSupportedException()
        End Sub

        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            Throw New NotSupportedException()
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New OleDbCommand("", Me)
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public NotInheritable Class OleDbCommand
        Inherits DbCommand

        Private m_objConnection As OleDbConnection
        Private ReadOnly m_objParameters As New OleDbParameterCollection()

        Public Sub New()
            CommandText = ""
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            m_objConnection = connection
        End Sub

        Public Overrides Property CommandText() As String
        Public Overrides Property CommandTimeout() As Integer = 30
        Public Overrides Property CommandType() As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible() As Boolean
        Public Overrides Property UpdatedRowSource() As UpdateRowSource = UpdateRowSource.Both

        Public Shadows Property Connection() As OleDbConnection
            Get
                Return m_objConnection
            End Get
            Set(ByVal value As OleDbConnection)
                m_objConnection = value
            End Set
        End Property

        Protected Overrides Property DbConnection() As DbConnection
            Get
                Return m_objConnection
            End Get
            Set(ByVal value As DbConnection)
                m_objConnection = CType(value, OleDbConnection)
            End Set
        End Property

        Public Shadows ReadOnly Property Parameters() As OleDbParameterCollection
            Get
                Return m_objParameters
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection() As DbParameterCollection
            Get
                Return m_objParameters
            End Get
        End Property

        Protected Overrides Property DbTransaction() As DbTransaction

        Public Overrides Sub Cancel()
        End Sub

        Public Overrides Sub Prepare()
        End Sub

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New OleDbParameter()
        End Function

        'Runs the statement; the rows come back read to the end, so the file is free for other connections.
        Private Function Run(ByVal behavior As CommandBehavior) As JetResult
            If m_objConnection Is Nothing OrElse m_objConnection.State <> ConnectionState.Open Then
                Throw New InvalidOperationException("ExecuteReader requires an open and available Connection. The connection's current state is Closed.")
            End If
            Dim colValues As New List(Of Object)
            For Each objParameter As OleDbParameter In m_objParameters
                colValues.Add(objParameter.Value)
            Next
            Try
                Return m_objConnection.Jet.Execute(CommandText, colValues, (behavior And CommandBehavior.KeyInfo) <> 0)
            Catch ex As JetException
                Throw New OleDbException(ex)
            End Try
        End Function

        Public Shadows Function ExecuteReader() As OleDbDataReader
            Return ExecuteReader(CommandBehavior.Default)
        End Function

        Public Shadows Function ExecuteReader(ByVal behavior As CommandBehavior) As OleDbDataReader
            Dim objResult As JetResult = Run(behavior)
            Return New OleDbDataReader(objResult, If((behavior And CommandBehavior.CloseConnection) <> 0, m_objConnection, Nothing))
        End Function

        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            Return ExecuteReader(behavior)
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Return Run(CommandBehavior.Default).RecordsAffected
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Dim objResult As JetResult = Run(CommandBehavior.Default)
            If objResult.Rows.Count = 0 OrElse objResult.ColumnNames.Count = 0 Then Return Nothing
            Return objResult.Rows(0)(0)
        End Function
    End Class

    'An error the database reported.
    <Serializable()>
    Public NotInheritable Class OleDbException
        Inherits DbException

        Friend Sub New(ByVal innerException As JetException)
            MyBase.New(innerException.Message, innerException)
        End Sub
    End Class

End Namespace
