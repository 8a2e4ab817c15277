' Part of the Jet replacement (see JetConnection.vb): the rows and columns one statement returned,
' read to the end at once, with Jet's column names and Jet's value types.

Imports System.Globalization
Imports Mono.Data.Sqlite

Public NotInheritable Class JetResult
    Private ReadOnly m_colNames As New List(Of String)
    Private ReadOnly m_colTypes As New List(Of Type)
    Private ReadOnly m_colTypeNames As New List(Of String)
    Private ReadOnly m_colRows As New List(Of Object())
    Private m_intRecordsAffected As Integer = -1
    Private m_objSchema As DataTable

    Public ReadOnly Property ColumnNames() As IList(Of String)
        Get
            Return m_colNames
        End Get
    End Property

    Public ReadOnly Property ColumnTypes() As IList(Of Type)
        Get
            Return m_colTypes
        End Get
    End Property

    'The column's declared type in the database ("" for an expression).
    Public ReadOnly Property DataTypeNames() As IList(Of String)
        Get
            Return m_colTypeNames
        End Get
    End Property

    Public ReadOnly Property Rows() As IList(Of Object())
        Get
            Return m_colRows
        End Get
    End Property

    'Rows changed by INSERT, UPDATE or DELETE; -1 for a SELECT.
    Public ReadOnly Property RecordsAffected() As Integer
        Get
            Return m_intRecordsAffected
        End Get
    End Property

    'Only when asked for: one row a column (ColumnName, BaseTableName, BaseColumnName, IsKey, …).
    Public ReadOnly Property SchemaTable() As DataTable
        Get
            Return m_objSchema
        End Get
    End Property

    'Position of a column: exact name first, then without regard to case; -1 if there is none.
    Public Function Ordinal(ByVal name As String) As Integer
        Dim intIndex As Integer = m_colNames.IndexOf(name)
        If intIndex >= 0 Then Return intIndex
        For i As Integer = 0 To m_colNames.Count - 1
            If String.Equals(m_colNames(i), name, StringComparison.OrdinalIgnoreCase) Then Return i
        Next
        Return -1
    End Function

    Friend Shared Function Load(ByVal reader As SqliteDataReader, ByVal translation As JetSqlTranslator.Translation, ByVal connection As SqliteConnection, ByVal withSchema As Boolean) As JetResult
        Dim objResult As New JetResult()
        'Asked for key information, SQLite adds hidden key columns after the selected ones: they are left out.
        Dim intCount As Integer = reader.VisibleFieldCount
        Dim blnDeclared(intCount - 1) As Boolean
        For i As Integer = 0 To intCount - 1
            'SQLite names the second column of a name that * brings twice "Name:1"; Jet qualifies both below.
            objResult.m_colNames.Add(System.Text.RegularExpressions.Regex.Replace(reader.GetName(i), ":\d+$", ""))
            Dim strType As String = If(reader.GetDataTypeName(i), "")
            objResult.m_colTypeNames.Add(strType)
            blnDeclared(i) = strType <> ""
            objResult.m_colTypes.Add(If(blnDeclared(i), reader.GetFieldType(i), GetType(Object)))
        Next
        If withSchema OrElse HasDuplicateNames(objResult.m_colNames) Then
            objResult.m_objSchema = reader.GetSchemaTable()
            While objResult.m_objSchema.Rows.Count > intCount
                objResult.m_objSchema.Rows.RemoveAt(intCount)
            End While
        End If
        While reader.Read()
            Dim objRow(intCount - 1) As Object
            For i As Integer = 0 To intCount - 1
                objRow(i) = ReadValue(reader, i, objResult.m_colTypes(i))
            Next
            objResult.m_colRows.Add(objRow)
        End While
        objResult.m_intRecordsAffected = reader.RecordsAffected
        For i As Integer = 0 To intCount - 1
            If Not blnDeclared(i) Then objResult.SettleExpressionType(i)
        Next
        objResult.QualifyDuplicateNames(translation, connection)
        If objResult.m_objSchema IsNot Nothing Then
            For i As Integer = 0 To objResult.m_objSchema.Rows.Count - 1
                objResult.m_objSchema.Rows(i)("ColumnName") = objResult.m_colNames(i)
            Next
            If Not withSchema Then objResult.m_objSchema = Nothing
        End If
        Return objResult
    End Function

    Private Shared Function ReadValue(ByVal reader As SqliteDataReader, ByVal index As Integer, ByVal fieldType As Type) As Object
        If reader.IsDBNull(index) Then Return DBNull.Value
        If fieldType Is GetType(Object) Then Return reader.GetValue(index)
        Try
            Return reader.GetValue(index)
        Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException
            'Text that does not read as the declared type (a date in another format, "" in a number column).
            Dim strText As String
            Try
                strText = reader.GetString(index)
            Catch exText As Exception
                Return DBNull.Value
            End Try
            If strText.Trim() = "" Then Return DBNull.Value
            If fieldType Is GetType(DateTime) Then
                Dim datValue As DateTime
                If DateTime.TryParse(strText, CultureInfo.CurrentCulture, DateTimeStyles.None, datValue) Then Return datValue
            End If
            If fieldType Is GetType(Boolean) Then Return strText <> "0" AndAlso Not strText.Equals("False", StringComparison.OrdinalIgnoreCase)
            Return strText
        End Try
    End Function

    'An expression column gets one type for all its rows: whole numbers, numbers, or text when they mix.
    Private Sub SettleExpressionType(ByVal index As Integer)
        Dim objType As Type = Nothing
        For Each objRow As Object() In m_colRows
            If IsDBNull(objRow(index)) Then Continue For
            Dim objValueType As Type = objRow(index).GetType()
            If objType Is Nothing OrElse objType Is objValueType Then
                objType = objValueType
            ElseIf IsNumber(objType) AndAlso IsNumber(objValueType) Then
                objType = GetType(Double)
            Else
                objType = GetType(String)
            End If
        Next
        If objType Is Nothing Then objType = GetType(String)
        m_colTypes(index) = objType
        For Each objRow As Object() In m_colRows
            If Not IsDBNull(objRow(index)) Then objRow(index) = Convert.ChangeType(objRow(index), objType, CultureInfo.InvariantCulture)
        Next
    End Sub

    Private Shared Function IsNumber(ByVal t As Type) As Boolean
        Return t Is GetType(Long) OrElse t Is GetType(Integer) OrElse t Is GetType(Double) OrElse t Is GetType(Decimal) OrElse t Is GetType(Single)
    End Function

    Private Shared Function HasDuplicateNames(ByVal names As IList(Of String)) As Boolean
        Dim colSeen As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        For Each strName As String In names
            If Not colSeen.Add(strName) Then Return True
        Next
        Return False
    End Function

    'Jet names a column that a join returns twice "TABLE.Column", with the table (or alias) as the SQL writes it.
    Private Sub QualifyDuplicateNames(ByVal translation As JetSqlTranslator.Translation, ByVal connection As SqliteConnection)
        If Not HasDuplicateNames(m_colNames) Then Return
        Dim colQualifiers As List(Of String) = translation.SelectQualifiers(Function(table) TableColumnCount(connection, table))
        If colQualifiers Is Nothing OrElse colQualifiers.Count <> m_colNames.Count Then
            colQualifiers = New List(Of String)
            For Each objRow As DataRow In m_objSchema.Rows
                colQualifiers.Add(If(IsDBNull(objRow("BaseTableName")), "", CStr(objRow("BaseTableName"))))
            Next
        End If
        Dim colCounts As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
        For Each strName As String In m_colNames
            colCounts(strName) = If(colCounts.ContainsKey(strName), colCounts(strName), 0) + 1
        Next
        For i As Integer = 0 To m_colNames.Count - 1
            If colCounts(m_colNames(i)) > 1 AndAlso colQualifiers(i) <> "" Then m_colNames(i) = colQualifiers(i) & "." & m_colNames(i)
        Next
    End Sub

    Private Shared Function TableColumnCount(ByVal connection As SqliteConnection, ByVal table As String) As Integer
        Using objCommand As SqliteCommand = connection.CreateCommand()
            objCommand.CommandText = "SELECT COUNT(*) FROM pragma_table_info(?)"
            objCommand.Parameters.Add(New SqliteParameter() With {.Value = table})
            Return CInt(objCommand.ExecuteScalar())
        End Using
    End Function
End Class
