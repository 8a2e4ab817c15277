<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGridListMgrBase
    Inherits frmListMgrBase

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
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim ExplorerBarGroup1 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup
        Dim ExplorerBarItem1 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGridListMgrBase))
        Dim ExplorerBarItem2 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem
        Dim ExplorerBarItem3 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem
        Dim ExplorerBarGroup2 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup
        Dim ExplorerBarItem4 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem
        Dim ExplorerBarGroup3 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup
        Dim ExplorerBarItem5 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem
        Me.panelMainGridContainer = New CustomPanel.CustomPanel
        Me.gridManage = New Janus.Windows.GridEX.GridEX
        Me.barTasks = New Janus.Windows.ExplorerBar.ExplorerBar
        Me.panelMainGridContainer.SuspendLayout()
        CType(Me.gridManage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.barTasks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panelMainGridContainer
        '
        Me.panelMainGridContainer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.panelMainGridContainer.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panelMainGridContainer.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.panelMainGridContainer.BorderColor = System.Drawing.Color.Gainsboro
        Me.panelMainGridContainer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelMainGridContainer.Controls.Add(Me.gridManage)
        Me.panelMainGridContainer.Controls.Add(Me.barTasks)
        Me.panelMainGridContainer.Curvature = 15
        Me.panelMainGridContainer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panelMainGridContainer.ForeColor = System.Drawing.Color.Black
        Me.panelMainGridContainer.GradientMode = CustomPanel.LinearGradientMode.Vertical
        Me.panelMainGridContainer.Location = New System.Drawing.Point(12, 48)
        Me.panelMainGridContainer.Name = "panelMainGridContainer"
        Me.panelMainGridContainer.Size = New System.Drawing.Size(792, 488)
        Me.panelMainGridContainer.TabIndex = 6
        '
        'gridManage
        '
        Me.gridManage.AllowColumnDrag = False
        Me.gridManage.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.gridManage.AlternatingColors = True
        Me.gridManage.AlternatingRowFormatStyle.BackColor = System.Drawing.Color.Gainsboro
        Me.gridManage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gridManage.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridManage.BorderStyle = Janus.Windows.GridEX.BorderStyle.FixedSingle
        Me.gridManage.ColumnAutoResize = True
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><AllowGroup>False</AllowGroup><DataMember>Table</Dat" & _
            "aMember><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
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
        Me.gridManage.HeaderFormatStyle.FontBold = Janus.Windows.GridEX.TriState.[True]
        Me.gridManage.HeaderFormatStyle.ForeColor = System.Drawing.Color.Black
        Me.gridManage.Location = New System.Drawing.Point(197, 0)
        Me.gridManage.Name = "gridManage"
        Me.gridManage.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridManage.SelectedFormatStyle.BackColor = System.Drawing.Color.LightBlue
        Me.gridManage.SelectedFormatStyle.ForeColor = System.Drawing.Color.Black
        Me.gridManage.SelectionMode = Janus.Windows.GridEX.SelectionMode.MultipleSelection
        Me.gridManage.Size = New System.Drawing.Size(595, 488)
        Me.gridManage.TabIndex = 2
        Me.gridManage.TabStop = False
        Me.gridManage.ThemedAreas = CType(1019, Janus.Windows.GridEX.ThemedArea)
        '
        'barTasks
        '
        Me.barTasks.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        ExplorerBarItem1.Icon = CType(resources.GetObject("ExplorerBarItem1.Icon"), System.Drawing.Icon)
        ExplorerBarItem1.Key = "Add"
        ExplorerBarItem1.Text = "Add"
                ExplorerBarItem2.Icon = CType(resources.GetObject("ExplorerBarItem2.Icon"), System.Drawing.Icon)
        ExplorerBarItem2.Key = "Edit"
        ExplorerBarItem2.Text = "Edit"
                ExplorerBarItem3.Icon = CType(resources.GetObject("ExplorerBarItem3.Icon"), System.Drawing.Icon)
        ExplorerBarItem3.Key = "Delete"
        ExplorerBarItem3.Text = "Delete"
                ExplorerBarGroup1.Items.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarItem() {ExplorerBarItem1, ExplorerBarItem2, ExplorerBarItem3})
        ExplorerBarGroup1.Key = "groupTasks"
        ExplorerBarGroup1.Text = "Tasks"
        ExplorerBarItem4.FormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ExplorerBarItem4.FormatStyle.ForeColor = System.Drawing.Color.Black
        ExplorerBarItem4.Height = 100
        ExplorerBarItem4.ItemType = Janus.Windows.ExplorerBar.ItemType.Text
        ExplorerBarItem4.Key = "Details"
        ExplorerBarItem4.Text = ""
        ExplorerBarGroup2.Items.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarItem() {ExplorerBarItem4})
        ExplorerBarGroup2.Key = "groupDetails"
        ExplorerBarGroup2.Text = "Description"
        ExplorerBarGroup3.Icon = CType(resources.GetObject("ExplorerBarGroup3.Icon"), System.Drawing.Icon)
        ExplorerBarItem5.ItemType = Janus.Windows.ExplorerBar.ItemType.Text
        ExplorerBarItem5.Key = "Status"
        ExplorerBarItem5.TextAlignment = Janus.Windows.ExplorerBar.Alignment.Center
        ExplorerBarGroup3.Items.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarItem() {ExplorerBarItem5})
        ExplorerBarGroup3.Key = "groupStatus"
        ExplorerBarGroup3.Text = "Status Messages"
        Me.barTasks.Groups.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarGroup() {ExplorerBarGroup1, ExplorerBarGroup2, ExplorerBarGroup3})
        Me.barTasks.HoverItemFormatStyle.FontUnderline = Janus.Windows.ExplorerBar.TriState.[True]
        Me.barTasks.Location = New System.Drawing.Point(0, 0)
        Me.barTasks.Name = "barTasks"
        Me.barTasks.Size = New System.Drawing.Size(197, 488)
        Me.barTasks.TabIndex = 1
        Me.barTasks.Text = "ExplorerBar1"
        '
        'frmGridListMgrBase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(816, 548)
        Me.Controls.Add(Me.panelMainGridContainer)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmGridListMgrBase"
        Me.Text = "Manage"
        Me.Controls.SetChildIndex(Me.panelMainGridContainer, 0)
        Me.panelMainGridContainer.ResumeLayout(False)
        CType(Me.gridManage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.barTasks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents panelMainGridContainer As CustomPanel.CustomPanel
    Friend WithEvents barTasks As Janus.Windows.ExplorerBar.ExplorerBar
    Friend WithEvents gridManage As Janus.Windows.GridEX.GridEX
End Class
