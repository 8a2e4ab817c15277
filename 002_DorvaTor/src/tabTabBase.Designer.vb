<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tabTabBase
    Inherits System.Windows.Forms.UserControl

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
      Me.components = New System.ComponentModel.Container
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(tabTabBase))
      Me.rightClick = New System.Windows.Forms.ContextMenuStrip(Me.components)
      Me.mnuOpenEdit = New System.Windows.Forms.ToolStripMenuItem
      Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem
      Me.RefreshToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
      Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
      Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
      Me.PrintListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
      Me.ExportListToExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
      Me.AssignToGroupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
      Me.GridEXPrintDocument1 = New Janus.Windows.GridEX.GridEXPrintDocument
      Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
      Me.tabRightClick = New System.Windows.Forms.ContextMenuStrip(Me.components)
      Me.mnuCloseAllOtherTabs = New System.Windows.Forms.ToolStripMenuItem
      Me.mnuSep = New System.Windows.Forms.ToolStripSeparator
      Me.mnuCloseTab = New System.Windows.Forms.ToolStripMenuItem
      Me.rightClick.SuspendLayout()
      Me.tabRightClick.SuspendLayout()
      Me.SuspendLayout()
      '
      'rightClick
      '
      Me.rightClick.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpenEdit, Me.mnuDelete, Me.RefreshToolStripMenuItem, Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem, Me.PrintListToolStripMenuItem, Me.ExportListToExcelToolStripMenuItem, Me.AssignToGroupToolStripMenuItem})
      Me.rightClick.Name = "rightClick"
      Me.rightClick.Size = New System.Drawing.Size(178, 180)
      '
      'mnuOpenEdit
      '
      Me.mnuOpenEdit.Image = CType(resources.GetObject("mnuOpenEdit.Image"), System.Drawing.Image)
      Me.mnuOpenEdit.Name = "mnuOpenEdit"
      Me.mnuOpenEdit.Size = New System.Drawing.Size(177, 22)
      Me.mnuOpenEdit.Text = "Open / Edit"
      '
      'mnuDelete
      '
      Me.mnuDelete.Image = CType(resources.GetObject("mnuDelete.Image"), System.Drawing.Image)
      Me.mnuDelete.Name = "mnuDelete"
      Me.mnuDelete.Size = New System.Drawing.Size(177, 22)
      Me.mnuDelete.Text = "Delete"
      '
      'RefreshToolStripMenuItem
      '
      Me.RefreshToolStripMenuItem.Image = CType(resources.GetObject("RefreshToolStripMenuItem.Image"), System.Drawing.Image)
      Me.RefreshToolStripMenuItem.Name = "RefreshToolStripMenuItem"
      Me.RefreshToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
      Me.RefreshToolStripMenuItem.Text = "Refresh"
      '
      'CopyToolStripMenuItem
      '
      Me.CopyToolStripMenuItem.Image = CType(resources.GetObject("CopyToolStripMenuItem.Image"), System.Drawing.Image)
      Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
      Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
      Me.CopyToolStripMenuItem.Text = "Copy"
      '
      'PasteToolStripMenuItem
      '
      Me.PasteToolStripMenuItem.Image = CType(resources.GetObject("PasteToolStripMenuItem.Image"), System.Drawing.Image)
      Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
      Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
      Me.PasteToolStripMenuItem.Text = "Paste"
      '
      'PrintListToolStripMenuItem
      '
      Me.PrintListToolStripMenuItem.Image = CType(resources.GetObject("PrintListToolStripMenuItem.Image"), System.Drawing.Image)
      Me.PrintListToolStripMenuItem.Name = "PrintListToolStripMenuItem"
      Me.PrintListToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
      Me.PrintListToolStripMenuItem.Text = "Print List"
      '
      'ExportListToExcelToolStripMenuItem
      '
      Me.ExportListToExcelToolStripMenuItem.Image = CType(resources.GetObject("ExportListToExcelToolStripMenuItem.Image"), System.Drawing.Image)
      Me.ExportListToExcelToolStripMenuItem.Name = "ExportListToExcelToolStripMenuItem"
      Me.ExportListToExcelToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
      Me.ExportListToExcelToolStripMenuItem.Text = "Export List to Excel"
      '
      'AssignToGroupToolStripMenuItem
      '
      Me.AssignToGroupToolStripMenuItem.Image = CType(resources.GetObject("AssignToGroupToolStripMenuItem.Image"), System.Drawing.Image)
      Me.AssignToGroupToolStripMenuItem.Name = "AssignToGroupToolStripMenuItem"
      Me.AssignToGroupToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
      Me.AssignToGroupToolStripMenuItem.Text = "Assign To Group..."
      Me.AssignToGroupToolStripMenuItem.Visible = False
      '
      'GridEXPrintDocument1
      '
      Me.GridEXPrintDocument1.DocumentName = ""
      Me.GridEXPrintDocument1.FitColumns = Janus.Windows.GridEX.FitColumnsMode.Zooming
      '
      'PrintPreviewDialog1
      '
      Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
      Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
      Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
      Me.PrintPreviewDialog1.Document = Me.GridEXPrintDocument1
      Me.PrintPreviewDialog1.Enabled = True
      Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
      Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
      Me.PrintPreviewDialog1.UseAntiAlias = True
      Me.PrintPreviewDialog1.Visible = False
      '
      'tabRightClick
      '
      Me.tabRightClick.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCloseAllOtherTabs, Me.mnuSep, Me.mnuCloseTab})
      Me.tabRightClick.Name = "tabRightClick"
      Me.tabRightClick.Size = New System.Drawing.Size(183, 54)
      '
      'mnuCloseAllOtherTabs
      '
      Me.mnuCloseAllOtherTabs.Name = "mnuCloseAllOtherTabs"
      Me.mnuCloseAllOtherTabs.Size = New System.Drawing.Size(182, 22)
      Me.mnuCloseAllOtherTabs.Text = "Close All Other Tabs"
      Me.mnuCloseAllOtherTabs.ToolTipText = "Close all tabs except this one"
      '
      'mnuSep
      '
      Me.mnuSep.Name = "mnuSep"
      Me.mnuSep.Size = New System.Drawing.Size(179, 6)
      '
      'mnuCloseTab
      '
      Me.mnuCloseTab.Image = CType(resources.GetObject("mnuCloseTab.Image"), System.Drawing.Image)
      Me.mnuCloseTab.Name = "mnuCloseTab"
      Me.mnuCloseTab.Size = New System.Drawing.Size(182, 22)
      Me.mnuCloseTab.Text = "Close Tab"
      Me.mnuCloseTab.ToolTipText = "Close this tab"
      '
      'tabTabBase
      '
      Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
      Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Name = "tabTabBase"
      Me.Size = New System.Drawing.Size(625, 505)
      Me.rightClick.ResumeLayout(False)
      Me.tabRightClick.ResumeLayout(False)
      Me.ResumeLayout(False)


    End Sub
    Friend WithEvents rightClick As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuOpenEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefreshToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportListToExcelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GridEXPrintDocument1 As Janus.Windows.GridEX.GridEXPrintDocument
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents tabRightClick As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuCloseAllOtherTabs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCloseTab As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSep As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AssignToGroupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
