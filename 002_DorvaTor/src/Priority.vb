''' <summary>
''' Business object for the PRIORITY table with the columns Priority and SortOrdinal. It also has
''' shared lookups for a priority's name by ID and for the highest sort ordinal in use.
''' </summary>
Public Class Priority
    Inherits BusinessObject

    Private Const TABLENAME As String = "PRIORITY"

    Public Sub New(ByRef argCulture As Culture)
        MyBase.New(argCulture, Priority.TABLENAME, frmMain.objCulture.DatabaseConnString)

        'Class specific properties go here...
        ColumnList = "Priority,SortOrdinal"
    End Sub

    ''' <summary>
    ''' Returns the PRIORITY column of the matching row. It returns "" when the reader is Nothing,
    ''' when no row matches, or when any exception is raised.
    ''' </summary>
    Public Shared Function GetPriority(ByVal strConnectionString As String, ByVal strPriorityID As String) As String
        Dim objReader As OleDb.OleDbDataReader
        Dim objDA As DataAccess
        Dim strPriority As String = ""

        objDA = New DataAccess(strConnectionString)

        Try
            ' The ID is quoted, with inner double quotes doubled.
            objReader = objDA.blnExecuteSQL("SELECT PRIORITY.PRIORITY FROM PRIORITY" & " WHERE PRIORITY.ID = " & Chr(34) & Replace(strPriorityID, Chr(34), Chr(34) & Chr(34)) & Chr(34) & ";", False)
            If objReader Is Nothing Then
                Return ""
            End If
            While objReader.Read()
                ' Returns on the first row read, after passing the value through DataAccess.DBNz.
                Return DataAccess.DBNz(objReader.Item(Priority.TABLENAME)).ToString
            End While
        Catch ex As System.Exception
            Return ""
        Finally
            ' Runs on every return path, including the early ones.
            objDA.Close()
            objDA = Nothing
        End Try
        Return strPriority
    End Function

    Public Shared Function GetLastSortOrdinal(ByVal strConnectionString As String) As Long

        ' Takes MAX over all rows, since the filter 1=1 always holds.
        Return Culture.GetNumericField(TABLENAME, "MAX(SORTORDINAL) AS LastPriority", "1=1", strConnectionString, "LastPriority")

    End Function

End Class
