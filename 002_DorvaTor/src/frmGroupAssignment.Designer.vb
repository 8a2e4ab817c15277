<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGroupAssignment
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGroupAssignment))
        Me.Label89 = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnNewClientGroup = New System.Windows.Forms.Button()
        Me.cboGroupList = New System.Windows.Forms.CheckedListBox()
        Me.SuspendLayout()
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.Location = New System.Drawing.Point(9, 10)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(252, 13)
        Me.Label89.TabIndex = 0
        Me.Label89.Text = "Client is assigned to the following group(s) :"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(238, 225)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(319, 225)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnNewClientGroup
        '
        Me.btnNewClientGroup.ForeColor = System.Drawing.Color.Black
        Me.btnNewClientGroup.Location = New System.Drawing.Point(12, 225)
        Me.btnNewClientGroup.Name = "btnNewClientGroup"
        Me.btnNewClientGroup.Size = New System.Drawing.Size(84, 23)
        Me.btnNewClientGroup.TabIndex = 2
        Me.btnNewClientGroup.Text = "New Group..."
        Me.btnNewClientGroup.UseVisualStyleBackColor = True
        '
        'cboGroupList
        '
        Me.cboGroupList.CheckOnClick = True
        Me.cboGroupList.ForeColor = System.Drawing.Color.Black
        Me.cboGroupList.FormattingEnabled = True
        Me.cboGroupList.Location = New System.Drawing.Point(12, 34)
        Me.cboGroupList.Name = "cboGroupList"
        Me.cboGroupList.Size = New System.Drawing.Size(378, 180)
        Me.cboGroupList.TabIndex = 1
        '
        'frmGroupAssignment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(405, 260)
        Me.Controls.Add(Me.cboGroupList)
        Me.Controls.Add(Me.btnNewClientGroup)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Label89)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGroupAssignment"
        Me.Text = "Client Group Membership"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnNewClientGroup As System.Windows.Forms.Button
    Friend WithEvents cboGroupList As System.Windows.Forms.CheckedListBox
End Class
