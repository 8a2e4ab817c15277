''' <summary>
''' The Hot Prospects tab: the clients flagged as hot prospects (CUSTOMER.HotProspect), with the
''' Clients tab's columns.
''' </summary>
Public Class tabHotProspects
    Inherits tabClientList

    Public Sub New()
        MyBase.New("Hot Prospects List", "Hot Prospects", "Hot Prospect", "ID", False)
        RefreshGrid()
    End Sub

    Public Overrides Sub RefreshGrid(Optional ByVal argResetColumns As Boolean = False)
        ListSQL = tabClients.CLIENTLISTSQL & "WHERE CUSTOMER.HotProspect = True ORDER BY CUSTOMER.LastName, CUSTOMER.FirstName;"
        LoadRows(ListSQL)
    End Sub

    Protected Overrides Function RecordObject() As BusinessObject
        Return New Client(frmMain.objCulture)
    End Function

End Class
