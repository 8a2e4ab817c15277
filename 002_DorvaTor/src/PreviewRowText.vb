''' <summary>
''' Builds the preview text for one home listing from its CUSTOMER_HOME row. The text is the sale
''' notes, followed by the possession date if the home is sold, or by the listing expiry date if it
''' is still listed. The reader and the data access object are closed in the Finally block whatever
''' happens.
''' </summary>
Public Class PreviewRowText
    Public Shared Function GetTextForListing(ByVal ListingID As String)
        Dim objDA As DataAccess
        Dim objReader As OleDb.OleDbDataReader = Nothing
        Dim strPreviewText As String = ""
        objDA = New DataAccess(frmMain.objCulture.DatabaseConnString)
        Try
            ' The ID is wrapped in double quotes, with any inner double quote doubled, so ab"c is
            ' sent as "ab""c".
            objReader = objDA.blnExecuteSQL("SELECT CurrentlySold, CurrentlyListed, HomeSaleNotes, PossessionDate, ListingExpiryDate FROM CUSTOMER_HOME WHERE ID = " & Chr(34) & Replace(ListingID, Chr(34), Chr(34) & Chr(34)) & Chr(34) & ";", False)
            ' Each row replaces the text, so the last row wins; no matching row gives "".
            While objReader.Read()
                strPreviewText = "Notes: " & objReader("HomeSaleNotes").ToString
                ' Sold is checked first, so a home flagged both sold and listed shows only the
                ' possession date.
                If CBool(objReader("CurrentlySold")) Then
                    If Not IsDBNull(objReader("PossessionDate")) Then strPreviewText &= vbNewLine & vbNewLine & "Possession Date: " & CDate(objReader("PossessionDate")).ToString("MMMM-dd-yyyy")
                ElseIf CBool(objReader("CurrentlyListed")) Then
                    If Not IsDBNull(objReader("ListingExpiryDate")) Then strPreviewText &= vbNewLine & vbNewLine & "Listing Expires: " & CDate(objReader("ListingExpiryDate")).ToString("MMMM-dd-yyyy")
                End If
            End While
        Finally
            If objReader IsNot Nothing Then objReader.Close()
            objDA.Close()
        End Try
        objDA = Nothing
        Return strPreviewText
    End Function
End Class
