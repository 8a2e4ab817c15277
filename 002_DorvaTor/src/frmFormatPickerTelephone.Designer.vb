<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFormatPickerTelephone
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFormatPickerTelephone))
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.txtCustomTelMask = New System.Windows.Forms.MaskedTextBox
        Me.optTelephoneStyleOther = New System.Windows.Forms.RadioButton
        Me.optTelephoneStyleNorthAm = New System.Windows.Forms.RadioButton
        Me.btnOK = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox4.Controls.Add(Me.txtCustomTelMask)
        Me.GroupBox4.Controls.Add(Me.optTelephoneStyleOther)
        Me.GroupBox4.Controls.Add(Me.optTelephoneStyleNorthAm)
        Me.GroupBox4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(382, 117)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Telephone Number Style"
        '
        'txtCustomTelMask
        '
        Me.txtCustomTelMask.BackColor = System.Drawing.Color.White
        Me.txtCustomTelMask.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomTelMask.Location = New System.Drawing.Point(188, 66)
        Me.txtCustomTelMask.Name = "txtCustomTelMask"
        Me.txtCustomTelMask.Size = New System.Drawing.Size(172, 21)
        Me.txtCustomTelMask.TabIndex = 2
        '
        'optTelephoneStyleOther
        '
        Me.optTelephoneStyleOther.AutoSize = True
        Me.optTelephoneStyleOther.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTelephoneStyleOther.ForeColor = System.Drawing.Color.Black
        Me.optTelephoneStyleOther.Location = New System.Drawing.Point(188, 43)
        Me.optTelephoneStyleOther.Name = "optTelephoneStyleOther"
        Me.optTelephoneStyleOther.Size = New System.Drawing.Size(53, 17)
        Me.optTelephoneStyleOther.TabIndex = 1
        Me.optTelephoneStyleOther.TabStop = True
        Me.optTelephoneStyleOther.Text = "Other"
        Me.optTelephoneStyleOther.UseVisualStyleBackColor = True
        '
        'optTelephoneStyleNorthAm
        '
        Me.optTelephoneStyleNorthAm.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTelephoneStyleNorthAm.ForeColor = System.Drawing.Color.Black
        Me.optTelephoneStyleNorthAm.Location = New System.Drawing.Point(19, 34)
        Me.optTelephoneStyleNorthAm.Name = "optTelephoneStyleNorthAm"
        Me.optTelephoneStyleNorthAm.Size = New System.Drawing.Size(163, 31)
        Me.optTelephoneStyleNorthAm.TabIndex = 0
        Me.optTelephoneStyleNorthAm.TabStop = True
        Me.optTelephoneStyleNorthAm.Text = "North America" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(eg., (###) ###-####)"
        Me.optTelephoneStyleNorthAm.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.ForeColor = System.Drawing.Color.Black
        Me.btnOK.Location = New System.Drawing.Point(229, 139)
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
        Me.Button1.Location = New System.Drawing.Point(320, 139)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Cancel"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'frmFormatPickerTelephone
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(407, 171)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupBox4)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFormatPickerTelephone"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Select Telephone Format"
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtCustomTelMask As System.Windows.Forms.MaskedTextBox
    Friend WithEvents optTelephoneStyleOther As System.Windows.Forms.RadioButton
    Friend WithEvents optTelephoneStyleNorthAm As System.Windows.Forms.RadioButton
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
