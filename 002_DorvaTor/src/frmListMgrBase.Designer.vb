<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListMgrBase
    Inherits System.Windows.Forms.Form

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmListMgrBase))
        Me.toolstripMain = New System.Windows.Forms.ToolStrip()
        Me.toolNew = New System.Windows.Forms.ToolStripButton()
        Me.toolOpen = New System.Windows.Forms.ToolStripButton()
        Me.buttonDelete = New System.Windows.Forms.ToolStripButton()
        Me.toolRefresh = New System.Windows.Forms.ToolStripButton()
        Me.toolPrint = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.toolCopy = New System.Windows.Forms.ToolStripButton()
        Me.toolPaste = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.toolHelp = New System.Windows.Forms.ToolStripButton()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.GridEXPrintDocument1 = New Janus.Windows.GridEX.GridEXPrintDocument()
        Me.rightClick = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuOpenEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.RefreshToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportListToExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolExportToExcel = New System.Windows.Forms.ToolStripButton()
        Me.toolstripMain.SuspendLayout()
        Me.rightClick.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolstripMain
        '
        Me.toolstripMain.BackColor = System.Drawing.Color.Transparent
        Me.toolstripMain.Dock = System.Windows.Forms.DockStyle.None
        Me.toolstripMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolNew, Me.toolOpen, Me.buttonDelete, Me.toolRefresh, Me.toolPrint, Me.toolExportToExcel, Me.toolStripSeparator, Me.toolCopy, Me.toolPaste, Me.toolStripSeparator1, Me.toolHelp})
        Me.toolstripMain.Location = New System.Drawing.Point(9, 9)
        Me.toolstripMain.Name = "toolstripMain"
        Me.toolstripMain.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.toolstripMain.Size = New System.Drawing.Size(231, 25)
        Me.toolstripMain.TabIndex = 0
        Me.toolstripMain.Text = "ToolStrip1"
        '
        'toolNew
        '
        Me.toolNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolNew.Image = CType(resources.GetObject("toolNew.Image"), System.Drawing.Image)
        Me.toolNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolNew.Name = "toolNew"
        Me.toolNew.Size = New System.Drawing.Size(23, 22)
        Me.toolNew.Text = "&New"
        '
        'toolOpen
        '
        Me.toolOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolOpen.Image = CType(resources.GetObject("toolOpen.Image"), System.Drawing.Image)
        Me.toolOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolOpen.Name = "toolOpen"
        Me.toolOpen.Size = New System.Drawing.Size(23, 22)
        Me.toolOpen.Text = "&Open"
        '
        'buttonDelete
        '
        Me.buttonDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.buttonDelete.Image = CType(resources.GetObject("buttonDelete.Image"), System.Drawing.Image)
        Me.buttonDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.buttonDelete.Name = "buttonDelete"
        Me.buttonDelete.Size = New System.Drawing.Size(23, 22)
        Me.buttonDelete.Text = "&Delete"
        Me.buttonDelete.ToolTipText = "Delete"
        '
        'toolRefresh
        '
        Me.toolRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolRefresh.Image = CType(resources.GetObject("toolRefresh.Image"), System.Drawing.Image)
        Me.toolRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolRefresh.Name = "toolRefresh"
        Me.toolRefresh.Size = New System.Drawing.Size(23, 22)
        Me.toolRefresh.Text = "&Refresh"
        '
        'toolPrint
        '
        Me.toolPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolPrint.Image = CType(resources.GetObject("toolPrint.Image"), System.Drawing.Image)
        Me.toolPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolPrint.Name = "toolPrint"
        Me.toolPrint.Size = New System.Drawing.Size(23, 22)
        Me.toolPrint.Text = "&Print"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'toolCopy
        '
        Me.toolCopy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolCopy.Image = CType(resources.GetObject("toolCopy.Image"), System.Drawing.Image)
        Me.toolCopy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolCopy.Name = "toolCopy"
        Me.toolCopy.Size = New System.Drawing.Size(23, 22)
        Me.toolCopy.Text = "&Copy"
        '
        'toolPaste
        '
        Me.toolPaste.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolPaste.Image = CType(resources.GetObject("toolPaste.Image"), System.Drawing.Image)
        Me.toolPaste.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolPaste.Name = "toolPaste"
        Me.toolPaste.Size = New System.Drawing.Size(23, 22)
        Me.toolPaste.Text = "&Paste"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'toolHelp
        '
        Me.toolHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolHelp.Image = CType(resources.GetObject("toolHelp.Image"), System.Drawing.Image)
        Me.toolHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolHelp.Name = "toolHelp"
        Me.toolHelp.Size = New System.Drawing.Size(23, 22)
        Me.toolHelp.Text = "He&lp"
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
        'GridEXPrintDocument1
        '
        Me.GridEXPrintDocument1.DocumentName = ""
        Me.GridEXPrintDocument1.FitColumns = CType(2, Janus.Windows.GridEX.FitColumnsMode)
        '
        'rightClick
        '
        Me.rightClick.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpenEdit, Me.mnuDelete, Me.RefreshToolStripMenuItem, Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem, Me.PrintListToolStripMenuItem, Me.ExportListToExcelToolStripMenuItem})
        Me.rightClick.Name = "rightClick"
        Me.rightClick.Size = New System.Drawing.Size(178, 158)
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
        'toolExportToExcel
        '
        Me.toolExportToExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolExportToExcel.Image = CType(resources.GetObject("toolExportToExcel.Image"), System.Drawing.Image)
        Me.toolExportToExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolExportToExcel.Name = "toolExportToExcel"
        Me.toolExportToExcel.Size = New System.Drawing.Size(23, 22)
        Me.toolExportToExcel.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        Me.toolExportToExcel.ToolTipText = "Export list to Microsoft Excel"
        '
        'frmListMgrBase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(705, 488)
        Me.Controls.Add(Me.toolstripMain)
        Me.Name = "frmListMgrBase"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.toolstripMain.ResumeLayout(False)
        Me.toolstripMain.PerformLayout()
        Me.rightClick.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents toolstripMain As System.Windows.Forms.ToolStrip
    Friend WithEvents toolNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolCopy As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolPaste As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents buttonDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents GridEXPrintDocument1 As Janus.Windows.GridEX.GridEXPrintDocument
    Friend WithEvents rightClick As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuOpenEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefreshToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportListToExcelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolExportToExcel As System.Windows.Forms.ToolStripButton
End Class
