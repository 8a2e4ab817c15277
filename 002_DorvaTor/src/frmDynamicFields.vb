''' <summary>
''' Lists insertable field names grouped by tree category and sends the chosen ones into the editor
''' that opened this window. Picking a tree node fills the list. Double-clicking an item puts it on
''' the clipboard and triggers a paste in the calling editor, while dragging sends all selected
''' items as newline-joined text. Exactly one of the two editor references is set, depending on
''' which constructor was used, and the drag box recorded on mouse down is shared with mouse move.
''' </summary>
Public Class frmDynamicFields
    Private mobjCallingEditor As frmEmailTemplate
    Private mobjCallingLabelEditor As frmMailingLabel
    Private mrectDragBox As System.Drawing.Rectangle = System.Drawing.Rectangle.Empty

    Public Sub New(ByRef argHTMLEditor As frmEmailTemplate)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mobjCallingLabelEditor = Nothing
        mobjCallingEditor = argHTMLEditor
    End Sub

    Public Sub New(ByRef argHTMLEditor As frmMailingLabel)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mobjCallingLabelEditor = argHTMLEditor
        mobjCallingEditor = Nothing
    End Sub

    Private Sub lstDynamicData_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstDynamicData.DoubleClick
        'SEND DATA VIA CLIPBOARD COPY AND PASTE
        If lstDynamicData.SelectedItem Is Nothing Then Exit Sub
        ' The pasted text replaces whatever was on the clipboard, and the calling editor's own
        ' caret decides where it lands.
        My.Computer.Clipboard.SetText(lstDynamicData.SelectedItem.ToString)
        ' The email-template editor takes priority; the label editor is used only when the window
        ' was opened from a mailing label.
        If mobjCallingEditor IsNot Nothing Then
            mobjCallingEditor.htmlEditor.TextPaste()
        ElseIf mobjCallingLabelEditor IsNot Nothing Then
            mobjCallingLabelEditor.richTextBox.Paste()
        End If
    End Sub

    Private Sub lstDynamicData_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstDynamicData.DragEnter
        ' Only text data is accepted, and it is shown as a copy; anything else is refused.
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub lstDynamicData_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstDynamicData.MouseDown
        'COPY DATA FROM LIST BOX TO EMAIL BODY VIA DRAG AND DROP
        If sender Is Nothing Then Exit Sub

        ' The drag starts only once the mouse leaves this box, so clicks and double-clicks reach the list.
        If e.Button = MouseButtons.Left Then
            ' Centres a system drag-size box on the press point. For example, a 4x4 drag size
            ' pressed at (20,30) gives a box starting at (18,28).
            mrectDragBox = New System.Drawing.Rectangle(New System.Drawing.Point(e.X - SystemInformation.DragSize.Width \ 2, e.Y - SystemInformation.DragSize.Height \ 2), SystemInformation.DragSize)
        Else
            mrectDragBox = System.Drawing.Rectangle.Empty
        End If
    End Sub

    Private Sub lstDynamicData_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstDynamicData.MouseMove
        If sender Is Nothing Then Exit Sub
        If e.Button <> MouseButtons.Left OrElse mrectDragBox = System.Drawing.Rectangle.Empty OrElse mrectDragBox.Contains(e.X, e.Y) Then Exit Sub
        ' Clearing the box first stops further moves during the same press from starting a second
        ' drag.
        mrectDragBox = System.Drawing.Rectangle.Empty

        With CType(sender, ListBox)
            Dim oneItem As String
            Dim str As String = ""
            For Each oneItem In .SelectedItems
                ' Every selected item gets a trailing newline, so the items A and B give "A",
                ' newline, "B", newline.
                str = str & oneItem & ControlChars.NewLine
            Next

            Me.DoDragDrop(str, DragDropEffects.Copy Or DragDropEffects.Move)
        End With
    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        lstDynamicData.Items.Clear()
        ' Node text must match exactly. Any other node leaves the list empty after the clear.
        Select Case e.Node.Text
            Case "Client Data"
                lstDynamicData.Items.AddRange(EmailTemplate_DataFields.ClientDataFields)
            Case "Agent / Brokerage Data"
                lstDynamicData.Items.AddRange(EmailTemplate_DataFields.AppSettingsFields)
            Case "Custom Fields"
                lstDynamicData.Items.AddRange(EmailTemplate_DataFields.CustomFields)
            Case "Current Date"
                lstDynamicData.Items.AddRange(EmailTemplate_DataFields.OtherDataFields)
        End Select
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub
End Class
