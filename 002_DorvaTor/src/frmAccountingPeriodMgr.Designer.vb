<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAccountingPeriodMgr
    Inherits DorvaTor.frmListMgrBase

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
        Dim barTasks_Group1 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup
        Dim barTasks_Group3 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup
        Dim barTasks_Group4 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup
        Dim barTasks_Item1 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem
        Dim barTasks_Item2 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAccountingPeriodMgr))
        Dim barTasks_Item3 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem
        Dim barTasks_Item4 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem
        Dim barTasks_Item5 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem
        Dim gridManage_Layout_0 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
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
        Me.gridManage.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        Me.gridManage.AlternatingColors = True
        Me.gridManage.AlternatingRowFormatStyle.BackColor = System.Drawing.Color.Gainsboro
        Me.gridManage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gridManage.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridManage.BorderStyle = Janus.Windows.GridEX.BorderStyle.Flat
        Me.gridManage.ColumnAutoResize = True
        gridManage_Layout_0.LayoutString = "<GridEXLayoutData><RootTable><AllowGroup>False</AllowGroup><DataMember>Table</DataMember><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.gridManage.DesignTimeLayout = gridManage_Layout_0
        Me.gridManage.EmptyRows = True
        Me.gridManage.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.MoveBelowCell
        Me.gridManage.FlatBorderColor = System.Drawing.Color.Black
        Me.gridManage.FocusCellFormatStyle.BackColor = System.Drawing.Color.LightBlue
        Me.gridManage.FocusCellFormatStyle.ForeColor = System.Drawing.Color.Black
        Me.gridManage.FocusStyle = Janus.Windows.GridEX.FocusStyle.Solid
        Me.gridManage.GridLineColor = System.Drawing.Color.Silver
        Me.gridManage.GridLineStyle = Janus.Windows.GridEX.GridLineStyle.Solid
        Me.gridManage.GroupByBoxVisible = False
        Me.gridManage.GroupRowFormatStyle.BackColor = System.Drawing.Color.DarkGray
        Me.gridManage.GroupRowFormatStyle.BackColorGradient = System.Drawing.Color.DarkGray
        Me.gridManage.GroupRowVisualStyle = Janus.Windows.GridEX.GroupRowVisualStyle.OutlookDefaultPlus
        Me.gridManage.HeaderFormatStyle.Appearance = Janus.Windows.GridEX.Appearance.Raised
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
        Me.gridManage.TabIndex = 2
        Me.gridManage.TabStop = False
        Me.gridManage.ThemedAreas = CType((Janus.Windows.GridEX.ThemedArea.Headers Or (Janus.Windows.GridEX.ThemedArea.ControlBorder Or (Janus.Windows.GridEX.ThemedArea.RowHeaders Or (Janus.Windows.GridEX.ThemedArea.InvalidCell Or (Janus.Windows.GridEX.ThemedArea.NewRecordRow Or Janus.Windows.GridEX.ThemedArea.CheckBoxes))))), Janus.Windows.GridEX.ThemedArea)
        '
        'barTasks
        '
        Me.barTasks.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        barTasks_Item1.Icon = CType(resources.GetObject("ExplorerBarItem1.Icon"), System.Drawing.Icon)
        barTasks_Item1.Key = "Add"
        barTasks_Item1.Text = "Add New Accounting Period"
        barTasks_Item1.ToolTipText = "Add a new Accounting Period to the database"
        barTasks_Item2.Icon = CType(resources.GetObject("ExplorerBarItem2.Icon"), System.Drawing.Icon)
        barTasks_Item2.Key = "Edit"
        barTasks_Item2.Text = "Edit this Accounting Period"
        barTasks_Item2.ToolTipText = "Make changes to this Accounting Period"
        barTasks_Item3.Icon = CType(resources.GetObject("ExplorerBarItem3.Icon"), System.Drawing.Icon)
        barTasks_Item3.Key = "Delete"
        barTasks_Item3.Text = "Delete this Accounting Period"
        barTasks_Item3.ToolTipText = "Remove the selected Accounting Period from the database"
        barTasks_Group1.Items.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarItem() {barTasks_Item1, barTasks_Item2, barTasks_Item3})
        barTasks_Group1.Key = "groupTasks"
        barTasks_Group1.Text = "Tasks"
        barTasks_Item4.FormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        barTasks_Item4.FormatStyle.ForeColor = System.Drawing.Color.Black
        barTasks_Item4.Height = 100
        barTasks_Item4.ItemType = Janus.Windows.ExplorerBar.ItemType.ContentText
        barTasks_Item4.Key = "Details"
        barTasks_Item4.Text = "Manage the Accounting periods for your income and expenses.  Every Accounting Entr" & _
            "y record can then be linked to one of these Accounting Periods."
        barTasks_Group3.Items.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarItem() {barTasks_Item4})
        barTasks_Group3.Key = "groupDetails"
        barTasks_Group3.Text = "Description"
        barTasks_Group4.Icon = CType(resources.GetObject("ExplorerBarGroup3.Icon"), System.Drawing.Icon)
        barTasks_Item5.ItemType = Janus.Windows.ExplorerBar.ItemType.ContentText
        barTasks_Item5.Key = "Status"
        barTasks_Item5.TextAlignment = Janus.Windows.ExplorerBar.Alignment.Near
        barTasks_Group4.Items.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarItem() {barTasks_Item5})
        barTasks_Group4.Key = "groupStatus"
        barTasks_Group4.Text = "Status Messages"
        Me.barTasks.Groups.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarGroup() {barTasks_Group1, barTasks_Group3, barTasks_Group4})
        Me.barTasks.HoverItemFormatStyle.FontUnderline = Janus.Windows.ExplorerBar.TriState.True
        Me.barTasks.Location = New System.Drawing.Point(0, 0)
        Me.barTasks.Name = "barTasks"
        Me.barTasks.Size = New System.Drawing.Size(197, 488)
        Me.barTasks.TabIndex = 1
        Me.barTasks.Text = "ExplorerBar1"
        '
        'frmAccountingPeriodMgr
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(816, 548)
        Me.Controls.Add(Me.panelMainGridContainer)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAccountingPeriodMgr"
        Me.Text = "Manage Accounting Periods"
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
