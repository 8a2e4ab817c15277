''' <summary>
''' Looks up rows of the SEVERITY table, whose columns are Severity and SortOrdinal; the base object
''' is built with the main form's connection string, not one taken from argCulture. GetSeverity
''' fetches the text of one severity by ID and returns an empty string when there is no reader, no
''' matching row or an exception, closing its connection on every path. GetLastSortOrdinal asks
''' Culture.GetNumericField for the largest SortOrdinal.
''' </summary>
Public Class Severity
Inherits BusinessObject

#Region "Class Declarations"

    Private Const TABLENAME As String = "SEVERITY"

#End Region

#Region "Constructor and Finalizer"

    Public Sub New(ByRef argCulture As Culture)
        MyBase.New(argCulture, TABLENAME, frmMain.objCulture.DatabaseConnString)
        ColumnList = "Severity,SortOrdinal"

    End Sub



    Public Shared Function GetSeverity(ByVal strConnectionString As String, ByVal strSeverityID As String) As String
        Dim strSeverity As String = ""
        Dim objData As New DataAccess(strConnectionString)
        Dim objDataReader As System.Data.OleDb.OleDbDataReader
        Try
            ' The ID goes into a double-quoted literal with each embedded double quote doubled, so
            ' an ID such as a"b becomes "a""b". The loop returns the first row's SEVERITY column,
            ' read through TABLENAME.
            objDataReader = objData.blnExecuteSQL("SELECT SEVERITY.SEVERITY FROM SEVERITY WHERE SEVERITY.ID = " & Chr(34) & Replace(strSeverityID, Chr(34), Chr(34) & Chr(34)) & Chr(34) & ";", False)

            If objDataReader Is Nothing Then
                Return ""
            Else
                While objDataReader.Read()
                    Return DataAccess.DBNz(objDataReader(TABLENAME)).ToString
                End While
            End If
        Catch expThrown As Exception
            Return ""
        Finally
            objData.Close()
            objData = Nothing
        End Try

        Return strSeverity

    End Function

    Public Shared Function GetLastSortOrdinal(ByVal strConnectionString As String) As Long
        Return Culture.GetNumericField(TABLENAME, "MAX(SORTORDINAL) AS LastSeverity", "1=1", strConnectionString, "LastSeverity")
    End Function

#End Region

End Class
