<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFormatPickerPostCode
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFormatPickerPostCode))
        Me.btnOK = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtCustomPostCodeMask = New System.Windows.Forms.MaskedTextBox
        Me.optPostCodeOther = New System.Windows.Forms.RadioButton
        Me.optPostCodeCanada = New System.Windows.Forms.RadioButton
        Me.optPostCodeUSA = New System.Windows.Forms.RadioButton
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.ForeColor = System.Drawing.Color.Black
        Me.btnOK.Location = New System.Drawing.Point(201, 157)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(292, 157)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Cancel"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.txtCustomPostCodeMask)
        Me.GroupBox3.Controls.Add(Me.optPostCodeOther)
        Me.GroupBox3.Controls.Add(Me.optPostCodeCanada)
        Me.GroupBox3.Controls.Add(Me.optPostCodeUSA)
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(355, 132)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Postal Code Style"
        '
        'txtCustomPostCodeMask
        '
        Me.txtCustomPostCodeMask.BackColor = System.Drawing.Color.White
        Me.txtCustomPostCodeMask.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomPostCodeMask.Location = New System.Drawing.Point(89, 75)
        Me.txtCustomPostCodeMask.Name = "txtCustomPostCodeMask"
        Me.txtCustomPostCodeMask.Size = New System.Drawing.Size(237, 21)
        Me.txtCustomPostCodeMask.TabIndex = 3
        '
        'optPostCodeOther
        '
        Me.optPostCodeOther.AutoSize = True
        Me.optPostCodeOther.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPostCodeOther.ForeColor = System.Drawing.Color.Black
        Me.optPostCodeOther.Location = New System.Drawing.Point(19, 77)
        Me.optPostCodeOther.Name = "optPostCodeOther"
        Me.optPostCodeOther.Size = New System.Drawing.Size(53, 17)
        Me.optPostCodeOther.TabIndex = 2
        Me.optPostCodeOther.TabStop = True
        Me.optPostCodeOther.Text = "Other"
        Me.optPostCodeOther.UseVisualStyleBackColor = True
        '
        'optPostCodeCanada
        '
        Me.optPostCodeCanada.AutoSize = True
        Me.optPostCodeCanada.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPostCodeCanada.ForeColor = System.Drawing.Color.Black
        Me.optPostCodeCanada.Location = New System.Drawing.Point(203, 36)
        Me.optPostCodeCanada.Name = "optPostCodeCanada"
        Me.optPostCodeCanada.Size = New System.Drawing.Size(134, 17)
        Me.optPostCodeCanada.TabIndex = 1
        Me.optPostCodeCanada.TabStop = True
        Me.optPostCodeCanada.Text = "Canada (eg., L5B 2B4)"
        Me.optPostCodeCanada.UseVisualStyleBackColor = True
        '
        'optPostCodeUSA
        '
        Me.optPostCodeUSA.AutoSize = True
        Me.optPostCodeUSA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPostCodeUSA.ForeColor = System.Drawing.Color.Black
        Me.optPostCodeUSA.Location = New System.Drawing.Point(19, 36)
        Me.optPostCodeUSA.Name = "optPostCodeUSA"
        Me.optPostCodeUSA.Size = New System.Drawing.Size(154, 17)
        Me.optPostCodeUSA.TabIndex = 0
        Me.optPostCodeUSA.TabStop = True
        Me.optPostCodeUSA.Text = "United States (eg., 90045)"
        Me.optPostCodeUSA.UseVisualStyleBackColor = True
        '
        'frmFormatPickerPostCode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(377, 190)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnOK)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFormatPickerPostCode"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Select Postal Code Format"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtCustomPostCodeMask As System.Windows.Forms.MaskedTextBox
    Friend WithEvents optPostCodeOther As System.Windows.Forms.RadioButton
    Friend WithEvents optPostCodeCanada As System.Windows.Forms.RadioButton
    Friend WithEvents optPostCodeUSA As System.Windows.Forms.RadioButton
End Class
