''' <summary>
''' The Clients tab: every client (CUSTOMER). In split mode the pane under the grid shows the selected
''' client's notes.
''' </summary>
Public Class tabClients
    Inherits tabClientList

    ''' <summary>The client list's columns and joins; the Hot Prospects tab adds its WHERE to it.</summary>
    Friend Const CLIENTLISTSQL As String = "SELECT CUSTOMER.ID AS [ID], CUSTOMER.LastName AS [Last Name], CUSTOMER.FirstName AS [First Name], " & _
        "CUSTOMER.Telephone, CUSTOMER.Cellular, CUSTOMER.EmailAddress AS [Email], CUSTOMER.Address1 AS [Address], CUSTOMER.City, " & _
        "PROVINCE.Abbreviation AS [Prov/State], CUSTOMER.PostCode AS [Post Code], CUSTOMERTYPE.TypeDescr AS [Type], " & _
        "CUSTOMER.ClientNum AS [Client #], CUSTOMER.ActiveFlag AS [Active] " & _
        "FROM (CUSTOMER LEFT JOIN PROVINCE ON CUSTOMER.ProvStateID = PROVINCE.ID) LEFT JOIN CUSTOMERTYPE ON CUSTOMER.TypeID = CUSTOMERTYPE.ID "

    Public Sub New(ByVal splitMode As Boolean)
        MyBase.New("Clients", "Clients", "Client", "ID", splitMode)
        RefreshGrid()
    End Sub

    Public Overrides Sub RefreshGrid(Optional ByVal argResetColumns As Boolean = False)
        ListSQL = CLIENTLISTSQL & "ORDER BY CUSTOMER.LastName, CUSTOMER.FirstName;"
        LoadRows(ListSQL)
    End Sub

    Protected Overrides Function RecordObject() As BusinessObject
        Return New Client(frmMain.objCulture)
    End Function

    ''' <summary>The client's notes, newest first.</summary>
    Protected Overrides Function PreviewText(ByVal rowID As String) As String
        Dim sbText As New System.Text.StringBuilder
        For Each objRow As DataRow In QueryTable("SELECT CommentDate, Comment FROM CLIENTCOMMENTS WHERE ClientID = ? ORDER BY CommentDate DESC;", rowID).Rows
            sbText.Append(DataAccess.DBNz_Date(objRow("CommentDate")).ToShortDateString & ": " & DataAccess.DBNz(objRow("Comment")) & vbNewLine)
        Next
        Return sbText.ToString
    End Function

End Class
