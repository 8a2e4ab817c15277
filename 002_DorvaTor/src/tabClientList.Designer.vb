<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tabClientList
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
    Friend WithEvents splitMain As System.Windows.Forms.SplitContainer
    Friend WithEvents gridMain As Janus.Windows.GridEX.GridEX
    Friend WithEvents txtPreview As System.Windows.Forms.TextBox
    Friend WithEvents toolstripMain As System.Windows.Forms.ToolStrip
    Friend WithEvents toolNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolEdit As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolExportToExcel As System.Windows.Forms.ToolStripButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tabMain = New Janus.Windows.UI.Tab.UITabPage
        Me.splitMain = New System.Windows.Forms.SplitContainer
        Me.gridMain = New Janus.Windows.GridEX.GridEX
        Me.txtPreview = New System.Windows.Forms.TextBox
        Me.toolstripMain = New System.Windows.Forms.ToolStrip
        Me.toolNew = New System.Windows.Forms.ToolStripButton
        Me.toolEdit = New System.Windows.Forms.ToolStripButton
        Me.toolDelete = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.toolRefresh = New System.Windows.Forms.ToolStripButton
        Me.toolPrint = New System.Windows.Forms.ToolStripButton
        Me.toolExportToExcel = New System.Windows.Forms.ToolStripButton
        Me.tabMain.SuspendLayout()
        Me.toolstripMain.SuspendLayout()
        Me.splitMain.Panel1.SuspendLayout()
        Me.splitMain.Panel2.SuspendLayout()
        Me.splitMain.SuspendLayout()
        CType(Me.gridMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.splitMain)
        Me.tabMain.Controls.Add(Me.toolstripMain)
        Me.tabMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabMain.Location = New System.Drawing.Point(0, 0)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.Size = New System.Drawing.Size(760, 480)
        Me.tabMain.TabIndex = 1
        '
        'splitMain
        '
        Me.splitMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitMain.Location = New System.Drawing.Point(0, 0)
        Me.splitMain.Name = "splitMain"
        Me.splitMain.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.splitMain.Panel1.Controls.Add(Me.gridMain)
        Me.splitMain.Panel2.Controls.Add(Me.txtPreview)
        Me.splitMain.Size = New System.Drawing.Size(760, 480)
        Me.splitMain.SplitterDistance = 340
        Me.splitMain.TabIndex = 0
        '
        'gridMain
        '
        Me.gridMain.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.gridMain.AlternatingColors = True
        Me.gridMain.AlternatingRowFormatStyle.BackColor = System.Drawing.Color.Gainsboro
        Me.gridMain.ColumnAutoResize = True
        Me.gridMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridMain.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic
        Me.gridMain.HeaderFormatStyle.FontBold = Janus.Windows.GridEX.TriState.[True]
        Me.gridMain.Location = New System.Drawing.Point(0, 0)
        Me.gridMain.Name = "gridMain"
        Me.gridMain.SelectionMode = Janus.Windows.GridEX.SelectionMode.MultipleSelection
        Me.gridMain.SelectedFormatStyle.BackColor = System.Drawing.Color.LightBlue
        Me.gridMain.Size = New System.Drawing.Size(760, 340)
        Me.gridMain.TabIndex = 0
        '
        'txtPreview
        '
        Me.txtPreview.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtPreview.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPreview.Multiline = True
        Me.txtPreview.Name = "txtPreview"
        Me.txtPreview.ReadOnly = True
        Me.txtPreview.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPreview.TabIndex = 1
        '
        'toolstripMain
        '
        Me.toolstripMain.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.toolstripMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolNew, Me.toolEdit, Me.toolDelete, Me.toolStripSeparator, Me.toolRefresh, Me.toolPrint, Me.toolExportToExcel})
        Me.toolstripMain.Name = "toolstripMain"
        Me.toolstripMain.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.toolstripMain.TabIndex = 0
        '
        'toolNew
        '
        Me.toolNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.toolNew.Name = "toolNew"
        Me.toolNew.Text = "&New"
        '
        'toolEdit
        '
        Me.toolEdit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.toolEdit.Name = "toolEdit"
        Me.toolEdit.Text = "&Edit"
        '
        'toolDelete
        '
        Me.toolDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.toolDelete.Name = "toolDelete"
        Me.toolDelete.Text = "&Delete"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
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
        'toolExportToExcel
        '
        Me.toolExportToExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.toolExportToExcel.Name = "toolExportToExcel"
        Me.toolExportToExcel.Text = "E&xport"
        Me.toolExportToExcel.ToolTipText = "Export list to Microsoft Excel"
        '
        'tabClientList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.tabMain)
        Me.Name = "tabClientList"
        Me.tabMain.ResumeLayout(False)
        Me.tabMain.PerformLayout()
        Me.toolstripMain.ResumeLayout(False)
        Me.toolstripMain.PerformLayout()
        Me.splitMain.Panel1.ResumeLayout(False)
        Me.splitMain.Panel2.ResumeLayout(False)
        Me.splitMain.Panel2.PerformLayout()
        Me.splitMain.ResumeLayout(False)
        CType(Me.gridMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
