<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tabSearch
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(tabSearch))
        Me.tabMain = New Janus.Windows.UI.Tab.UITabPage()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.CustomPanel1 = New CustomPanel.CustomPanel()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.toolstripMain = New System.Windows.Forms.ToolStrip()
        Me.toolSave = New System.Windows.Forms.ToolStripButton()
        Me.toolPrint = New System.Windows.Forms.ToolStripButton()
        Me.toolExportToExcel = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.toolHelp = New System.Windows.Forms.ToolStripButton()
        Me.statusBar = New System.Windows.Forms.StatusStrip()
        Me.statusText = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.panelDetails = New CustomPanel.CustomPanel()
        Me.lstPeople = New System.Windows.Forms.ListView()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.tabMain.SuspendLayout()
        Me.CustomPanel1.SuspendLayout()
        Me.toolstripMain.SuspendLayout()
        Me.statusBar.SuspendLayout()
        Me.panelDetails.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.btnSearch)
        Me.tabMain.Controls.Add(Me.CustomPanel1)
        Me.tabMain.Controls.Add(Me.toolstripMain)
        Me.tabMain.Controls.Add(Me.statusBar)
        Me.tabMain.Controls.Add(Me.Panel2)
        Me.tabMain.Controls.Add(Me.panelDetails)
        Me.tabMain.Controls.Add(Me.PictureBox2)
        Me.tabMain.Controls.Add(Me.lblTitle)
        Me.tabMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabMain.Key = "Notes"
        Me.tabMain.Location = New System.Drawing.Point(27, 13)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.PanelFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabMain.Size = New System.Drawing.Size(571, 479)
        Me.tabMain.TabIndex = 1
        Me.tabMain.Tag = "Notes"
        Me.tabMain.Text = "Notes"
        Me.tabMain.ToolTipText = "Notes"
        '
        'btnSearch
        '
        Me.btnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSearch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSearch.Location = New System.Drawing.Point(509, 42)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(52, 23)
        Me.btnSearch.TabIndex = 15
        Me.btnSearch.Text = "Go"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'CustomPanel1
        '
        Me.CustomPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CustomPanel1.BackColor = System.Drawing.Color.White
        Me.CustomPanel1.BackColor2 = System.Drawing.Color.White
        Me.CustomPanel1.BorderColor = System.Drawing.Color.Gainsboro
        Me.CustomPanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CustomPanel1.Controls.Add(Me.txtSearch)
        Me.CustomPanel1.Curvature = 15
        Me.CustomPanel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustomPanel1.ForeColor = System.Drawing.Color.Black
        Me.CustomPanel1.GradientMode = CustomPanel.LinearGradientMode.Horizontal
        Me.CustomPanel1.Location = New System.Drawing.Point(3, 39)
        Me.CustomPanel1.Name = "CustomPanel1"
        Me.CustomPanel1.Size = New System.Drawing.Size(500, 31)
        Me.CustomPanel1.TabIndex = 0
        '
        'txtSearch
        '
        Me.txtSearch.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSearch.BackColor = System.Drawing.Color.White
        Me.txtSearch.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSearch.Location = New System.Drawing.Point(13, 8)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(475, 14)
        Me.txtSearch.TabIndex = 0
        Me.txtSearch.Text = "Type a person's name to search..."
        '
        'toolstripMain
        '
        Me.toolstripMain.BackColor = System.Drawing.Color.Transparent
        Me.toolstripMain.Dock = System.Windows.Forms.DockStyle.None
        Me.toolstripMain.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.toolstripMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolSave, Me.toolPrint, Me.toolExportToExcel, Me.toolStripSeparator, Me.toolHelp})
        Me.toolstripMain.Location = New System.Drawing.Point(402, 4)
        Me.toolstripMain.Name = "toolstripMain"
        Me.toolstripMain.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.toolstripMain.Size = New System.Drawing.Size(32, 25)
        Me.toolstripMain.TabIndex = 3
        Me.toolstripMain.Text = "ToolStrip1"
        '
        'toolSave
        '
        Me.toolSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolSave.Image = CType(resources.GetObject("toolSave.Image"), System.Drawing.Image)
        Me.toolSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolSave.Name = "toolSave"
        Me.toolSave.Size = New System.Drawing.Size(23, 22)
        Me.toolSave.Text = "&Save"
        Me.toolSave.Visible = False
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
        'toolExportToExcel
        '
        Me.toolExportToExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolExportToExcel.Image = CType(resources.GetObject("toolExportToExcel.Image"), System.Drawing.Image)
        Me.toolExportToExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolExportToExcel.Name = "toolExportToExcel"
        Me.toolExportToExcel.Size = New System.Drawing.Size(23, 22)
        Me.toolExportToExcel.ToolTipText = "Export list to Microsoft Excel"
        Me.toolExportToExcel.Visible = False
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'toolHelp
        '
        Me.toolHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolHelp.Image = CType(resources.GetObject("toolHelp.Image"), System.Drawing.Image)
        Me.toolHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolHelp.Name = "toolHelp"
        Me.toolHelp.Size = New System.Drawing.Size(23, 22)
        Me.toolHelp.Text = "He&lp"
        Me.toolHelp.Visible = False
        '
        'statusBar
        '
        Me.statusBar.BackColor = System.Drawing.Color.Transparent
        Me.statusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.statusText})
        Me.statusBar.Location = New System.Drawing.Point(0, 457)
        Me.statusBar.Name = "statusBar"
        Me.statusBar.Size = New System.Drawing.Size(571, 22)
        Me.statusBar.SizingGrip = False
        Me.statusBar.TabIndex = 14
        '
        'statusText
        '
        Me.statusText.ForeColor = System.Drawing.Color.Black
        Me.statusText.Image = CType(resources.GetObject("statusText.Image"), System.Drawing.Image)
        Me.statusText.Name = "statusText"
        Me.statusText.Size = New System.Drawing.Size(16, 17)
        Me.statusText.ToolTipText = "Status Messages"
        Me.statusText.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Black
        Me.Panel2.Location = New System.Drawing.Point(3, 32)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(500, 1)
        Me.Panel2.TabIndex = 13
        '
        'panelDetails
        '
        Me.panelDetails.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panelDetails.BackColor = System.Drawing.Color.White
        Me.panelDetails.BackColor2 = System.Drawing.Color.White
        Me.panelDetails.BorderColor = System.Drawing.Color.Gainsboro
        Me.panelDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelDetails.Controls.Add(Me.lstPeople)
        Me.panelDetails.Curvature = 15
        Me.panelDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panelDetails.ForeColor = System.Drawing.Color.Black
        Me.panelDetails.GradientMode = CustomPanel.LinearGradientMode.Horizontal
        Me.panelDetails.Location = New System.Drawing.Point(3, 76)
        Me.panelDetails.Name = "panelDetails"
        Me.panelDetails.Size = New System.Drawing.Size(558, 367)
        Me.panelDetails.TabIndex = 2
        '
        'lstPeople
        '
        Me.lstPeople.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstPeople.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstPeople.ForeColor = System.Drawing.Color.Black
        Me.lstPeople.FullRowSelect = True
        Me.lstPeople.Location = New System.Drawing.Point(13, 13)
        Me.lstPeople.Name = "lstPeople"
        Me.lstPeople.Size = New System.Drawing.Size(532, 341)
        Me.lstPeople.TabIndex = 0
        Me.lstPeople.UseCompatibleStateImageBehavior = False
        Me.lstPeople.View = System.Windows.Forms.View.Tile
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.InitialImage = CType(resources.GetObject("PictureBox2.InitialImage"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(3, 8)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 12
        Me.PictureBox2.TabStop = False
        '
        'lblTitle
        '
        Me.lblTitle.AutoEllipsis = True
        Me.lblTitle.AutoSize = True
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Tw Cen MT Condensed Extra Bold", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.Black
        Me.lblTitle.Location = New System.Drawing.Point(17, 4)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(120, 24)
        Me.lblTitle.TabIndex = 11
        Me.lblTitle.Text = "People Search"
        '
        'PrintDocument1
        '
        '
        'tabSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.tabMain)
        Me.Name = "tabSearch"
        Me.tabMain.ResumeLayout(False)
        Me.tabMain.PerformLayout()
        Me.CustomPanel1.ResumeLayout(False)
        Me.CustomPanel1.PerformLayout()
        Me.toolstripMain.ResumeLayout(False)
        Me.toolstripMain.PerformLayout()
        Me.statusBar.ResumeLayout(False)
        Me.statusBar.PerformLayout()
        Me.panelDetails.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabMain As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents panelDetails As CustomPanel.CustomPanel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents statusBar As System.Windows.Forms.StatusStrip
    Friend WithEvents statusText As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents toolstripMain As System.Windows.Forms.ToolStrip
    Friend WithEvents toolSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolExportToExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents CustomPanel1 As CustomPanel.CustomPanel
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents lstPeople As System.Windows.Forms.ListView
End Class
