''' <summary>
''' The Custom tab: every client with its custom fields (CUSTOMFIELDS), the columns captioned with
''' the names set for them in the culture. Edit opens the custom fields window on the row's client
''' (New for a client with none yet); Delete clears the selected clients' custom fields.
''' </summary>
Public Class tabCustomFields
    Inherits tabClientList

    Public Sub New()
        MyBase.New("Custom", "Custom Fields", "Client", "ClientID", False)
        RefreshGrid()
    End Sub

    Public Overrides Sub RefreshGrid(Optional ByVal argResetColumns As Boolean = False)
        Dim sbSQL As New System.Text.StringBuilder
        sbSQL.Append("SELECT CUSTOMFIELDS.ID AS [ID], CUSTOMER.ID AS [ClientID], CUSTOMER.LastName & ', ' & CUSTOMER.FirstName AS [Client], ")
        sbSQL.Append("CUSTOMFIELDS.Text1, CUSTOMFIELDS.Text2, CUSTOMFIELDS.Text3, CUSTOMFIELDS.Text4, CUSTOMFIELDS.Text5, ")
        sbSQL.Append("CUSTOMFIELDS.Date1, CUSTOMFIELDS.Date2, CUSTOMFIELDS.Date3 ")
        sbSQL.Append("FROM CUSTOMER LEFT JOIN CUSTOMFIELDS ON CUSTOMER.ID = CUSTOMFIELDS.ClientID ")
        sbSQL.Append("ORDER BY CUSTOMER.LastName, CUSTOMER.FirstName;")
        ListSQL = sbSQL.ToString
        LoadRows(ListSQL)

        With frmMain.objCulture.CustomFields
            gridMain.RootTable.Columns("Text1").Caption = .Text1
            gridMain.RootTable.Columns("Text2").Caption = .Text2
            gridMain.RootTable.Columns("Text3").Caption = .Text3
            gridMain.RootTable.Columns("Text4").Caption = .Text4
            gridMain.RootTable.Columns("Text5").Caption = .Text5
            gridMain.RootTable.Columns("Date1").Caption = .Date1
            gridMain.RootTable.Columns("Date2").Caption = .Date2
            gridMain.RootTable.Columns("Date3").Caption = .Date3
        End With
    End Sub

    ''' <summary>A client with no custom fields yet gets them new; the window reloads the tab on an edit.</summary>
    Public Overrides Sub EditTab()
        Dim colClientIDs As List(Of String) = SelectedValues("ClientID")
        If colClientIDs.Count = 0 Then Exit Sub
        Dim strID As String = SelectedValues("ID")(0)
        If strID = "" Then
            Dim frmNew As New frmCustomFields(Me, Enumerations.DialogMode.NewRecord, colClientIDs(0))
            If frmNew.ShowDialog() = DialogResult.OK Then RefreshGrid()
        Else
            Dim frmEdit As New frmCustomFields(Me, Enumerations.DialogMode.EditRecord, colClientIDs(0), strID)
            frmEdit.ShowDialog()
        End If
    End Sub

    Protected Overrides Function RecordObject() As BusinessObject
        Return New CustomFields(frmMain.objCulture)
    End Function

End Class
