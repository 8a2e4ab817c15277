<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomFields
    Inherits DorvaTor.dlgBaseDialog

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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCustomFields))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkBlankDate1 = New System.Windows.Forms.CheckBox
        Me.chkBlankDate2 = New System.Windows.Forms.CheckBox
        Me.chkBlankDate3 = New System.Windows.Forms.CheckBox
        Me.panelMain = New System.Windows.Forms.Panel
        Me.cboDate3 = New Janus.Windows.CalendarCombo.CalendarCombo
        Me.cboDate2 = New Janus.Windows.CalendarCombo.CalendarCombo
        Me.cboDate1 = New Janus.Windows.CalendarCombo.CalendarCombo
        Me.lblDate3 = New System.Windows.Forms.Label
        Me.lblDate2 = New System.Windows.Forms.Label
        Me.lblDate1 = New System.Windows.Forms.Label
        Me.lblText5 = New System.Windows.Forms.Label
        Me.txtText5 = New System.Windows.Forms.TextBox
        Me.lblText4 = New System.Windows.Forms.Label
        Me.txtText4 = New System.Windows.Forms.TextBox
        Me.lblText3 = New System.Windows.Forms.Label
        Me.txtText3 = New System.Windows.Forms.TextBox
        Me.lblText2 = New System.Windows.Forms.Label
        Me.txtText2 = New System.Windows.Forms.TextBox
        Me.lblText1 = New System.Windows.Forms.Label
        Me.txtText1 = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel1.SuspendLayout()
        Me.panelMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.CausesValidation = False
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(344, 335)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 4
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OK_Button.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cancel_Button.CausesValidation = False
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'chkBlankDate1
        '
        Me.chkBlankDate1.AutoSize = True
        Me.chkBlankDate1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBlankDate1.Location = New System.Drawing.Point(343, 201)
        Me.chkBlankDate1.Name = "chkBlankDate1"
        Me.chkBlankDate1.Size = New System.Drawing.Size(65, 17)
        Me.chkBlankDate1.TabIndex = 12
        Me.chkBlankDate1.Text = "No Date"
        Me.ToolTip1.SetToolTip(Me.chkBlankDate1, "Do not display a date for this field")
        Me.chkBlankDate1.UseVisualStyleBackColor = True
        '
        'chkBlankDate2
        '
        Me.chkBlankDate2.AutoSize = True
        Me.chkBlankDate2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBlankDate2.Location = New System.Drawing.Point(343, 236)
        Me.chkBlankDate2.Name = "chkBlankDate2"
        Me.chkBlankDate2.Size = New System.Drawing.Size(65, 17)
        Me.chkBlankDate2.TabIndex = 15
        Me.chkBlankDate2.Text = "No Date"
        Me.ToolTip1.SetToolTip(Me.chkBlankDate2, "Do not display a date for this field")
        Me.chkBlankDate2.UseVisualStyleBackColor = True
        '
        'chkBlankDate3
        '
        Me.chkBlankDate3.AutoSize = True
        Me.chkBlankDate3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBlankDate3.Location = New System.Drawing.Point(343, 271)
        Me.chkBlankDate3.Name = "chkBlankDate3"
        Me.chkBlankDate3.Size = New System.Drawing.Size(65, 17)
        Me.chkBlankDate3.TabIndex = 18
        Me.chkBlankDate3.Text = "No Date"
        Me.ToolTip1.SetToolTip(Me.chkBlankDate3, "Do not display a date for this field")
        Me.chkBlankDate3.UseVisualStyleBackColor = True
        '
        'panelMain
        '
        Me.panelMain.BackColor = System.Drawing.Color.Gainsboro
        Me.panelMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelMain.Controls.Add(Me.chkBlankDate3)
        Me.panelMain.Controls.Add(Me.chkBlankDate2)
        Me.panelMain.Controls.Add(Me.chkBlankDate1)
        Me.panelMain.Controls.Add(Me.cboDate3)
        Me.panelMain.Controls.Add(Me.cboDate2)
        Me.panelMain.Controls.Add(Me.cboDate1)
        Me.panelMain.Controls.Add(Me.lblDate3)
        Me.panelMain.Controls.Add(Me.lblDate2)
        Me.panelMain.Controls.Add(Me.lblDate1)
        Me.panelMain.Controls.Add(Me.lblText5)
        Me.panelMain.Controls.Add(Me.txtText5)
        Me.panelMain.Controls.Add(Me.lblText4)
        Me.panelMain.Controls.Add(Me.txtText4)
        Me.panelMain.Controls.Add(Me.lblText3)
        Me.panelMain.Controls.Add(Me.txtText3)
        Me.panelMain.Controls.Add(Me.lblText2)
        Me.panelMain.Controls.Add(Me.txtText2)
        Me.panelMain.Controls.Add(Me.lblText1)
        Me.panelMain.Controls.Add(Me.txtText1)
        Me.panelMain.Location = New System.Drawing.Point(12, 12)
        Me.panelMain.Name = "panelMain"
        Me.panelMain.Size = New System.Drawing.Size(478, 317)
        Me.panelMain.TabIndex = 0
        '
        'cboDate3
        '
        Me.cboDate3.BackColor = System.Drawing.Color.White
        Me.cboDate3.BorderStyle = CType(1, Janus.Windows.CalendarCombo.BorderStyle)
        Me.cboDate3.CustomFormat = "MMM-dd-yyyy"
        Me.cboDate3.DateFormat = CType(4, Janus.Windows.CalendarCombo.DateFormat)
        '
        'cboDate3.DropDownCalendar
        '
        Me.cboDate3.DropDownCalendar.FirstMonth = New Date(2006, 5, 1, 0, 0, 0, 0)
        Me.cboDate3.DropDownCalendar.Location = New System.Drawing.Point(0, 0)
        Me.cboDate3.DropDownCalendar.Name = ""
        Me.cboDate3.DropDownCalendar.Size = New System.Drawing.Size(164, 167)
        Me.cboDate3.DropDownCalendar.TabIndex = 0
        Me.cboDate3.DropDownCalendar.VisualStyle = CType(1, Janus.Windows.CalendarCombo.VisualStyle)
        Me.cboDate3.EditStyle = CType(1, Janus.Windows.CalendarCombo.EditStyle)
        Me.cboDate3.ForeColor = System.Drawing.Color.Black
        Me.cboDate3.Location = New System.Drawing.Point(152, 269)
        Me.cboDate3.Name = "cboDate3"
        Me.cboDate3.Size = New System.Drawing.Size(170, 20)
        Me.cboDate3.TabIndex = 17
        Me.cboDate3.Tag = "Date 3"
        Me.cboDate3.TodayButtonText = "Go To Today"
        Me.cboDate3.Value = New Date(2006, 8, 4, 0, 0, 0, 0)
        '
        'cboDate2
        '
        Me.cboDate2.BackColor = System.Drawing.Color.White
        Me.cboDate2.BorderStyle = CType(1, Janus.Windows.CalendarCombo.BorderStyle)
        Me.cboDate2.CustomFormat = "MMM-dd-yyyy"
        Me.cboDate2.DateFormat = CType(4, Janus.Windows.CalendarCombo.DateFormat)
        '
        'cboDate2.DropDownCalendar
        '
        Me.cboDate2.DropDownCalendar.FirstMonth = New Date(2006, 5, 1, 0, 0, 0, 0)
        Me.cboDate2.DropDownCalendar.Location = New System.Drawing.Point(0, 0)
        Me.cboDate2.DropDownCalendar.Name = ""
        Me.cboDate2.DropDownCalendar.Size = New System.Drawing.Size(164, 167)
        Me.cboDate2.DropDownCalendar.TabIndex = 0
        Me.cboDate2.DropDownCalendar.VisualStyle = CType(1, Janus.Windows.CalendarCombo.VisualStyle)
        Me.cboDate2.EditStyle = CType(1, Janus.Windows.CalendarCombo.EditStyle)
        Me.cboDate2.ForeColor = System.Drawing.Color.Black
        Me.cboDate2.Location = New System.Drawing.Point(152, 234)
        Me.cboDate2.Name = "cboDate2"
        Me.cboDate2.Size = New System.Drawing.Size(170, 20)
        Me.cboDate2.TabIndex = 14
        Me.cboDate2.Tag = "Date 2"
        Me.cboDate2.TodayButtonText = "Go To Today"
        Me.cboDate2.Value = New Date(2006, 8, 4, 0, 0, 0, 0)
        '
        'cboDate1
        '
        Me.cboDate1.BackColor = System.Drawing.Color.White
        Me.cboDate1.BorderStyle = CType(1, Janus.Windows.CalendarCombo.BorderStyle)
        Me.cboDate1.CustomFormat = "MMM-dd-yyyy"
        Me.cboDate1.DateFormat = CType(4, Janus.Windows.CalendarCombo.DateFormat)
        '
        'cboDate1.DropDownCalendar
        '
        Me.cboDate1.DropDownCalendar.FirstMonth = New Date(2006, 5, 1, 0, 0, 0, 0)
        Me.cboDate1.DropDownCalendar.Location = New System.Drawing.Point(0, 0)
        Me.cboDate1.DropDownCalendar.Name = ""
        Me.cboDate1.DropDownCalendar.Size = New System.Drawing.Size(164, 167)
        Me.cboDate1.DropDownCalendar.TabIndex = 0
        Me.cboDate1.DropDownCalendar.VisualStyle = CType(1, Janus.Windows.CalendarCombo.VisualStyle)
        Me.cboDate1.EditStyle = CType(1, Janus.Windows.CalendarCombo.EditStyle)
        Me.cboDate1.ForeColor = System.Drawing.Color.Black
        Me.cboDate1.Location = New System.Drawing.Point(152, 199)
        Me.cboDate1.Name = "cboDate1"
        Me.cboDate1.Size = New System.Drawing.Size(170, 20)
        Me.cboDate1.TabIndex = 11
        Me.cboDate1.Tag = "Date 1"
        Me.cboDate1.TodayButtonText = "Go To Today"
        Me.cboDate1.Value = New Date(2006, 8, 4, 0, 0, 0, 0)
        '
        'lblDate3
        '
        Me.lblDate3.AutoEllipsis = True
        Me.lblDate3.AutoSize = True
        Me.lblDate3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate3.Location = New System.Drawing.Point(19, 273)
        Me.lblDate3.Name = "lblDate3"
        Me.lblDate3.Size = New System.Drawing.Size(39, 13)
        Me.lblDate3.TabIndex = 16
        Me.lblDate3.Text = "Date 3"
        '
        'lblDate2
        '
        Me.lblDate2.AutoEllipsis = True
        Me.lblDate2.AutoSize = True
        Me.lblDate2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate2.Location = New System.Drawing.Point(19, 238)
        Me.lblDate2.Name = "lblDate2"
        Me.lblDate2.Size = New System.Drawing.Size(39, 13)
        Me.lblDate2.TabIndex = 13
        Me.lblDate2.Text = "Date 2"
        '
        'lblDate1
        '
        Me.lblDate1.AutoEllipsis = True
        Me.lblDate1.AutoSize = True
        Me.lblDate1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate1.Location = New System.Drawing.Point(19, 203)
        Me.lblDate1.Name = "lblDate1"
        Me.lblDate1.Size = New System.Drawing.Size(39, 13)
        Me.lblDate1.TabIndex = 10
        Me.lblDate1.Text = "Date 1"
        '
        'lblText5
        '
        Me.lblText5.AutoEllipsis = True
        Me.lblText5.AutoSize = True
        Me.lblText5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblText5.Location = New System.Drawing.Point(19, 167)
        Me.lblText5.Name = "lblText5"
        Me.lblText5.Size = New System.Drawing.Size(38, 13)
        Me.lblText5.TabIndex = 8
        Me.lblText5.Text = "Text 5"
        '
        'txtText5
        '
        Me.txtText5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtText5.ForeColor = System.Drawing.Color.Black
        Me.txtText5.Location = New System.Drawing.Point(152, 163)
        Me.txtText5.MaxLength = 50
        Me.txtText5.Name = "txtText5"
        Me.txtText5.Size = New System.Drawing.Size(297, 21)
        Me.txtText5.TabIndex = 9
        Me.txtText5.Tag = "Text 5"
        '
        'lblText4
        '
        Me.lblText4.AutoEllipsis = True
        Me.lblText4.AutoSize = True
        Me.lblText4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblText4.Location = New System.Drawing.Point(19, 131)
        Me.lblText4.Name = "lblText4"
        Me.lblText4.Size = New System.Drawing.Size(38, 13)
        Me.lblText4.TabIndex = 6
        Me.lblText4.Text = "Text 4"
        '
        'txtText4
        '
        Me.txtText4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtText4.ForeColor = System.Drawing.Color.Black
        Me.txtText4.Location = New System.Drawing.Point(152, 127)
        Me.txtText4.MaxLength = 50
        Me.txtText4.Name = "txtText4"
        Me.txtText4.Size = New System.Drawing.Size(297, 21)
        Me.txtText4.TabIndex = 7
        Me.txtText4.Tag = "Text 4"
        '
        'lblText3
        '
        Me.lblText3.AutoEllipsis = True
        Me.lblText3.AutoSize = True
        Me.lblText3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblText3.Location = New System.Drawing.Point(19, 95)
        Me.lblText3.Name = "lblText3"
        Me.lblText3.Size = New System.Drawing.Size(38, 13)
        Me.lblText3.TabIndex = 4
        Me.lblText3.Text = "Text 3"
        '
        'txtText3
        '
        Me.txtText3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtText3.ForeColor = System.Drawing.Color.Black
        Me.txtText3.Location = New System.Drawing.Point(152, 91)
        Me.txtText3.MaxLength = 50
        Me.txtText3.Name = "txtText3"
        Me.txtText3.Size = New System.Drawing.Size(297, 21)
        Me.txtText3.TabIndex = 5
        Me.txtText3.Tag = "Text 3"
        '
        'lblText2
        '
        Me.lblText2.AutoEllipsis = True
        Me.lblText2.AutoSize = True
        Me.lblText2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblText2.Location = New System.Drawing.Point(19, 59)
        Me.lblText2.Name = "lblText2"
        Me.lblText2.Size = New System.Drawing.Size(38, 13)
        Me.lblText2.TabIndex = 2
        Me.lblText2.Text = "Text 2"
        '
        'txtText2
        '
        Me.txtText2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtText2.ForeColor = System.Drawing.Color.Black
        Me.txtText2.Location = New System.Drawing.Point(152, 55)
        Me.txtText2.MaxLength = 50
        Me.txtText2.Name = "txtText2"
        Me.txtText2.Size = New System.Drawing.Size(297, 21)
        Me.txtText2.TabIndex = 3
        Me.txtText2.Tag = "Text 2"
        '
        'lblText1
        '
        Me.lblText1.AutoEllipsis = True
        Me.lblText1.AutoSize = True
        Me.lblText1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblText1.Location = New System.Drawing.Point(19, 23)
        Me.lblText1.Name = "lblText1"
        Me.lblText1.Size = New System.Drawing.Size(38, 13)
        Me.lblText1.TabIndex = 0
        Me.lblText1.Text = "Text 1"
        '
        'txtText1
        '
        Me.txtText1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtText1.ForeColor = System.Drawing.Color.Black
        Me.txtText1.Location = New System.Drawing.Point(152, 19)
        Me.txtText1.MaxLength = 50
        Me.txtText1.Name = "txtText1"
        Me.txtText1.Size = New System.Drawing.Size(297, 21)
        Me.txtText1.TabIndex = 1
        Me.txtText1.Tag = "Text 1"
        '
        'frmCustomFields
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(502, 370)
        Me.Controls.Add(Me.panelMain)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmCustomFields"
        Me.Text = "Create Custom Fields"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.panelMain.ResumeLayout(False)
        Me.panelMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Public WithEvents OK_Button As System.Windows.Forms.Button
    Public WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents panelMain As System.Windows.Forms.Panel
    Friend WithEvents lblText1 As System.Windows.Forms.Label
    Friend WithEvents txtText1 As System.Windows.Forms.TextBox
    Friend WithEvents lblDate3 As System.Windows.Forms.Label
    Friend WithEvents lblDate2 As System.Windows.Forms.Label
    Friend WithEvents lblDate1 As System.Windows.Forms.Label
    Friend WithEvents lblText5 As System.Windows.Forms.Label
    Friend WithEvents txtText5 As System.Windows.Forms.TextBox
    Friend WithEvents lblText4 As System.Windows.Forms.Label
    Friend WithEvents txtText4 As System.Windows.Forms.TextBox
    Friend WithEvents lblText3 As System.Windows.Forms.Label
    Friend WithEvents txtText3 As System.Windows.Forms.TextBox
    Friend WithEvents lblText2 As System.Windows.Forms.Label
    Friend WithEvents txtText2 As System.Windows.Forms.TextBox
    Friend WithEvents cboDate3 As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents cboDate2 As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents cboDate1 As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents chkBlankDate3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkBlankDate2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkBlankDate1 As System.Windows.Forms.CheckBox

End Class
