<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tabCustomFields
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
    Friend WithEvents gridMain As Janus.Windows.GridEX.GridEX
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tabMain = New Janus.Windows.UI.Tab.UITabPage
        Me.gridMain = New Janus.Windows.GridEX.GridEX
        Me.tabMain.SuspendLayout()
        CType(Me.gridMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.gridMain)
        Me.tabMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabMain.Key = "Custom"
        Me.tabMain.Location = New System.Drawing.Point(0, 0)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.Size = New System.Drawing.Size(760, 480)
        Me.tabMain.TabIndex = 1
        Me.tabMain.Tag = "Custom"
        Me.tabMain.Text = "Custom Fields"
        Me.tabMain.ToolTipText = "Custom Fields"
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
        Me.gridMain.Size = New System.Drawing.Size(760, 480)
        Me.gridMain.TabIndex = 0
        '
        'tabCustomFields
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.tabMain)
        Me.Name = "tabCustomFields"
        Me.tabMain.ResumeLayout(False)
        CType(Me.gridMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
