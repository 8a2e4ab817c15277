<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tabDashboard
    Inherits DorvaTor.tabRecordList

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblDue = New System.Windows.Forms.Label()
        Me.lblSummary = New System.Windows.Forms.Label()
        Me.tabMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.lblDue)
        Me.tabMain.Controls.Add(Me.lblSummary)
        Me.tabMain.Controls.SetChildIndex(Me.lblDue, 1)
        Me.tabMain.Controls.SetChildIndex(Me.lblSummary, 2)
        Me.tabMain.ToolTipText = "A summary of your clients, tasks and reminders"
        '
        'lblDue
        '
        Me.lblDue.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblDue.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDue.Name = "lblDue"
        Me.lblDue.Size = New System.Drawing.Size(571, 24)
        Me.lblDue.TabIndex = 3
        Me.lblDue.Text = "Tasks due today or overdue"
        Me.lblDue.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblSummary
        '
        Me.lblSummary.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblSummary.Name = "lblSummary"
        Me.lblSummary.Padding = New System.Windows.Forms.Padding(4)
        Me.lblSummary.Size = New System.Drawing.Size(571, 72)
        Me.lblSummary.TabIndex = 2
        '
        'tabDashboard
        '
        Me.Name = "tabDashboard"
        Me.tabMain.ResumeLayout(False)
        Me.tabMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblDue As System.Windows.Forms.Label
    Friend WithEvents lblSummary As System.Windows.Forms.Label
End Class
