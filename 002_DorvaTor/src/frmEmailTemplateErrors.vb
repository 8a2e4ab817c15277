''' <summary>
''' Lists error entries, closes on OK and, on request, copies every entry to the clipboard, one per
''' line.
''' </summary>
Public Class frmEmailTemplateErrors

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Private Sub btnCopyClipboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyClipboard.Click
        Dim objItem As Object
        Dim strClipboardText As String = ""

        ' Clearing first means an empty list leaves the clipboard empty, not holding older text.
        My.Computer.Clipboard.Clear()

        For Each objItem In lstErrors.Items
            ' Each entry ends with its own newline, so the copied text ends with a trailing line
            ' break.
            strClipboardText = strClipboardText & objItem.ToString & vbNewLine
        Next
        If strClipboardText <> "" Then My.Computer.Clipboard.SetText(strClipboardText)
    End Sub

End Class
