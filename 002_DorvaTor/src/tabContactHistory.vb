''' <summary>
''' The Contact History tab: every client's contact history (CLIENTHISTORY), newest first. Edit
''' opens the row's client; Delete deletes history items.
''' </summary>
Public Class tabContactHistory
    Inherits tabClientList

    Public Sub New()
        MyBase.New("Contact History", "Contact History", "Contact", "ClientID", False)
        RefreshGrid()
    End Sub

    Public Overrides Sub RefreshGrid(Optional ByVal argResetColumns As Boolean = False)
        Dim sbSQL As New System.Text.StringBuilder
        sbSQL.Append("SELECT CLIENTHISTORY.ID AS [ID], CLIENTHISTORY.ChildRecID AS [ClientID], CLIENTHISTORY.DateEntered AS [Contact Date], ")
        sbSQL.Append("CUSTOMER.LastName & ', ' & CUSTOMER.FirstName AS [Client], CLIENTHISTORY.Action, CLIENTHISTORY.Description ")
        sbSQL.Append("FROM CUSTOMER INNER JOIN CLIENTHISTORY ON CUSTOMER.ID = CLIENTHISTORY.ChildRecID ")
        sbSQL.Append("ORDER BY CLIENTHISTORY.DateEntered DESC;")
        ListSQL = sbSQL.ToString
        LoadRows(ListSQL)
    End Sub

    ''' <summary>History items have no window of their own: the program records them.</summary>
    Public Overrides Sub NewRecord()
    End Sub

    Protected Overrides Function RecordObject() As BusinessObject
        Return New BusinessObject(frmMain.objCulture, "CLIENTHISTORY", frmMain.objCulture.DatabaseConnString)
    End Function

End Class
