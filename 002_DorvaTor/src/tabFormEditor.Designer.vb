<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tabFormEditor
    Inherits tabTabBase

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(tabFormEditor))
        Me.tabMain = New Janus.Windows.UI.Tab.UITabPage
        Me.panelMain = New System.Windows.Forms.Panel
        Me.toolstripMain = New System.Windows.Forms.ToolStrip
        Me.toolPrint = New System.Windows.Forms.ToolStripButton
        Me.btnClearAll = New System.Windows.Forms.ToolStripButton
        Me.toolReset = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.toolHelp = New System.Windows.Forms.ToolStripButton
        Me.cboClients = New System.Windows.Forms.ToolStripComboBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.lblTitle = New System.Windows.Forms.Label
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.tabMain.SuspendLayout()
        Me.toolstripMain.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabMain
        '
        Me.tabMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tabMain.Controls.Add(Me.panelMain)
        Me.tabMain.Controls.Add(Me.toolstripMain)
        Me.tabMain.Controls.Add(Me.Panel2)
        Me.tabMain.Controls.Add(Me.PictureBox2)
        Me.tabMain.Controls.Add(Me.lblTitle)
        Me.tabMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabMain.Key = "Form Editor"
        Me.tabMain.Location = New System.Drawing.Point(27, 13)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.PanelFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabMain.Size = New System.Drawing.Size(571, 479)
        Me.tabMain.TabIndex = 1
        Me.tabMain.Tag = "Form Editor"
        Me.tabMain.Text = "Form Editor"
        Me.tabMain.ToolTipText = "Form Editor"
        '
        'panelMain
        '
        Me.panelMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.panelMain.AutoScroll = True
        Me.panelMain.Location = New System.Drawing.Point(3, 39)
        Me.panelMain.Name = "panelMain"
        Me.panelMain.Size = New System.Drawing.Size(565, 437)
        Me.panelMain.TabIndex = 14
        '
        'toolstripMain
        '
        Me.toolstripMain.BackColor = System.Drawing.Color.Transparent
        Me.toolstripMain.Dock = System.Windows.Forms.DockStyle.None
        Me.toolstripMain.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.toolstripMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolPrint, Me.btnClearAll, Me.toolReset, Me.toolStripSeparator1, Me.toolHelp, Me.cboClients})
        Me.toolstripMain.Location = New System.Drawing.Point(231, 4)
        Me.toolstripMain.Name = "toolstripMain"
        Me.toolstripMain.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.toolstripMain.Size = New System.Drawing.Size(328, 25)
        Me.toolstripMain.TabIndex = 3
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
        'btnClearAll
        '
        Me.btnClearAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnClearAll.Image = CType(resources.GetObject("btnClearAll.Image"), System.Drawing.Image)
        Me.btnClearAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClearAll.Name = "btnClearAll"
        Me.btnClearAll.Size = New System.Drawing.Size(23, 22)
        Me.btnClearAll.Text = "ToolStripButton1"
        Me.btnClearAll.ToolTipText = "Clear All Fields"
        '
        'toolReset
        '
        Me.toolReset.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolReset.Image = CType(resources.GetObject("toolReset.Image"), System.Drawing.Image)
        Me.toolReset.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolReset.Name = "toolReset"
        Me.toolReset.Size = New System.Drawing.Size(23, 22)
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
        'cboClients
        '
        Me.cboClients.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cboClients.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClients.DropDownWidth = 350
        Me.cboClients.Name = "cboClients"
        Me.cboClients.Size = New System.Drawing.Size(225, 25)
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Black
        Me.Panel2.Location = New System.Drawing.Point(3, 32)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(550, 1)
        Me.Panel2.TabIndex = 13
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.InitialImage = CType(resources.GetObject("PictureBox2.InitialImage"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(3, 10)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 12
        Me.PictureBox2.TabStop = False
        '
        'lblTitle
        '
        Me.lblTitle.AutoEllipsis = True
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Tw Cen MT Condensed Extra Bold", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.Black
        Me.lblTitle.Location = New System.Drawing.Point(17, 7)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(307, 19)
        Me.lblTitle.TabIndex = 11
        Me.lblTitle.Text = "Form and Contract Editor"
        '
        'tabFormEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.tabMain)
        Me.Name = "tabFormEditor"
        Me.tabMain.ResumeLayout(False)
        Me.tabMain.PerformLayout()
        Me.toolstripMain.ResumeLayout(False)
        Me.toolstripMain.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabMain As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents toolstripMain As System.Windows.Forms.ToolStrip
    Friend WithEvents toolPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents cboClients As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents btnClearAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents panelMain As System.Windows.Forms.Panel
    Friend WithEvents toolReset As System.Windows.Forms.ToolStripButton
End Class
