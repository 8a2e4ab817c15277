<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tabMailingLabels
    Inherits DorvaTor.tabRecordList

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.toolPrintLabels = New System.Windows.Forms.ToolStripButton()
        Me.LabelDocument = New System.Drawing.Printing.PrintDocument()
        Me.toolstripMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolstripMain
        '
        Me.toolstripMain.Items.Insert(3, Me.toolPrintLabels)
        '
        'toolPrintLabels
        '
        Me.toolPrintLabels.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.toolPrintLabels.Name = "toolPrintLabels"
        Me.toolPrintLabels.Text = "Print &Labels"
        Me.toolPrintLabels.ToolTipText = "Print the selected label for every client"
        '
        'LabelDocument
        '
        Me.LabelDocument.DocumentName = "Mailing Labels"
        '
        'tabMailingLabels
        '
        Me.Name = "tabMailingLabels"
        Me.toolstripMain.ResumeLayout(False)
        Me.toolstripMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents toolPrintLabels As System.Windows.Forms.ToolStripButton
    Friend WithEvents LabelDocument As System.Drawing.Printing.PrintDocument
End Class
