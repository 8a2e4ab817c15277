<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tabEmailTemplates
    Inherits DorvaTor.tabTabBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents tabMain As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents gridMain As Janus.Windows.GridEX.GridEX
    Friend WithEvents toolstripMain As System.Windows.Forms.ToolStrip
    Friend WithEvents toolNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolEdit As System.Windows.Forms.ToolStripButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tabMain = New Janus.Windows.UI.Tab.UITabPage
        Me.gridMain = New Janus.Windows.GridEX.GridEX
        Me.toolstripMain = New System.Windows.Forms.ToolStrip
        Me.toolNew = New System.Windows.Forms.ToolStripButton
        Me.toolEdit = New System.Windows.Forms.ToolStripButton
        Me.tabMain.SuspendLayout()
        CType(Me.gridMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.gridMain)
        Me.tabMain.Controls.Add(Me.toolstripMain)
        Me.tabMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabMain.Key = "Email Templates"
        Me.tabMain.Location = New System.Drawing.Point(27, 13)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.PanelFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabMain.Size = New System.Drawing.Size(571, 479)
        Me.tabMain.TabIndex = 1
        Me.tabMain.Tag = "Email Templates"
        Me.tabMain.Text = "Email Templates"
        Me.tabMain.ToolTipText = "Email Templates"
        '
        'gridMain
        '
        Me.gridMain.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.gridMain.ContextMenuStrip = Me.rightClick
        Me.gridMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridMain.GroupByBoxVisible = True
        Me.gridMain.Name = "gridMain"
        Me.gridMain.SelectionMode = Janus.Windows.GridEX.SelectionMode.MultipleSelection
        Me.gridMain.TabIndex = 0
        '
        'toolstripMain
        '
        Me.toolstripMain.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.toolstripMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolNew, Me.toolEdit})
        Me.toolstripMain.Name = "toolstripMain"
        Me.toolstripMain.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.toolstripMain.TabIndex = 1
        '
        'toolNew
        '
        Me.toolNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.toolNew.Name = "toolNew"
        Me.toolNew.Text = "&New Template"
        '
        'toolEdit
        '
        Me.toolEdit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.toolEdit.Name = "toolEdit"
        Me.toolEdit.Text = "&Edit"
        '
        'tabEmailTemplates
        '
        Me.Controls.Add(Me.tabMain)
        Me.Name = "tabEmailTemplates"
        Me.Size = New System.Drawing.Size(571, 479)
        Me.tabMain.ResumeLayout(False)
        Me.tabMain.PerformLayout()
        CType(Me.gridMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
