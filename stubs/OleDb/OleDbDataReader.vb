' Stands in for System.Data.OleDb's data reader (Mono has no OleDb): compiled into DorvaTor as
' source. It reads from rows the Jet replacement (stubs/JetSqlite) has already loaded, so no
' statement stays open on the file while the code writes through another connection.

Imports System.Data.Common
Imports JetSqlite

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbDataReader
        Inherits DbDataReader

        Private ReadOnly m_objResult As JetResult
        Private m_objCloseConnection As OleDbConnection
        Private m_intRow As Integer = -1
        Private m_blnClosed As Boolean

        Friend Sub New(ByVal result As JetResult, ByVal closeConnection As OleDbConnection)
            m_objResult = result
            m_objCloseConnection = closeConnection
        End Sub

        Public Overrides ReadOnly Property Depth() As Integer
            Get
                Return 0
            End Get
        End Property

        Public Overrides ReadOnly Property FieldCount() As Integer
            Get
                Return m_objResult.ColumnNames.Count
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows() As Boolean
            Get
                Return m_objResult.Rows.Count > 0
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed() As Boolean
            Get
                Return m_blnClosed
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected() As Integer
            Get
                Return m_objResult.RecordsAffected
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return GetValue(ordinal)
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return GetValue(GetOrdinal(name))
            End Get
        End Property

        Public Overrides Function Read() As Boolean
            If m_blnClosed Then Throw New InvalidOperationException("Invalid attempt to call Read when reader is closed.")
            If m_intRow < m_objResult.Rows.Count Then m_intRow += 1
            Return m_intRow < m_objResult.Rows.Count
        End Function

        Public Overrides Function NextResult() As Boolean
            m_intRow = m_objResult.Rows.Count
            Return False
        End Function

        Public Overrides Sub Close()
            m_blnClosed = True
            If m_objCloseConnection IsNot Nothing Then m_objCloseConnection.Close()
            m_objCloseConnection = Nothing
        End Sub

        Public Overrides Function GetName(ByVal ordinal As Integer) As String
            Return m_objResult.ColumnNames(ordinal)
        End Function

        'Names are found without regard to case, as Jet does; an unknown name is an IndexOutOfRangeException.
        Public Overrides Function GetOrdinal(ByVal name As String) As Integer
            Dim intOrdinal As Integer = m_objResult.Ordinal(name)
            If intOrdinal < 0 Then Throw New IndexOutOfRangeException(name)
            Return intOrdinal
        End Function

        Public Overrides Function GetFieldType(ByVal ordinal As Integer) As Type
            Return m_objResult.ColumnTypes(ordinal)
        End Function

        Public Overrides Function GetDataTypeName(ByVal ordinal As Integer) As String
            Return m_objResult.DataTypeNames(ordinal)
        End Function

        Public Overrides Function GetSchemaTable() As DataTable
            Return m_objResult.SchemaTable
        End Function

        Public Overrides Function GetValue(ByVal ordinal As Integer) As Object
            If m_intRow < 0 OrElse m_intRow >= m_objResult.Rows.Count Then Throw New InvalidOperationException("No data exists for the row/column.")
            Return m_objResult.Rows(m_intRow)(ordinal)
        End Function

        Public Overrides Function GetValues(ByVal values() As Object) As Integer
            Dim intCount As Integer = Math.Min(values.Length, FieldCount)
            For i As Integer = 0 To intCount - 1
                values(i) = GetValue(i)
            Next
            Return intCount
        End Function

        Public Overrides Function IsDBNull(ByVal ordinal As Integer) As Boolean
            Return Convert.IsDBNull(GetValue(ordinal))
        End Function

        Public Overrides Function GetBoolean(ByVal ordinal As Integer) As Boolean
            Return Convert.ToBoolean(GetValue(ordinal))
        End Function

        Public Overrides Function GetByte(ByVal ordinal As Integer) As Byte
            Return Convert.ToByte(GetValue(ordinal))
        End Function

        Public Overrides Function GetBytes(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Byte, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Dim bytValue() As Byte = CType(GetValue(ordinal), Byte())
            If buffer Is Nothing Then Return bytValue.Length
            Dim intCount As Integer = CInt(Math.Max(0, Math.Min(length, bytValue.Length - dataOffset)))
            Array.Copy(bytValue, dataOffset, buffer, bufferOffset, intCount)
            Return intCount
        End Function

        Public Overrides Function GetChar(ByVal ordinal As Integer) As Char
            Return Convert.ToChar(GetValue(ordinal))
        End Function

        Public Overrides Function GetChars(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Char, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Dim chrValue() As Char = GetString(ordinal).ToCharArray()
            If buffer Is Nothing Then Return chrValue.Length
            Dim intCount As Integer = CInt(Math.Max(0, Math.Min(length, chrValue.Length - dataOffset)))
            Array.Copy(chrValue, dataOffset, buffer, bufferOffset, intCount)
            Return intCount
        End Function

        Public Overrides Function GetDateTime(ByVal ordinal As Integer) As DateTime
            Return Convert.ToDateTime(GetValue(ordinal))
        End Function

        Public Overrides Function GetDecimal(ByVal ordinal As Integer) As Decimal
            Return Convert.ToDecimal(GetValue(ordinal))
        End Function

        Public Overrides Function GetDouble(ByVal ordinal As Integer) As Double
            Return Convert.ToDouble(GetValue(ordinal))
        End Function

        Public Overrides Function GetFloat(ByVal ordinal As Integer) As Single
            Return Convert.ToSingle(GetValue(ordinal))
        End Function

        Public Overrides Function GetGuid(ByVal ordinal As Integer) As Guid
            Return New Guid(GetString(ordinal))
        End Function

        Public Overrides Function GetInt16(ByVal ordinal As Integer) As Short
            Return Convert.ToInt16(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt32(ByVal ordinal As Integer) As Integer
            Return Convert.ToInt32(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt64(ByVal ordinal As Integer) As Long
            Return Convert.ToInt64(GetValue(ordinal))
        End Function

        Public Overrides Function GetString(ByVal ordinal As Integer) As String
            Return Convert.ToString(GetValue(ordinal))
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me)
        End Function
    End Class

End Namespace
