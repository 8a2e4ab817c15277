<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tabTasks
    Inherits DorvaTor.tabRecordList

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.toolComplete = New System.Windows.Forms.ToolStripButton()
        Me.toolstripMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolstripMain
        '
        Me.toolstripMain.Items.Insert(2, Me.toolComplete)
        '
        'toolComplete
        '
        Me.toolComplete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.toolComplete.Name = "toolComplete"
        Me.toolComplete.Text = "Mark &Complete"
        Me.toolComplete.ToolTipText = "Mark the selected tasks complete"
        '
        'tabTasks
        '
        Me.Name = "tabTasks"
        Me.toolstripMain.ResumeLayout(False)
        Me.toolstripMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents toolComplete As System.Windows.Forms.ToolStripButton
End Class
