<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tabDashboard
    Inherits DorvaTor.tabTabBase

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tabMain = New Janus.Windows.UI.Tab.UITabPage()
        Me.gridDue = New Janus.Windows.GridEX.GridEX()
        Me.lblDue = New System.Windows.Forms.Label()
        Me.lblSummary = New System.Windows.Forms.Label()
        Me.toolstripMain = New System.Windows.Forms.ToolStrip()
        Me.toolRefresh = New System.Windows.Forms.ToolStripButton()
        Me.toolPrint = New System.Windows.Forms.ToolStripButton()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.tabMain.SuspendLayout()
        Me.toolstripMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.gridDue)
        Me.tabMain.Controls.Add(Me.lblDue)
        Me.tabMain.Controls.Add(Me.lblSummary)
        Me.tabMain.Controls.Add(Me.toolstripMain)
        Me.tabMain.Controls.Add(Me.lblTitle)
        Me.tabMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabMain.Key = "Dashboard"
        Me.tabMain.Location = New System.Drawing.Point(27, 13)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.PanelFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabMain.Size = New System.Drawing.Size(571, 479)
        Me.tabMain.TabIndex = 1
        Me.tabMain.Tag = "Dashboard"
        Me.tabMain.Text = "Dashboard"
        Me.tabMain.ToolTipText = "A summary of your clients, tasks and reminders"
        '
        'gridDue
        '
        Me.gridDue.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.gridDue.AlternatingColors = True
        Me.gridDue.AlternatingRowFormatStyle.BackColor = System.Drawing.Color.Gainsboro
        Me.gridDue.ColumnAutoResize = True
        Me.gridDue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridDue.Name = "gridDue"
        Me.gridDue.TabIndex = 4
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
        'toolstripMain
        '
        Me.toolstripMain.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.toolstripMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolRefresh, Me.toolPrint})
        Me.toolstripMain.Name = "toolstripMain"
        Me.toolstripMain.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.toolstripMain.TabIndex = 1
        '
        'toolRefresh
        '
        Me.toolRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.toolRefresh.Name = "toolRefresh"
        Me.toolRefresh.Text = "&Refresh"
        '
        'toolPrint
        '
        Me.toolPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.toolPrint.Name = "toolPrint"
        Me.toolPrint.Text = "&Print"
        '
        'lblTitle
        '
        Me.lblTitle.AutoEllipsis = True
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.Black
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(571, 28)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Dashboard"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tabDashboard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.tabMain)
        Me.Name = "tabDashboard"
        Me.tabMain.ResumeLayout(False)
        Me.tabMain.PerformLayout()
        Me.toolstripMain.ResumeLayout(False)
        Me.toolstripMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabMain As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents gridDue As Janus.Windows.GridEX.GridEX
    Friend WithEvents lblDue As System.Windows.Forms.Label
    Friend WithEvents lblSummary As System.Windows.Forms.Label
    Friend WithEvents toolstripMain As System.Windows.Forms.ToolStrip
    Friend WithEvents toolRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblTitle As System.Windows.Forms.Label
End Class
