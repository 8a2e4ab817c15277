Public Class PreviewRowText
    Public Shared Function GetTextForListing(ByVal ListingID As String)
        Dim objDA As DataAccess
        Dim objReader As OleDb.OleDbDataReader
        Dim strPreviewText As String = ""
        objDA = New DataAccess(frmMain.objCulture.DatabaseConnString)
        objReader = objDA.blnExecuteSQL("SELECT CurrentlySold, CurrentlyListed, HomeSaleNotes, PossessionDate, ListingExpiryDate FROM CUSTOMER_HOME WHERE ID = " & Chr(34) & Replace(ListingID, Chr(34), Chr(34) & Chr(34)) & Chr(34) & ";", False)
        While objReader.Read()
            strPreviewText = "Notes: " & objReader("HomeSaleNotes").ToString
            If CBool(objReader("CurrentlySold")) Then
                strPreviewText &= vbNewLine & vbNewLine & "Possession Date: " & CDate(objReader("PossessionDate")).ToString("MMMM-dd-yyyy")
            ElseIf CBool(objReader("CurrentlyListed")) Then
                strPreviewText &= vbNewLine & vbNewLine & "Listing Expires: " & CDate(objReader("ListingExpiryDate")).ToString("MMMM-dd-yyyy")
            End If
        End While

        objDA.Close()
        objDA = Nothing
        Return strPreviewText
    End Function
End Class
