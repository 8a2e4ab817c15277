' Replacement for Jet's OLE DB provider (Microsoft.Jet.OLEDB.4.0): the database file is a SQLite
' file, opened through Mono.Data.Sqlite, and the Jet SQL the code sends is turned into SQLite SQL
' by JetSqlTranslator before it runs.
'
' How to use it (the OleDb classes in stubs/OleDb, ADODB, DAO and the report data source do this):
'   Dim cn As New JetSqlite.JetConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=C:\x\database.mdb;")
'   cn.Open()                                     ' JetException "Could not find file '…'." if it is missing
'   Dim r As JetSqlite.JetResult = cn.Execute("SELECT * FROM COUNTRY WHERE ID = ?", New Object() {id})
'   For Each row As Object() In r.Rows : … row(r.Ordinal("Name")) … : Next   ' rows are loaded at once
'   cn.Execute("UPDATE COUNTRY SET Name = ""x"" WHERE ID = ?", New Object() {id})   ' r.RecordsAffected
'   cn.Close()
' Connection strings: "…;Data Source=<file>;…" or "File Name=<file>.udl" (the UDL names the file).
' Errors come as JetException (a DbException) with Jet's wording where it means the same.
' JetConnection.Compact(source, target) writes a compacted copy of a database file.

Imports System.IO
Imports Mono.Data.Sqlite

