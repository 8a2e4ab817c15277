<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDynamicFields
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
        Dim nodeCustomers As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Client Data")
        Dim nodeAppSettingsAgent As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Agent / Brokerage Data")
        Dim nodeCurrentDate As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Current Date")
        Dim nodeMyData As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("My Data", New System.Windows.Forms.TreeNode() {nodeCustomers, nodeAppSettingsAgent, nodeCurrentDate})
        Me.lstDynamicData = New System.Windows.Forms.ListBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lstDynamicData
        '
        Me.lstDynamicData.BackColor = System.Drawing.Color.White
        Me.lstDynamicData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstDynamicData.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstDynamicData.ForeColor = System.Drawing.Color.Black
        Me.lstDynamicData.FormattingEnabled = True
        Me.lstDynamicData.Location = New System.Drawing.Point(206, 12)
        Me.lstDynamicData.Name = "lstDynamicData"
        Me.lstDynamicData.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstDynamicData.Size = New System.Drawing.Size(280, 288)
        Me.lstDynamicData.TabIndex = 1
        '
        'btnOK
        '
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(411, 314)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "Close"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'TreeView1
        '
        Me.TreeView1.BackColor = System.Drawing.Color.White
        Me.TreeView1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TreeView1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TreeView1.ForeColor = System.Drawing.Color.Black
        Me.TreeView1.Location = New System.Drawing.Point(12, 12)
        Me.TreeView1.Name = "TreeView1"
        nodeCustomers.Name = "nodeCustomers"
        nodeCustomers.Text = "Client Data"
        nodeAppSettingsAgent.Name = "nodeAppSettingsAgent"
        nodeAppSettingsAgent.Text = "Agent / Brokerage Data"
        nodeCurrentDate.Name = "nodeCurrentDate"
        nodeCurrentDate.Text = "Current Date"
        nodeMyData.Name = "nodeMyData"
        nodeMyData.Text = "My Data"
        Me.TreeView1.Nodes.AddRange(New System.Windows.Forms.TreeNode() {nodeMyData})
        Me.TreeView1.Size = New System.Drawing.Size(188, 325)
        Me.TreeView1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(206, 309)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(179, 35)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Drag data fields from the right pane into the Template Editor."
        '
        'frmDynamicFields
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(498, 349)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TreeView1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lstDynamicData)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmDynamicFields"
        Me.Text = "Insert Multiple Data Fields"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstDynamicData As System.Windows.Forms.ListBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
