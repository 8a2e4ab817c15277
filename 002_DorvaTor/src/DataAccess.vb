Imports System.Data.OleDb

''' <summary>
''' Wraps a single OleDbConnection built from a connection string. blnExecuteSQL reopens that
''' connection on each call and returns a reader that closes it again when the reader is closed,
''' while the dataset and adapter helpers build connections of their own from the stored string.
''' </summary>
Public Class DataAccess

    ''' <summary>
    ''' Kept so that GetDataSet, GetReportDataSet and GetTenantAdaptor can create connections that
    ''' are independent of _objConnection.
    ''' </summary>
    Private _DBConnString As String
    ''' <summary>
    ''' Shared state: the parameterless blnExecuteSQL runs whatever was last stored here by the SQL
    ''' property, the string overload or RecordExists.
    ''' </summary>
    Private _SQL As String
    Private _objConnection As OleDbConnection
    Private _objCommand As OleDbCommand

    Public ReadOnly Property DBConnString() As String
        Get
            Return _DBConnString
        End Get
    End Property

    Public ReadOnly Property DatabaseName() As String
        Get
            Return _objConnection.Database
        End Get
    End Property

    ''' <summary>
    ''' DatabaseCompacter treats this value as the file path of the database, so the connection
    ''' string must name a file.
    ''' </summary>
    Public ReadOnly Property DatabasePath() As String
        Get
            Return _objConnection.DataSource
        End Get
    End Property

    Public Property SQL() As String
        Get
            Return _SQL
        End Get
        Set(ByVal Value As String)
            _SQL = Value
        End Set
    End Property

    ''' <summary>
    ''' Despite the name, nothing is raised: it shows a modal box built as "code - message" plus the
    ''' exception text, then returns to the caller.
    ''' </summary>
    Public Sub ThrowErrorMessage(ByRef arg_objExc As Exception, ByVal arg_intInternalErrorCode As Integer, ByVal arg_strMessage As String, ByVal arg_objErrorTypeIcon As System.Windows.Forms.MessageBoxIcon)
        MessageBox.Show(arg_intInternalErrorCode.ToString + " - " + arg_strMessage + " The error message (for technical support personnel) is: " & arg_objExc.Message & " Please contact your developer.", "Application Error", MessageBoxButtons.OK, arg_objErrorTypeIcon)

    End Sub

    ''' <summary>
    ''' The connection is only constructed here, not opened. If the connection string cannot be
    ''' parsed, error 1001 is shown and End terminates the whole process.
    ''' </summary>
    Public Sub New(ByVal arg_strConnectionString As String)
        Try
            _DBConnString = arg_strConnectionString
            _objConnection = New OleDbConnection(_DBConnString)
        Catch ex As Exception
            Me.ThrowErrorMessage(ex, 1001, "Could not initialize data connection.", MessageBoxIcon.Error)
            End
        End Try
    End Sub

    ' QuietMode added for ClientEdit insert new customer workaround for record which no longer exists - when someone has changed the tenant name/record.
    Public Function blnExecuteSQL(ByVal strSQL As String, Optional ByVal QuietMode As Boolean = False) As OleDbDataReader
        ' Overwrites _SQL, so a later parameterless call reruns this same statement.
        _SQL = strSQL
        Return blnExecuteSQL(QuietMode)
    End Function

    ''' <summary>
    ''' Any open connection is closed before reopening, so only one reader per instance should be in
    ''' use at a time. Non-query statements also run through ExecuteReader, and the connection stays
    ''' open until the returned reader or Close closes it.
    ''' </summary>
    Public Function blnExecuteSQL(Optional ByVal QuietMode As Boolean = False) As OleDbDataReader
        Try
            _objCommand = New System.Data.OleDb.OleDbCommand(_SQL, _objConnection)

            If (_objConnection.State = ConnectionState.Open) Then
                _objConnection.Close()
            End If

            _objConnection.Open()

            Return _objCommand.ExecuteReader(System.Data.CommandBehavior.CloseConnection)

        Catch ex As Exception
            ' In quiet mode every error is swallowed and Nothing is returned, so callers must test
            ' the result for Nothing.
            If (QuietMode = False) Then
                ' Case-insensitive match on the provider message. With a network database it
                ' switches the setting back to local, saves it and exits; otherwise it shows error
                ' 9999 and End stops the process.
                If InStr(ex.Message, "Could not find file", CompareMethod.Text) <> 0 Then
                    If My.Settings.UseNetworkDatabase Then
                        MessageBox.Show("The networked database file appears to be missing.  An error occurred: " + ex.Message + " The system will now revert to the local database.  Please re-start the program and select a new network database from the Tools --> Options --> Database tab.", "Cannot Find Network Database", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        My.Settings.UseNetworkDatabase = False
                        My.Settings.Save()
                        Application.Exit()
                        End
                    End If
                    Me.ThrowErrorMessage(ex, 9999, "The database appears to be missing or corrupted.  The program cannot continue, and will now terminate.", MessageBoxIcon.Error)
                    End
                End If
                ' The remaining errors are only reported, and execution continues to return
                ' Nothing.
                If InStr(ex.Message, "Unspecified", CompareMethod.Text) <> 0 Then
                    Me.ThrowErrorMessage(ex, 9999, "The database is locked by another user or a currently running process.  You should restart the program.  If this error message persists, please contact technical support.", MessageBoxIcon.Error)
                Else
                    Me.ThrowErrorMessage(ex, 9999, "ExecuteSQL Error", MessageBoxIcon.Error)
                End If
            End If
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Not wrapped in Try, so a failed open throws to the caller instead of returning False.
    ''' </summary>
    Public Function Open() As Boolean
        _objConnection.Open()
        If (_objConnection.State = ConnectionState.Open) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Closing an already closed OleDbConnection does nothing, so this also serves as a check that
    ''' the connection is closed.
    ''' </summary>
    Public Function Close() As Boolean
        _objConnection.Close()
        If (_objConnection.State = ConnectionState.Closed) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Returns False only when Dispose itself throws.
    ''' </summary>
    Public Function DisposeConnection() As Boolean
        Try
            _objConnection.Dispose()
        Catch ex As Exception
            Return False
        End Try

        Return True
    End Function

    Private Function strGenerateGUID() As System.Guid
        Return System.Guid.NewGuid
    End Function

    Public Shared Function DBNz(ByRef Field As Object) As String

        'change nulls to zero length strings:

        If IsDBNull(Field) Then
            DBNz = ""
        Else
            DBNz = Field.ToString
        End If

    End Function

    ''' <summary>
    ''' A DBNull value becomes the current local date and time, not midnight. For example, a null
    ''' read at 14:30 yields today at 14:30.
    ''' </summary>
    Public Shared Function DBNz_Date(ByRef Field As Object) As DateTime

        'change nulls to today's date:

        If IsDBNull(Field) Then
            DBNz_Date = Now
        Else
            DBNz_Date = CType(Field, DateTime)
        End If

    End Function

    Public Function GetTenantAdaptor() As OleDbDataAdapter
        'fixing hard coded Tenant connections
        '----------------------------------------------------------------

        Dim objAdaptor As OleDbDataAdapter
        ' The adapter is given a connection string, so it creates and opens its own connection
        ' whenever it fills.
        objAdaptor = New OleDbDataAdapter("SELECT * FROM TENANTS;", _DBConnString)
        Return objAdaptor

    End Function

    Public Function RecordExists(ByVal argTable As String, ByVal argColumn As String, ByVal argWhere As String) As Boolean
        ' The parts are joined verbatim, so argWhere must include the WHERE keyword. For example,
        ' ("CUSTOMER","ID","WHERE ID = 'x'") gives "SELECT COUNT(ID) as RecordCount FROM CUSTOMER
        ' WHERE ID = 'x'".
        _SQL = "SELECT COUNT(" + argColumn + ") as RecordCount FROM " + argTable + " " + argWhere
        Dim bResult As Boolean = False
        ' Runs quietly, so a bad table name or query yields False without any message.
        Dim objDataReader As OleDbDataReader = Me.blnExecuteSQL(True)
        If objDataReader Is Nothing Then Return bResult
        ' COUNT returns a single row, so the result is simply whether that count is above zero.
        While objDataReader.Read
            If CInt(objDataReader("RecordCount")) > 0 Then
                bResult = True
            Else
                bResult = False
            End If
        End While
        objDataReader.Close()

        Return bResult
    End Function

    Public Function GetDataSet(ByVal arg_strSQL As String, ByVal arg_tableName As String) As DataSet
        ' A fresh connection is made per call. Fill opens it if it is closed and closes it again
        ' afterwards.
        Dim objDBConnection As New OleDb.OleDbConnection(DBConnString)
        Dim objDataSet As DataSet
        Dim objDataAdapter As OleDbDataAdapter = New OleDbDataAdapter
        Dim objData As New DataSet

        objDataAdapter.SelectCommand = New OleDbCommand(arg_strSQL, objDBConnection)

        Try
            ' Only OleDbException is caught, returning Nothing; other exception types reach the
            ' caller.
            objDataAdapter.Fill(objData, arg_tableName)
        Catch objExc As OleDbException
            If objDBConnection IsNot Nothing Then
                objDBConnection.Close()
                objDBConnection = Nothing
            End If
            objDataSet = Nothing
            Return objDataSet
        End Try

        If objDBConnection IsNot Nothing Then
            objDBConnection.Close()
            objDBConnection = Nothing
        End If
        Return objData


    End Function

    Public Function GetReportDataSet(ByVal arg_strReportKey As String) As DataSet
        Dim strSQL As String = ""
        ' Only the key "Accounts" has a query; any other key leaves strSQL empty.
        Select Case arg_strReportKey
            Case "Accounts"
                strSQL = "SELECT ACCOUNT.AccountName, ACCOUNT.Description, ACCOUNT.GLCode, ACCOUNTTYPE.Type FROM ACCOUNTTYPE INNER JOIN ACCOUNT ON ACCOUNTTYPE.ID = ACCOUNT.AccountTypeID;"
        End Select

        ' Set up connection object 
        Dim objDBConnection As New OleDb.OleDbConnection
        Dim objDataSet As DataSet
        Dim objDataAdapter As OleDbDataAdapter = New OleDbDataAdapter
        Dim objData As New DataSet

        objDBConnection.ConnectionString = DBConnString

        objDataAdapter.SelectCommand = New OleDbCommand(strSQL, objDBConnection)

        Try
            ' No table name is given, so the result table gets the adapter's default name.
            objDataAdapter.Fill(objData)
        Catch objExc As OleDbException
            objDataSet = Nothing
            Return objDataSet
        End Try

        Return objData

    End Function
End Class