Public Class JetConnection
    Implements IDisposable

    Private ReadOnly m_strConnectionString As String
    Private m_objSqlite As SqliteConnection

    'Never throws: Jet's connection accepts an empty or unusable string until it is opened.
    Public Sub New(ByVal connectionString As String)
        m_strConnectionString = If(connectionString, "")
    End Sub

    Public ReadOnly Property ConnectionString() As String
        Get
            Return m_strConnectionString
        End Get
    End Property

    'The database file named by the connection string (through its UDL file where it names one), as written.
    Public ReadOnly Property DataSource() As String
        Get
            Return GetDataSource(m_strConnectionString)
        End Get
    End Property

    Public ReadOnly Property IsOpen() As Boolean
        Get
            Return m_objSqlite IsNot Nothing
        End Get
    End Property

    Public Sub Open()
        If m_objSqlite IsNot Nothing Then Return
        Dim strSource As String = DataSource
        If strSource = "" Then Throw New JetException("Could not find installable ISAM.")
        Dim strFile As String = LocalPath(strSource)
        If Not File.Exists(strFile) Then Throw New JetException("Could not find file '" & strSource & "'.")
        Dim objConnection As New SqliteConnection("Data Source=" & strFile & ";Version=3;FailIfMissing=True;Default Timeout=30")
        Try
            objConnection.Open()
        Catch ex As SqliteException
            objConnection.Dispose()
            Throw ToJetException(ex)
        End Try
        m_objSqlite = objConnection
    End Sub

    Public Sub Close()
        If m_objSqlite Is Nothing Then Return
        m_objSqlite.Dispose()
        m_objSqlite = Nothing
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Close()
    End Sub

    'Runs one Jet statement (or several separated by ";"); "?" markers take the parameters in order.
    'Rows are read to the end and the statement released before this returns.
    'withSchema also fills JetResult.SchemaTable (base table and column of each result column, keys).
    Public Function Execute(ByVal sql As String, Optional ByVal parameters As IList(Of Object) = Nothing, Optional ByVal withSchema As Boolean = False) As JetResult
        If m_objSqlite Is Nothing Then Throw New InvalidOperationException("The connection is not open.")
        Dim objTranslation As JetSqlTranslator.Translation = JetSqlTranslator.Translate(sql)
        If objTranslation.Sql.Trim() = "" Then Return New JetResult()
        Try
            Using objCommand As SqliteCommand = m_objSqlite.CreateCommand()
                objCommand.CommandText = objTranslation.Sql
                If parameters IsNot Nothing Then
                    For Each objValue As Object In parameters
                        Dim objParameter As SqliteParameter = objCommand.CreateParameter()
                        objParameter.Value = ToSqliteValue(objValue)
                        objCommand.Parameters.Add(objParameter)
                    Next
                End If
                Using objReader As SqliteDataReader = objCommand.ExecuteReader(If(withSchema, CommandBehavior.KeyInfo, CommandBehavior.Default))
                    Return JetResult.Load(objReader, objTranslation, m_objSqlite, withSchema)
                End Using
            End Using
        Catch ex As SqliteException
            Throw ToJetException(ex)
        End Try
    End Function

    'Writes a compacted copy of the database file sourceFile to targetFile (which must not exist).
    Public Shared Sub Compact(ByVal sourceFile As String, ByVal targetFile As String)
        Using objConnection As New JetConnection("Data Source=" & sourceFile)
            objConnection.Open()
            If File.Exists(LocalPath(targetFile)) Then Throw New JetException("Database '" & targetFile & "' already exists.")
            objConnection.Execute("VACUUM INTO ?", New Object() {LocalPath(targetFile)})
        End Using
    End Sub

    'The "Data Source" of a Jet connection string; "File Name=x.udl" reads it from the UDL file.
    Public Shared Function GetDataSource(ByVal connectionString As String) As String
        Dim strUdl As String = GetValue(connectionString, "File Name")
        If strUdl <> "" Then
            Dim strUdlFile As String = LocalPath(strUdl)
            If Not File.Exists(strUdlFile) Then Throw New JetException("Could not find file '" & strUdl & "'.")
            For Each strLine As String In File.ReadAllLines(strUdlFile)
                If strLine.StartsWith(";") OrElse strLine.StartsWith("[") Then Continue For
                Dim strSource As String = GetValue(strLine, "Data Source")
                If strSource = "" Then Continue For
                If Not Path.IsPathRooted(LocalPath(strSource)) Then strSource = Path.Combine(Path.GetDirectoryName(strUdlFile), strSource)
                Return strSource
            Next
            Return ""
        End If
        Return GetValue(connectionString, "Data Source")
    End Function

    Private Shared Function GetValue(ByVal connectionString As String, ByVal key As String) As String
        For Each strPart As String In If(connectionString, "").Split(";"c)
            Dim intEquals As Integer = strPart.IndexOf("="c)
            If intEquals > 0 AndAlso String.Equals(strPart.Substring(0, intEquals).Trim(), key, StringComparison.OrdinalIgnoreCase) Then
                Return strPart.Substring(intEquals + 1).Trim().Trim(""""c)
            End If
        Next
        Return ""
    End Function

    'Paths in the code are written with "\"; where that is no separator, it is taken as one.
    Public Shared Function LocalPath(ByVal fileName As String) As String
        If Path.DirectorySeparatorChar <> "\"c Then Return fileName.Replace("\"c, Path.DirectorySeparatorChar)
        Return fileName
    End Function

    Private Shared Function ToSqliteValue(ByVal value As Object) As Object
        If value Is Nothing Then Return DBNull.Value
        If TypeOf value Is DateTime Then Return JetSqlTranslator.FormatDate(CDate(value))
        If TypeOf value Is Boolean Then Return If(CBool(value), 1, 0)
        If TypeOf value Is Decimal Then Return CDbl(value)
        If TypeOf value Is Guid Then Return value.ToString()
        Return value
    End Function

    Private Shared Function ToJetException(ByVal ex As SqliteException) As JetException
        Dim strMessage As String = ex.Message.Replace(vbCr, " ").Replace(vbLf, " ")
        If strMessage.IndexOf("locked", StringComparison.OrdinalIgnoreCase) >= 0 OrElse strMessage.IndexOf("busy", StringComparison.OrdinalIgnoreCase) >= 0 Then
            strMessage = "Unspecified error: " & strMessage
        End If
        Return New JetException(strMessage, ex)
    End Function
End Class

'An error from the database, with the engine's message.
Public Class JetException
    Inherits System.Data.Common.DbException

    Public Sub New(ByVal message As String, Optional ByVal innerException As Exception = Nothing)
        MyBase.New(message, innerException)
    End Sub
End Class
