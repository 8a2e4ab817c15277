<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPDFViewer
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
        Dim ButtonBarGroup1 As Janus.Windows.ButtonBar.ButtonBarGroup = New Janus.Windows.ButtonBar.ButtonBarGroup()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPDFViewer))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.buttonbarMain = New Janus.Windows.ButtonBar.ButtonBar()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.gridBuyers = New Janus.Windows.GridEX.GridEX()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.panelBuyers = New System.Windows.Forms.Panel()
        Me.chkRepresentBuyer = New System.Windows.Forms.CheckBox()
        Me.lblBuyers = New System.Windows.Forms.Label()
        Me.gridSellers = New Janus.Windows.GridEX.GridEX()
        Me.panelSellers = New System.Windows.Forms.Panel()
        Me.chkRepresentSeller = New System.Windows.Forms.CheckBox()
        Me.lblSellers = New System.Windows.Forms.Label()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        CType(Me.buttonbarMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridBuyers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.panelBuyers.SuspendLayout()
        CType(Me.gridSellers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelSellers.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'buttonbarMain
        '
        Me.buttonbarMain.BackColor = System.Drawing.Color.WhiteSmoke
        Me.buttonbarMain.BlendColor = System.Drawing.Color.White
        Me.buttonbarMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.buttonbarMain.DragMode = Janus.Windows.ButtonBar.DragMode.Complete
        Me.buttonbarMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonbarMain.ForeColor = System.Drawing.Color.Black
        ButtonBarGroup1.Image = CType(resources.GetObject("ButtonBarGroup1.Image"), System.Drawing.Image)
        ButtonBarGroup1.Key = "Forms"
        ButtonBarGroup1.Text = "Forms"
        Me.buttonbarMain.Groups.AddRange(New Janus.Windows.ButtonBar.ButtonBarGroup() {ButtonBarGroup1})
        Me.buttonbarMain.HoverItemFormatStyle.BackColor = System.Drawing.Color.LightYellow
        Me.buttonbarMain.Location = New System.Drawing.Point(0, 0)
        Me.buttonbarMain.Name = "buttonbarMain"
        Me.buttonbarMain.SelectedItemFormatStyle.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.buttonbarMain.SelectionArea = Janus.Windows.ButtonBar.SelectionArea.Entire
        Me.buttonbarMain.Size = New System.Drawing.Size(178, 595)
        Me.buttonbarMain.SmallImageList = Me.ImageList1
        Me.buttonbarMain.TabIndex = 0
        Me.buttonbarMain.ThemedAreas = CType(((((Janus.Windows.ButtonBar.ThemedArea.HeaderGroups Or Janus.Windows.ButtonBar.ThemedArea.HeaderGroupText)  _
            Or Janus.Windows.ButtonBar.ThemedArea.BorderControl)  _
            Or Janus.Windows.ButtonBar.ThemedArea.Items)  _
            Or Janus.Windows.ButtonBar.ThemedArea.ItemsText), Janus.Windows.ButtonBar.ThemedArea)
        Me.buttonbarMain.VisualStyleAreas.ControlBorderStyle = Janus.Windows.ButtonBar.VisualStyle.Office2003
        Me.buttonbarMain.VisualStyleAreas.GroupsStyle = Janus.Windows.ButtonBar.VisualStyle.Office2003
        Me.buttonbarMain.VisualStyleAreas.ItemsStyle = Janus.Windows.ButtonBar.VisualStyle.Office2003
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Adobe.png")
        Me.ImageList1.Images.SetKeyName(1, "Word.png")
        '
        'gridBuyers
        '
        Me.gridBuyers.AcceptsEscape = False
        Me.gridBuyers.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.gridBuyers.AlternatingColors = True
        Me.gridBuyers.AlternatingRowFormatStyle.BackColor = System.Drawing.Color.Gainsboro
        Me.gridBuyers.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridBuyers.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridBuyers.BlendColor = System.Drawing.Color.WhiteSmoke
        Me.gridBuyers.BorderStyle = Janus.Windows.GridEX.BorderStyle.Flat
        Me.gridBuyers.ColumnAutoResize = True
        Me.gridBuyers.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.gridBuyers.EmptyRows = True
        Me.gridBuyers.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.ControlEnter
        Me.gridBuyers.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic
        Me.gridBuyers.FlatBorderColor = System.Drawing.Color.Black
        Me.gridBuyers.FocusCellFormatStyle.BackColor = System.Drawing.Color.SteelBlue
        Me.gridBuyers.FocusCellFormatStyle.ForeColor = System.Drawing.Color.White
        Me.gridBuyers.FocusStyle = Janus.Windows.GridEX.FocusStyle.None
        Me.gridBuyers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridBuyers.FrozenColumns = 2
        Me.gridBuyers.GridLineColor = System.Drawing.Color.Silver
        Me.gridBuyers.GridLineStyle = Janus.Windows.GridEX.GridLineStyle.Dotted
        Me.gridBuyers.GroupByBoxFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridBuyers.GroupByBoxFormatStyle.BackColorGradient = System.Drawing.Color.WhiteSmoke
        Me.gridBuyers.GroupByBoxFormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.gridBuyers.GroupByBoxFormatStyle.ForeColor = System.Drawing.Color.Black
        Me.gridBuyers.GroupByBoxInfoFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridBuyers.GroupByBoxInfoFormatStyle.BackColorGradient = System.Drawing.Color.WhiteSmoke
        Me.gridBuyers.GroupByBoxInfoFormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.gridBuyers.GroupByBoxInfoFormatStyle.ForeColor = System.Drawing.Color.Black
        Me.gridBuyers.HeaderFormatStyle.Appearance = Janus.Windows.GridEX.Appearance.Flat
        Me.gridBuyers.HeaderFormatStyle.BackColor = System.Drawing.Color.Silver
        Me.gridBuyers.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.gridBuyers.HideSelection = Janus.Windows.GridEX.HideSelection.HighlightInactive
        Me.gridBuyers.Location = New System.Drawing.Point(3, 39)
        Me.gridBuyers.Name = "gridBuyers"
        Me.gridBuyers.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridBuyers.RowFormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.gridBuyers.SelectedFormatStyle.BackColor = System.Drawing.Color.SteelBlue
        Me.gridBuyers.SelectedFormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.gridBuyers.SelectedFormatStyle.ForeColor = System.Drawing.Color.White
        Me.gridBuyers.SelectedInactiveFormatStyle.BackColor = System.Drawing.Color.DarkGray
        Me.gridBuyers.SelectedInactiveFormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.gridBuyers.Size = New System.Drawing.Size(641, 247)
        Me.gridBuyers.TabIndex = 1
        Me.gridBuyers.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.ControlNavigation
        Me.gridBuyers.TabStop = False
        Me.gridBuyers.ThemedAreas = CType(((Janus.Windows.GridEX.ThemedArea.GroupByBox Or Janus.Windows.GridEX.ThemedArea.ColumnHeaders) _
            Or Janus.Windows.GridEX.ThemedArea.BorderControl), Janus.Windows.GridEX.ThemedArea)
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.buttonbarMain)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Size = New System.Drawing.Size(829, 595)
        Me.SplitContainer1.SplitterDistance = 178
        Me.SplitContainer1.TabIndex = 7
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.panelBuyers)
        Me.SplitContainer2.Panel1.Controls.Add(Me.gridBuyers)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.gridSellers)
        Me.SplitContainer2.Panel2.Controls.Add(Me.panelSellers)
        Me.SplitContainer2.Size = New System.Drawing.Size(647, 595)
        Me.SplitContainer2.SplitterDistance = 289
        Me.SplitContainer2.TabIndex = 0
        '
        'panelBuyers
        '
        Me.panelBuyers.BackColor = System.Drawing.Color.Transparent
        Me.panelBuyers.Controls.Add(Me.PictureBox2)
        Me.panelBuyers.Controls.Add(Me.chkRepresentBuyer)
        Me.panelBuyers.Controls.Add(Me.lblBuyers)
        Me.panelBuyers.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelBuyers.Location = New System.Drawing.Point(0, 0)
        Me.panelBuyers.Name = "panelBuyers"
        Me.panelBuyers.Size = New System.Drawing.Size(647, 36)
        Me.panelBuyers.TabIndex = 0
        '
        'chkRepresentBuyer
        '
        Me.chkRepresentBuyer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkRepresentBuyer.AutoSize = True
        Me.chkRepresentBuyer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRepresentBuyer.ForeColor = System.Drawing.Color.Black
        Me.chkRepresentBuyer.Location = New System.Drawing.Point(488, 12)
        Me.chkRepresentBuyer.Name = "chkRepresentBuyer"
        Me.chkRepresentBuyer.Size = New System.Drawing.Size(148, 17)
        Me.chkRepresentBuyer.TabIndex = 1
        Me.chkRepresentBuyer.Text = "I represent the Buyer"
        Me.chkRepresentBuyer.UseVisualStyleBackColor = True
        '
        'lblBuyers
        '
        Me.lblBuyers.AutoSize = True
        Me.lblBuyers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuyers.ForeColor = System.Drawing.Color.Black
        Me.lblBuyers.Location = New System.Drawing.Point(26, 12)
        Me.lblBuyers.Name = "lblBuyers"
        Me.lblBuyers.Size = New System.Drawing.Size(168, 13)
        Me.lblBuyers.TabIndex = 0
        Me.lblBuyers.Text = "Select a Buyer (if applicable)"
        '
        'gridSellers
        '
        Me.gridSellers.AcceptsEscape = False
        Me.gridSellers.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.gridSellers.AlternatingColors = True
        Me.gridSellers.AlternatingRowFormatStyle.BackColor = System.Drawing.Color.Gainsboro
        Me.gridSellers.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridSellers.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridSellers.BlendColor = System.Drawing.Color.WhiteSmoke
        Me.gridSellers.BorderStyle = Janus.Windows.GridEX.BorderStyle.Flat
        Me.gridSellers.ColumnAutoResize = True
        Me.gridSellers.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.gridSellers.EmptyRows = True
        Me.gridSellers.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.ControlEnter
        Me.gridSellers.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic
        Me.gridSellers.FlatBorderColor = System.Drawing.Color.Black
        Me.gridSellers.FocusCellFormatStyle.BackColor = System.Drawing.Color.SteelBlue
        Me.gridSellers.FocusCellFormatStyle.ForeColor = System.Drawing.Color.White
        Me.gridSellers.FocusStyle = Janus.Windows.GridEX.FocusStyle.None
        Me.gridSellers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridSellers.FrozenColumns = 2
        Me.gridSellers.GridLineColor = System.Drawing.Color.Silver
        Me.gridSellers.GridLineStyle = Janus.Windows.GridEX.GridLineStyle.Dotted
        Me.gridSellers.GroupByBoxFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridSellers.GroupByBoxFormatStyle.BackColorGradient = System.Drawing.Color.WhiteSmoke
        Me.gridSellers.GroupByBoxFormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.gridSellers.GroupByBoxFormatStyle.ForeColor = System.Drawing.Color.Black
        Me.gridSellers.GroupByBoxInfoFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridSellers.GroupByBoxInfoFormatStyle.BackColorGradient = System.Drawing.Color.WhiteSmoke
        Me.gridSellers.GroupByBoxInfoFormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.gridSellers.GroupByBoxInfoFormatStyle.ForeColor = System.Drawing.Color.Black
        Me.gridSellers.HeaderFormatStyle.Appearance = Janus.Windows.GridEX.Appearance.Flat
        Me.gridSellers.HeaderFormatStyle.BackColor = System.Drawing.Color.Silver
        Me.gridSellers.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.gridSellers.HideSelection = Janus.Windows.GridEX.HideSelection.HighlightInactive
        Me.gridSellers.Location = New System.Drawing.Point(3, 39)
        Me.gridSellers.Name = "gridSellers"
        Me.gridSellers.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridSellers.RowFormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.gridSellers.SelectedFormatStyle.BackColor = System.Drawing.Color.SteelBlue
        Me.gridSellers.SelectedFormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.gridSellers.SelectedFormatStyle.ForeColor = System.Drawing.Color.White
        Me.gridSellers.SelectedInactiveFormatStyle.BackColor = System.Drawing.Color.DarkGray
        Me.gridSellers.SelectedInactiveFormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.gridSellers.Size = New System.Drawing.Size(641, 260)
        Me.gridSellers.TabIndex = 1
        Me.gridSellers.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.ControlNavigation
        Me.gridSellers.TabStop = False
        Me.gridSellers.ThemedAreas = CType(((Janus.Windows.GridEX.ThemedArea.GroupByBox Or Janus.Windows.GridEX.ThemedArea.ColumnHeaders) _
            Or Janus.Windows.GridEX.ThemedArea.BorderControl), Janus.Windows.GridEX.ThemedArea)
        '
        'panelSellers
        '
        Me.panelSellers.BackColor = System.Drawing.Color.Transparent
        Me.panelSellers.Controls.Add(Me.PictureBox1)
        Me.panelSellers.Controls.Add(Me.chkRepresentSeller)
        Me.panelSellers.Controls.Add(Me.lblSellers)
        Me.panelSellers.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelSellers.Location = New System.Drawing.Point(0, 0)
        Me.panelSellers.Name = "panelSellers"
        Me.panelSellers.Size = New System.Drawing.Size(647, 36)
        Me.panelSellers.TabIndex = 0
        '
        'chkRepresentSeller
        '
        Me.chkRepresentSeller.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkRepresentSeller.AutoSize = True
        Me.chkRepresentSeller.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRepresentSeller.ForeColor = System.Drawing.Color.Black
        Me.chkRepresentSeller.Location = New System.Drawing.Point(488, 11)
        Me.chkRepresentSeller.Name = "chkRepresentSeller"
        Me.chkRepresentSeller.Size = New System.Drawing.Size(147, 17)
        Me.chkRepresentSeller.TabIndex = 1
        Me.chkRepresentSeller.Text = "I represent the Seller"
        Me.chkRepresentSeller.UseVisualStyleBackColor = True
        '
        'lblSellers
        '
        Me.lblSellers.AutoSize = True
        Me.lblSellers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSellers.ForeColor = System.Drawing.Color.Black
        Me.lblSellers.Location = New System.Drawing.Point(26, 12)
        Me.lblSellers.Name = "lblSellers"
        Me.lblSellers.Size = New System.Drawing.Size(167, 13)
        Me.lblSellers.TabIndex = 0
        Me.lblSellers.Text = "Select a Seller (if applicable)"
        '
        'lblInfo
        '
        Me.lblInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblInfo.AutoEllipsis = True
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblInfo.Location = New System.Drawing.Point(12, 612)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(0, 13)
        Me.lblInfo.TabIndex = 8
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Enabled = False
        Me.btnOK.Location = New System.Drawing.Point(643, 613)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(92, 23)
        Me.btnOK.TabIndex = 9
        Me.btnOK.Text = "Generate Form"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(741, 613)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(8, 10)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(8, 10)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 3
        Me.PictureBox2.TabStop = False
        '
        'frmPDFViewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(829, 648)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPDFViewer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "PDF Forms"
        CType(Me.buttonbarMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridBuyers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.panelBuyers.ResumeLayout(False)
        Me.panelBuyers.PerformLayout()
        CType(Me.gridSellers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelSellers.ResumeLayout(False)
        Me.panelSellers.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents buttonbarMain As Janus.Windows.ButtonBar.ButtonBar
    Friend WithEvents gridBuyers As Janus.Windows.GridEX.GridEX
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents panelBuyers As System.Windows.Forms.Panel
    Friend WithEvents lblBuyers As System.Windows.Forms.Label
    Friend WithEvents panelSellers As System.Windows.Forms.Panel
    Friend WithEvents lblSellers As System.Windows.Forms.Label
    Friend WithEvents gridSellers As Janus.Windows.GridEX.GridEX
    Friend WithEvents chkRepresentBuyer As System.Windows.Forms.CheckBox
    Friend WithEvents chkRepresentSeller As System.Windows.Forms.CheckBox
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
End Class
