<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSubAccountMgr
    Inherits DorvaTor.frmListMgrBase

    Friend WithEvents panelMainGridContainer As CustomPanel.CustomPanel
    Friend WithEvents barTasks As Janus.Windows.ExplorerBar.ExplorerBar
    Friend WithEvents gridManage As Janus.Windows.GridEX.GridEX
    Friend WithEvents lblDescr As System.Windows.Forms.Label
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim ExplorerBarGroup3 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup
        Dim ExplorerBarItem7 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSubAccountMgr))
        Dim ExplorerBarItem8 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem
        Dim ExplorerBarItem9 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem
        Dim ExplorerBarGroup4 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup
        Dim ExplorerBarItem10 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem
        Dim ExplorerBarGroup5 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup
        Dim ExplorerBarItem11 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem
        Me.panelMainGridContainer = New CustomPanel.CustomPanel
        Me.gridManage = New Janus.Windows.GridEX.GridEX
        Me.barTasks = New Janus.Windows.ExplorerBar.ExplorerBar
        Me.lblDescr = New System.Windows.Forms.Label
        Me.panelMainGridContainer.SuspendLayout()
        CType(Me.gridManage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.barTasks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panelMainGridContainer
        '
        Me.panelMainGridContainer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panelMainGridContainer.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panelMainGridContainer.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.panelMainGridContainer.BorderColor = System.Drawing.Color.Gainsboro
        Me.panelMainGridContainer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelMainGridContainer.Controls.Add(Me.gridManage)
        Me.panelMainGridContainer.Controls.Add(Me.barTasks)
        Me.panelMainGridContainer.Curvature = 15
        Me.panelMainGridContainer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panelMainGridContainer.ForeColor = System.Drawing.Color.Black
        Me.panelMainGridContainer.GradientMode = CustomPanel.LinearGradientMode.VerticalCenter
        Me.panelMainGridContainer.Location = New System.Drawing.Point(12, 48)
        Me.panelMainGridContainer.Name = "panelMainGridContainer"
        Me.panelMainGridContainer.Size = New System.Drawing.Size(792, 488)
        Me.panelMainGridContainer.TabIndex = 6
        '
        'gridManage
        '
        Me.gridManage.AllowColumnDrag = False
        Me.gridManage.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        Me.gridManage.AlternatingColors = True
        Me.gridManage.AlternatingRowFormatStyle.BackColor = System.Drawing.Color.Gainsboro
        Me.gridManage.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridManage.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridManage.BorderStyle = Janus.Windows.GridEX.BorderStyle.Flat
        Me.gridManage.ColumnAutoResize = True
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><AllowGroup>False</AllowGroup><DataMember>Table</DataMember><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.gridManage.DesignTimeLayout = GridEXLayout1
        Me.gridManage.EmptyRows = True
        Me.gridManage.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.MoveToNextCell
        Me.gridManage.FlatBorderColor = System.Drawing.Color.Black
        Me.gridManage.FocusCellFormatStyle.BackColor = System.Drawing.Color.LightBlue
        Me.gridManage.FocusCellFormatStyle.ForeColor = System.Drawing.Color.Black
        Me.gridManage.FocusStyle = Janus.Windows.GridEX.FocusStyle.Solid
        Me.gridManage.GridLineColor = System.Drawing.Color.Silver
        Me.gridManage.GridLineStyle = Janus.Windows.GridEX.GridLineStyle.Solid
        Me.gridManage.GroupByBoxVisible = False
        Me.gridManage.HeaderFormatStyle.Appearance = Janus.Windows.GridEX.Appearance.Flat
        Me.gridManage.HeaderFormatStyle.BackColor = System.Drawing.Color.Silver
        Me.gridManage.HeaderFormatStyle.FontBold = Janus.Windows.GridEX.TriState.True
        Me.gridManage.HeaderFormatStyle.ForeColor = System.Drawing.Color.Black
        Me.gridManage.Location = New System.Drawing.Point(197, 0)
        Me.gridManage.Name = "gridManage"
        Me.gridManage.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridManage.SelectedFormatStyle.BackColor = System.Drawing.Color.LightBlue
        Me.gridManage.SelectedFormatStyle.ForeColor = System.Drawing.Color.Black
        Me.gridManage.SelectionMode = Janus.Windows.GridEX.SelectionMode.MultipleSelection
        Me.gridManage.Size = New System.Drawing.Size(595, 488)
        Me.gridManage.TabIndex = 3
        Me.gridManage.TabStop = False
        Me.gridManage.ThemedAreas = CType(((((Janus.Windows.GridEX.ThemedArea.HeaderRows Or Janus.Windows.GridEX.ThemedArea.FilterBar) _
                    Or Janus.Windows.GridEX.ThemedArea.GroupByBox) _
                    Or Janus.Windows.GridEX.ThemedArea.FilterRowButton) _
                    Or Janus.Windows.GridEX.ThemedArea.ColumnHeaders), Janus.Windows.GridEX.ThemedArea)
        '
        'barTasks
        '
        Me.barTasks.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        ExplorerBarItem7.Icon = CType(resources.GetObject("ExplorerBarItem1.Icon"), System.Drawing.Icon)
        ExplorerBarItem7.Key = "Add"
        ExplorerBarItem7.Text = "Add New Sub-Account"
        ExplorerBarItem7.ToolTipText = "Add a new Sub-Account to this Account"
        ExplorerBarItem8.Icon = CType(resources.GetObject("ExplorerBarItem2.Icon"), System.Drawing.Icon)
        ExplorerBarItem8.Key = "Edit"
        ExplorerBarItem8.Text = "Edit this Sub-Account"
        ExplorerBarItem8.ToolTipText = "Make changes to this Sub-Account"
        ExplorerBarItem9.Icon = CType(resources.GetObject("ExplorerBarItem3.Icon"), System.Drawing.Icon)
        ExplorerBarItem9.Key = "Delete"
        ExplorerBarItem9.Text = "Delete this Sub-Account"
        ExplorerBarItem9.ToolTipText = "Remove the selected Sub-Account from the database"
        ExplorerBarGroup3.Items.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarItem() {ExplorerBarItem7, ExplorerBarItem8, ExplorerBarItem9})
        ExplorerBarGroup3.Key = "groupTasks"
        ExplorerBarGroup3.Text = "Tasks"
        ExplorerBarItem10.FormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ExplorerBarItem10.FormatStyle.ForeColor = System.Drawing.Color.Black
        ExplorerBarItem10.Height = 100
        ExplorerBarItem10.ItemType = Janus.Windows.ExplorerBar.ItemType.ItemControl
        ExplorerBarItem10.Key = "Details"
        ExplorerBarItem10.Text = "Create and manage Sub-Accounts for more flexibility and a more specific categoriz" & _
            "ation of your income and expenses."
        ExplorerBarGroup4.Items.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarItem() {ExplorerBarItem10})
        ExplorerBarGroup4.Key = "groupDetails"
        ExplorerBarGroup4.Text = "Description"
        ExplorerBarGroup5.Icon = CType(resources.GetObject("ExplorerBarGroup3.Icon"), System.Drawing.Icon)
        ExplorerBarItem11.ItemType = Janus.Windows.ExplorerBar.ItemType.ItemControl
        ExplorerBarItem11.Key = "Status"
        ExplorerBarItem11.TextAlignment = Janus.Windows.ExplorerBar.Alignment.Far
        ExplorerBarGroup5.Items.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarItem() {ExplorerBarItem11})
        ExplorerBarGroup5.Key = "groupStatus"
        ExplorerBarGroup5.Text = "Status Messages"
        Me.barTasks.Groups.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarGroup() {ExplorerBarGroup3, ExplorerBarGroup4, ExplorerBarGroup5})
        Me.barTasks.HoverItemFormatStyle.FontUnderline = Janus.Windows.ExplorerBar.TriState.True
        Me.barTasks.Location = New System.Drawing.Point(0, 0)
        Me.barTasks.Name = "barTasks"
        Me.barTasks.Size = New System.Drawing.Size(197, 488)
        Me.barTasks.TabIndex = 1
        Me.barTasks.Text = "ExplorerBar1"
        '
        'lblDescr
        '
        Me.lblDescr.AutoEllipsis = True
        Me.lblDescr.AutoSize = True
        Me.lblDescr.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescr.Location = New System.Drawing.Point(258, 15)
        Me.lblDescr.Name = "lblDescr"
        Me.lblDescr.Size = New System.Drawing.Size(153, 19)
        Me.lblDescr.TabIndex = 7
        Me.lblDescr.Text = "Sub-Accounts for:"
        '
        'frmSubAccountMgr
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(816, 548)
        Me.Controls.Add(Me.lblDescr)
        Me.Controls.Add(Me.panelMainGridContainer)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSubAccountMgr"
        Me.Text = "Manage Sub Accounts"
        Me.Controls.SetChildIndex(Me.panelMainGridContainer, 0)
        Me.Controls.SetChildIndex(Me.lblDescr, 0)
        Me.panelMainGridContainer.ResumeLayout(False)
        CType(Me.gridManage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.barTasks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
