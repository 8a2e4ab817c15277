<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportOutlookCalendar
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportOutlookCalendar))
        Me.dtmStartDate = New System.Windows.Forms.DateTimePicker
        Me.optImportAll = New System.Windows.Forms.RadioButton
        Me.optImportSelectedRange = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.dtmEndDate = New System.Windows.Forms.DateTimePicker
        Me.btnImport = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'dtmStartDate
        '
        Me.dtmStartDate.Enabled = False
        Me.dtmStartDate.Location = New System.Drawing.Point(12, 100)
        Me.dtmStartDate.Name = "dtmStartDate"
        Me.dtmStartDate.Size = New System.Drawing.Size(200, 21)
        Me.dtmStartDate.TabIndex = 4
        '
        'optImportAll
        '
        Me.optImportAll.AutoSize = True
        Me.optImportAll.Checked = True
        Me.optImportAll.Location = New System.Drawing.Point(12, 12)
        Me.optImportAll.Name = "optImportAll"
        Me.optImportAll.Size = New System.Drawing.Size(252, 17)
        Me.optImportAll.TabIndex = 0
        Me.optImportAll.TabStop = True
        Me.optImportAll.Text = "Import all appointments in my Outlook Calendar"
        Me.optImportAll.UseVisualStyleBackColor = True
        '
        'optImportSelectedRange
        '
        Me.optImportSelectedRange.AutoSize = True
        Me.optImportSelectedRange.Location = New System.Drawing.Point(12, 49)
        Me.optImportSelectedRange.Name = "optImportSelectedRange"
        Me.optImportSelectedRange.Size = New System.Drawing.Size(288, 17)
        Me.optImportSelectedRange.TabIndex = 1
        Me.optImportSelectedRange.Text = "Import appointments that occur within this date range:"
        Me.optImportSelectedRange.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 81)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "From:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(225, 81)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(23, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "To:"
        '
        'dtmEndDate
        '
        Me.dtmEndDate.Enabled = False
        Me.dtmEndDate.Location = New System.Drawing.Point(228, 100)
        Me.dtmEndDate.Name = "dtmEndDate"
        Me.dtmEndDate.Size = New System.Drawing.Size(200, 21)
        Me.dtmEndDate.TabIndex = 5
        '
        'btnImport
        '
        Me.btnImport.Location = New System.Drawing.Point(353, 139)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(75, 23)
        Me.btnImport.TabIndex = 6
        Me.btnImport.Text = "Import"
        Me.btnImport.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(9, 133)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(255, 35)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Note: Appointments that have already been imported from Outlook will not be duplic" & _
            "ated."
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmImportOutlookCalendar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(441, 175)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnImport)
        Me.Controls.Add(Me.dtmEndDate)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.optImportSelectedRange)
        Me.Controls.Add(Me.optImportAll)
        Me.Controls.Add(Me.dtmStartDate)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImportOutlookCalendar"
        Me.Text = "Import Outlook Calendar Appointments"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dtmStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents optImportAll As System.Windows.Forms.RadioButton
    Friend WithEvents optImportSelectedRange As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtmEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnImport As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
