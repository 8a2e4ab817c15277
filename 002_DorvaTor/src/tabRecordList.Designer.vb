<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tabRecordList
    Inherits DorvaTor.tabTabBase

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
        Me.tabMain = New Janus.Windows.UI.Tab.UITabPage()
        Me.gridRecords = New Janus.Windows.GridEX.GridEX()
        Me.toolstripMain = New System.Windows.Forms.ToolStrip()
        Me.toolNew = New System.Windows.Forms.ToolStripButton()
        Me.toolEdit = New System.Windows.Forms.ToolStripButton()
        Me.toolDelete = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.toolRefresh = New System.Windows.Forms.ToolStripButton()
        Me.toolPrint = New System.Windows.Forms.ToolStripButton()
        Me.toolExportToExcel = New System.Windows.Forms.ToolStripButton()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.tabMain.SuspendLayout()
        Me.toolstripMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.gridRecords)
        Me.tabMain.Controls.Add(Me.toolstripMain)
        Me.tabMain.Controls.Add(Me.lblTitle)
        Me.tabMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabMain.Location = New System.Drawing.Point(27, 13)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.PanelFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabMain.Size = New System.Drawing.Size(571, 479)
        Me.tabMain.TabIndex = 1
        '
        'gridRecords
        '
        Me.gridRecords.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.gridRecords.AlternatingColors = True
        Me.gridRecords.AlternatingRowFormatStyle.BackColor = System.Drawing.Color.Gainsboro
        Me.gridRecords.ColumnAutoResize = True
        Me.gridRecords.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridRecords.Name = "gridRecords"
        Me.gridRecords.SelectionMode = Janus.Windows.GridEX.SelectionMode.MultipleSelection
        Me.gridRecords.TabIndex = 2
        '
        'toolstripMain
        '
        Me.toolstripMain.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.toolstripMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolNew, Me.toolEdit, Me.toolDelete, Me.toolStripSeparator, Me.toolRefresh, Me.toolPrint, Me.toolExportToExcel})
        Me.toolstripMain.Name = "toolstripMain"
        Me.toolstripMain.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.toolstripMain.TabIndex = 1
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
        'lblTitle
        '
        Me.lblTitle.AutoEllipsis = True
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.Black
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(571, 28)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tabRecordList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.tabMain)
        Me.Name = "tabRecordList"
        Me.tabMain.ResumeLayout(False)
        Me.tabMain.PerformLayout()
        Me.toolstripMain.ResumeLayout(False)
        Me.toolstripMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabMain As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents gridRecords As Janus.Windows.GridEX.GridEX
    Friend WithEvents toolstripMain As System.Windows.Forms.ToolStrip
    Friend WithEvents toolNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolEdit As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolExportToExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblTitle As System.Windows.Forms.Label
End Class
