' Replacement for ADODB (ActiveX Data Objects), which is COM and can't be had here: the members
' SQLToExcel's RecordsetToExcel calls. The connection opens the Jet connection string through the Jet
' replacement (stubs/JetSqlite), the recordset runs its SQL there and walks the rows it returned, and
' each field answers the ADO type of its column.

Public Enum CursorTypeEnum
    adOpenStatic
End Enum

Public Enum ObjectStateEnum
    adStateClosed
    adStateOpen
End Enum

Public Enum LockTypeEnum
    adLockReadOnly
End Enum

''' <summary>The ADO types of the columns the engine returns; adEmpty for any other kind of value.</summary>
Public Enum DataTypeEnum
    adEmpty
    adSmallInt
    adInteger
    adSingle
    adDouble
    adCurrency
    adDecimal
    adNumeric
    adDate
    adDBDate
    adBoolean
    adVarChar
    adVarWChar
    adLongVarWChar
End Enum

Public Class Connection
    Friend Jet As JetSqlite.JetConnection

    Public Sub Open(ByVal ConnectionString As String)
        Jet = New JetSqlite.JetConnection(ConnectionString)
        Jet.Open()
    End Sub

    Public ReadOnly Property State As ObjectStateEnum
        Get
            Return If(Jet Is Nothing, ObjectStateEnum.adStateClosed, ObjectStateEnum.adStateOpen)
        End Get
    End Property

    Public Sub Close()
        Jet.Close()
        Jet = Nothing
    End Sub
End Class

Public Class Recordset
    Private mobjResult As JetSqlite.JetResult
    Private mintPosition As Integer

    ''' <summary>Runs Source on the open connection; all its rows are read at once, the first is current.</summary>
    Public Sub Open(ByVal Source As String, ByVal ActiveConnection As Connection, ByVal CursorType As CursorTypeEnum, ByVal LockType As LockTypeEnum)
        mobjResult = ActiveConnection.Jet.Execute(Source)
        mintPosition = 0
    End Sub

    Public ReadOnly Property State As ObjectStateEnum
        Get
            Return If(mobjResult Is Nothing, ObjectStateEnum.adStateClosed, ObjectStateEnum.adStateOpen)
        End Get
    End Property

    Public Sub Close()
        mobjResult = Nothing
    End Sub

    Public ReadOnly Property EOF As Boolean
        Get
            Return mintPosition >= mobjResult.Rows.Count
        End Get
    End Property

    Public Sub MoveNext()
        If EOF Then Throw New InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted.")
        mintPosition += 1
    End Sub

    Public ReadOnly Property Fields As Fields
        Get
            Return New Fields(Me)
        End Get
    End Property

    Friend ReadOnly Property Result As JetSqlite.JetResult
        Get
            Return mobjResult
        End Get
    End Property

    Friend ReadOnly Property CurrentRow As Object()
        Get
            If EOF Then Throw New InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted.")
            Return mobjResult.Rows(mintPosition)
        End Get
    End Property
End Class

Public Class Fields
    Private ReadOnly mobjRecordset As Recordset

    Friend Sub New(ByVal recordset As Recordset)
        mobjRecordset = recordset
    End Sub

    Public ReadOnly Property Count As Integer
        Get
            Return mobjRecordset.Result.ColumnNames.Count
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal Index As Integer) As Field
        Get
            Return New Field(mobjRecordset, Index)
        End Get
    End Property
End Class

Public Class Field
    Private ReadOnly mobjRecordset As Recordset
    Private ReadOnly mintIndex As Integer

    Friend Sub New(ByVal recordset As Recordset, ByVal index As Integer)
        If index < 0 OrElse index >= recordset.Result.ColumnNames.Count Then Throw New IndexOutOfRangeException("Item cannot be found in the collection corresponding to the requested name or ordinal.")
        mobjRecordset = recordset
        mintIndex = index
    End Sub

    Public ReadOnly Property Name As String
        Get
            Return mobjRecordset.Result.ColumnNames(mintIndex)
        End Get
    End Property

    ''' <summary>The value in the current row; DBNull where it is Null.</summary>
    Public ReadOnly Property Value As Object
        Get
            Return mobjRecordset.CurrentRow(mintIndex)
        End Get
    End Property

    ''' <summary>The ADO type Jet gives the column: from the engine's value type and the declared type.</summary>
    Public ReadOnly Property Type As DataTypeEnum
        Get
            Dim valueType As System.Type = mobjRecordset.Result.ColumnTypes(mintIndex)
            Dim strDeclared As String = mobjRecordset.Result.DataTypeNames(mintIndex).ToUpperInvariant
            Select Case valueType
                Case GetType(String)
                    Return If(strDeclared = "MEMO" OrElse strDeclared = "LONGTEXT", DataTypeEnum.adLongVarWChar, DataTypeEnum.adVarWChar)
                Case GetType(Decimal)
                    Return If(strDeclared.StartsWith("DECIMAL") OrElse strDeclared.StartsWith("NUMERIC"), DataTypeEnum.adNumeric, DataTypeEnum.adCurrency)
                Case GetType(Double)
                    Return DataTypeEnum.adDouble
                Case GetType(Single)
                    Return DataTypeEnum.adSingle
                Case GetType(Long), GetType(Integer)
                    Return DataTypeEnum.adInteger
                Case GetType(Short)
                    Return DataTypeEnum.adSmallInt
                Case GetType(Date)
                    Return DataTypeEnum.adDate
                Case GetType(Boolean)
                    Return DataTypeEnum.adBoolean
                Case Else
                    Return DataTypeEnum.adEmpty
            End Select
        End Get
    End Property
End Class
