Partial Class AppointmentForm
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents imageList1 As System.Windows.Forms.ImageList
    Friend WithEvents toolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabDetails As System.Windows.Forms.TabPage
    Friend WithEvents pnlReminder As System.Windows.Forms.Panel
    Friend WithEvents chkReminder As System.Windows.Forms.CheckBox
    Friend WithEvents pnlAppointmentTime As System.Windows.Forms.Panel
    Friend WithEvents jsccStartTime As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents jsccEndTime As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents jsccEndDate As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents label3 As System.Windows.Forms.Label
    Friend WithEvents chkAllDayEvent As System.Windows.Forms.CheckBox
    Friend WithEvents jsccStartDate As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents label4 As System.Windows.Forms.Label
    Friend WithEvents pnlRecurrenceInfo As System.Windows.Forms.Panel
    Friend WithEvents lblRecurrence As System.Windows.Forms.Label
    Friend WithEvents lblRecurrenceInfo As System.Windows.Forms.Label
    Friend WithEvents pnlSubject As System.Windows.Forms.Panel
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents pnlInfo As System.Windows.Forms.Panel
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents tabCategories As System.Windows.Forms.TabPage
    Friend WithEvents pictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents pictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents grbAppearance As System.Windows.Forms.GroupBox
    Friend WithEvents lblFrgColor As System.Windows.Forms.Label
    Friend WithEvents label2 As System.Windows.Forms.Label
    Friend WithEvents btnForeground As System.Windows.Forms.Button
    Friend WithEvents chkUnderline As System.Windows.Forms.CheckBox
    Friend WithEvents chkBold As System.Windows.Forms.CheckBox
    Friend WithEvents chkStrikeout As System.Windows.Forms.CheckBox
    Friend WithEvents chkItalic As System.Windows.Forms.CheckBox
    Friend WithEvents lblBkgColor As System.Windows.Forms.Label
    Friend WithEvents label5 As System.Windows.Forms.Label
    Friend WithEvents btnBkgColor As System.Windows.Forms.Button
    Friend WithEvents lblBorderColor As System.Windows.Forms.Label
    Friend WithEvents label6 As System.Windows.Forms.Label
    Friend WithEvents btnBorderColor As System.Windows.Forms.Button
    Friend WithEvents grbCategories As System.Windows.Forms.GroupBox
    Friend WithEvents pictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents pictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents pictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents pictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents pictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents pictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents rdbPaperworkMailings As System.Windows.Forms.RadioButton
    Friend WithEvents rdbEmailsToSend As System.Windows.Forms.RadioButton
    Friend WithEvents rdbAppointmentsMeetings As System.Windows.Forms.RadioButton
    Friend WithEvents rdbNone As System.Windows.Forms.RadioButton
    Friend WithEvents rdbAdministrative As System.Windows.Forms.RadioButton
    Friend WithEvents rdbPhoneCallsToMake As System.Windows.Forms.RadioButton
    Friend WithEvents rdbOther As System.Windows.Forms.RadioButton
    Friend WithEvents rdbPersonal As System.Windows.Forms.RadioButton
    Friend WithEvents toolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents toolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents toolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents cboReminderOptions As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnNewClient As System.Windows.Forms.Button
    Friend WithEvents cboClient As System.Windows.Forms.ComboBox
    Friend WithEvents pictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents chkCreateTask As System.Windows.Forms.CheckBox
    Friend WithEvents txtDescriptionRich As System.Windows.Forms.RichTextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents chkAddToOutlook As System.Windows.Forms.CheckBox
    Friend WithEvents colorDialog1 As System.Windows.Forms.ColorDialog

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AppointmentForm))
        Me.imageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.toolBarButton3 = New System.Windows.Forms.ToolBarButton
        Me.tabControl1 = New System.Windows.Forms.TabControl
        Me.tabDetails = New System.Windows.Forms.TabPage
        Me.pnlReminder = New System.Windows.Forms.Panel
        Me.chkAddToOutlook = New System.Windows.Forms.CheckBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtDescriptionRich = New System.Windows.Forms.RichTextBox
        Me.chkCreateTask = New System.Windows.Forms.CheckBox
        Me.cboReminderOptions = New System.Windows.Forms.ComboBox
        Me.chkReminder = New System.Windows.Forms.CheckBox
        Me.pnlAppointmentTime = New System.Windows.Forms.Panel
        Me.jsccStartTime = New Janus.Windows.CalendarCombo.CalendarCombo
        Me.jsccEndTime = New Janus.Windows.CalendarCombo.CalendarCombo
        Me.jsccEndDate = New Janus.Windows.CalendarCombo.CalendarCombo
        Me.label3 = New System.Windows.Forms.Label
        Me.chkAllDayEvent = New System.Windows.Forms.CheckBox
        Me.jsccStartDate = New Janus.Windows.CalendarCombo.CalendarCombo
        Me.label4 = New System.Windows.Forms.Label
        Me.pnlRecurrenceInfo = New System.Windows.Forms.Panel
        Me.lblRecurrence = New System.Windows.Forms.Label
        Me.lblRecurrenceInfo = New System.Windows.Forms.Label
        Me.pnlSubject = New System.Windows.Forms.Panel
        Me.btnNewClient = New System.Windows.Forms.Button
        Me.cboClient = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtSubject = New System.Windows.Forms.TextBox
        Me.label1 = New System.Windows.Forms.Label
        Me.pnlInfo = New System.Windows.Forms.Panel
        Me.lblInfo = New System.Windows.Forms.Label
        Me.tabCategories = New System.Windows.Forms.TabPage
        Me.pictureBox14 = New System.Windows.Forms.PictureBox
        Me.pictureBox13 = New System.Windows.Forms.PictureBox
        Me.grbAppearance = New System.Windows.Forms.GroupBox
        Me.lblFrgColor = New System.Windows.Forms.Label
        Me.label2 = New System.Windows.Forms.Label
        Me.btnForeground = New System.Windows.Forms.Button
        Me.chkUnderline = New System.Windows.Forms.CheckBox
        Me.chkBold = New System.Windows.Forms.CheckBox
        Me.chkStrikeout = New System.Windows.Forms.CheckBox
        Me.chkItalic = New System.Windows.Forms.CheckBox
        Me.lblBkgColor = New System.Windows.Forms.Label
        Me.label5 = New System.Windows.Forms.Label
        Me.btnBkgColor = New System.Windows.Forms.Button
        Me.lblBorderColor = New System.Windows.Forms.Label
        Me.label6 = New System.Windows.Forms.Label
        Me.btnBorderColor = New System.Windows.Forms.Button
        Me.grbCategories = New System.Windows.Forms.GroupBox
        Me.pictureBox11 = New System.Windows.Forms.PictureBox
        Me.pictureBox10 = New System.Windows.Forms.PictureBox
        Me.pictureBox8 = New System.Windows.Forms.PictureBox
        Me.pictureBox7 = New System.Windows.Forms.PictureBox
        Me.pictureBox5 = New System.Windows.Forms.PictureBox
        Me.pictureBox4 = New System.Windows.Forms.PictureBox
        Me.pictureBox3 = New System.Windows.Forms.PictureBox
        Me.rdbPaperworkMailings = New System.Windows.Forms.RadioButton
        Me.rdbEmailsToSend = New System.Windows.Forms.RadioButton
        Me.rdbAppointmentsMeetings = New System.Windows.Forms.RadioButton
        Me.rdbNone = New System.Windows.Forms.RadioButton
        Me.rdbAdministrative = New System.Windows.Forms.RadioButton
        Me.rdbPhoneCallsToMake = New System.Windows.Forms.RadioButton
        Me.rdbOther = New System.Windows.Forms.RadioButton
        Me.rdbPersonal = New System.Windows.Forms.RadioButton
        Me.toolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.toolBarButton2 = New System.Windows.Forms.ToolBarButton
        Me.toolBar1 = New System.Windows.Forms.ToolBar
        Me.colorDialog1 = New System.Windows.Forms.ColorDialog
        Me.tabControl1.SuspendLayout()
        Me.tabDetails.SuspendLayout()
        Me.pnlReminder.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlAppointmentTime.SuspendLayout()
        Me.pnlRecurrenceInfo.SuspendLayout()
        Me.pnlSubject.SuspendLayout()
        Me.pnlInfo.SuspendLayout()
        Me.tabCategories.SuspendLayout()
        CType(Me.pictureBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbAppearance.SuspendLayout()
        Me.grbCategories.SuspendLayout()
        CType(Me.pictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imageList1
        '
        Me.imageList1.ImageStream = CType(resources.GetObject("imageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.imageList1.Images.SetKeyName(0, "")
        Me.imageList1.Images.SetKeyName(1, "")
        Me.imageList1.Images.SetKeyName(2, "")
        '
        'toolBarButton3
        '
        Me.toolBarButton3.ImageIndex = 2
        Me.toolBarButton3.Name = "toolBarButton3"
        Me.toolBarButton3.Text = "Recurrence"
        '
        'tabControl1
        '
        Me.tabControl1.Controls.Add(Me.tabDetails)
        Me.tabControl1.Controls.Add(Me.tabCategories)
        Me.tabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabControl1.Location = New System.Drawing.Point(0, 28)
        Me.tabControl1.Name = "tabControl1"
        Me.tabControl1.SelectedIndex = 0
        Me.tabControl1.Size = New System.Drawing.Size(488, 425)
        Me.tabControl1.TabIndex = 1
        '
        'tabDetails
        '
        Me.tabDetails.Controls.Add(Me.pnlReminder)
        Me.tabDetails.Controls.Add(Me.pnlAppointmentTime)
        Me.tabDetails.Controls.Add(Me.pnlRecurrenceInfo)
        Me.tabDetails.Controls.Add(Me.pnlSubject)
        Me.tabDetails.Controls.Add(Me.pnlInfo)
        Me.tabDetails.Location = New System.Drawing.Point(4, 22)
        Me.tabDetails.Name = "tabDetails"
        Me.tabDetails.Size = New System.Drawing.Size(480, 399)
        Me.tabDetails.TabIndex = 0
        Me.tabDetails.Text = "Details"
        '
        'pnlReminder
        '
        Me.pnlReminder.BackColor = System.Drawing.SystemColors.Menu
        Me.pnlReminder.Controls.Add(Me.chkAddToOutlook)
        Me.pnlReminder.Controls.Add(Me.Panel1)
        Me.pnlReminder.Controls.Add(Me.chkCreateTask)
        Me.pnlReminder.Controls.Add(Me.cboReminderOptions)
        Me.pnlReminder.Controls.Add(Me.chkReminder)
        Me.pnlReminder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlReminder.Location = New System.Drawing.Point(0, 179)
        Me.pnlReminder.Name = "pnlReminder"
        Me.pnlReminder.Size = New System.Drawing.Size(480, 220)
        Me.pnlReminder.TabIndex = 1
        '
        'chkAddToOutlook
        '
        Me.chkAddToOutlook.AutoSize = True
        Me.chkAddToOutlook.Location = New System.Drawing.Point(8, 32)
        Me.chkAddToOutlook.Name = "chkAddToOutlook"
        Me.chkAddToOutlook.Size = New System.Drawing.Size(311, 17)
        Me.chkAddToOutlook.TabIndex = 3
        Me.chkAddToOutlook.Text = "Create a Copy of this Appointment on my Outlook Calendar"
        Me.chkAddToOutlook.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.txtDescriptionRich)
        Me.Panel1.Location = New System.Drawing.Point(8, 63)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(464, 149)
        Me.Panel1.TabIndex = 5
        '
        'txtDescriptionRich
        '
        Me.txtDescriptionRich.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescriptionRich.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDescriptionRich.Location = New System.Drawing.Point(3, 3)
        Me.txtDescriptionRich.Name = "txtDescriptionRich"
        Me.txtDescriptionRich.Size = New System.Drawing.Size(458, 143)
        Me.txtDescriptionRich.TabIndex = 0
        Me.txtDescriptionRich.Text = ""
        '
        'chkCreateTask
        '
        Me.chkCreateTask.AutoSize = True
        Me.chkCreateTask.Location = New System.Drawing.Point(8, 9)
        Me.chkCreateTask.Name = "chkCreateTask"
        Me.chkCreateTask.Size = New System.Drawing.Size(194, 17)
        Me.chkCreateTask.TabIndex = 0
        Me.chkCreateTask.Text = "Create a Task for this Appointment"
        Me.chkCreateTask.UseVisualStyleBackColor = True
        '
        'cboReminderOptions
        '
        Me.cboReminderOptions.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboReminderOptions.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboReminderOptions.BackColor = System.Drawing.Color.White
        Me.cboReminderOptions.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReminderOptions.Enabled = False
        Me.cboReminderOptions.ForeColor = System.Drawing.Color.Black
        Me.cboReminderOptions.FormattingEnabled = True
        Me.cboReminderOptions.Items.AddRange(New Object() {"", "5 minutes", "15 minutes", "30 minutes", "1 hour", "1 day", "1 week", "30 days"})
        Me.cboReminderOptions.Location = New System.Drawing.Point(300, 6)
        Me.cboReminderOptions.Name = "cboReminderOptions"
        Me.cboReminderOptions.Size = New System.Drawing.Size(172, 21)
        Me.cboReminderOptions.TabIndex = 2
        '
        'chkReminder
        '
        Me.chkReminder.Enabled = False
        Me.chkReminder.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkReminder.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReminder.Location = New System.Drawing.Point(223, 9)
        Me.chkReminder.Name = "chkReminder"
        Me.chkReminder.Size = New System.Drawing.Size(76, 16)
        Me.chkReminder.TabIndex = 1
        Me.chkReminder.Text = "Reminder :"
        '
        'pnlAppointmentTime
        '
        Me.pnlAppointmentTime.BackColor = System.Drawing.SystemColors.Menu
        Me.pnlAppointmentTime.Controls.Add(Me.jsccStartTime)
        Me.pnlAppointmentTime.Controls.Add(Me.jsccEndTime)
        Me.pnlAppointmentTime.Controls.Add(Me.jsccEndDate)
        Me.pnlAppointmentTime.Controls.Add(Me.label3)
        Me.pnlAppointmentTime.Controls.Add(Me.chkAllDayEvent)
        Me.pnlAppointmentTime.Controls.Add(Me.jsccStartDate)
        Me.pnlAppointmentTime.Controls.Add(Me.label4)
        Me.pnlAppointmentTime.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlAppointmentTime.Location = New System.Drawing.Point(0, 127)
        Me.pnlAppointmentTime.Name = "pnlAppointmentTime"
        Me.pnlAppointmentTime.Size = New System.Drawing.Size(480, 52)
        Me.pnlAppointmentTime.TabIndex = 3
        '
        'jsccStartTime
        '
        Me.jsccStartTime.CustomFormat = "h:mm tt"
        Me.jsccStartTime.DateFormat = Janus.Windows.CalendarCombo.DateFormat.Time
        Me.jsccStartTime.DropDownCalendar.FirstMonth = New Date(2006, 4, 1, 0, 0, 0, 0)
        Me.jsccStartTime.DropDownCalendar.Location = New System.Drawing.Point(15, 35)
        Me.jsccStartTime.DropDownCalendar.Name = ""
        Me.jsccStartTime.DropDownCalendar.Size = New System.Drawing.Size(164, 167)
        Me.jsccStartTime.DropDownCalendar.TabIndex = 0
        Me.jsccStartTime.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2003
        Me.jsccStartTime.Location = New System.Drawing.Point(222, 4)
        Me.jsccStartTime.Name = "jsccStartTime"
        Me.jsccStartTime.ShowDropDown = False
        Me.jsccStartTime.ShowUpDown = True
        Me.jsccStartTime.Size = New System.Drawing.Size(96, 21)
        Me.jsccStartTime.TabIndex = 2
        '
        'jsccEndTime
        '
        Me.jsccEndTime.CustomFormat = "h:mm tt"
        Me.jsccEndTime.DateFormat = Janus.Windows.CalendarCombo.DateFormat.Time
        Me.jsccEndTime.DropDownCalendar.FirstMonth = New Date(2006, 4, 1, 0, 0, 0, 0)
        Me.jsccEndTime.DropDownCalendar.Location = New System.Drawing.Point(0, 0)
        Me.jsccEndTime.DropDownCalendar.Name = ""
        Me.jsccEndTime.DropDownCalendar.Size = New System.Drawing.Size(164, 167)
        Me.jsccEndTime.DropDownCalendar.TabIndex = 0
        Me.jsccEndTime.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2003
        Me.jsccEndTime.Location = New System.Drawing.Point(222, 28)
        Me.jsccEndTime.Name = "jsccEndTime"
        Me.jsccEndTime.ShowDropDown = False
        Me.jsccEndTime.ShowUpDown = True
        Me.jsccEndTime.Size = New System.Drawing.Size(96, 21)
        Me.jsccEndTime.TabIndex = 6
        '
        'jsccEndDate
        '
        Me.jsccEndDate.DropDownCalendar.FirstMonth = New Date(2006, 4, 1, 0, 0, 0, 0)
        Me.jsccEndDate.DropDownCalendar.Location = New System.Drawing.Point(0, 0)
        Me.jsccEndDate.DropDownCalendar.Name = ""
        Me.jsccEndDate.DropDownCalendar.Size = New System.Drawing.Size(164, 167)
        Me.jsccEndDate.DropDownCalendar.TabIndex = 0
        Me.jsccEndDate.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2003
        Me.jsccEndDate.Location = New System.Drawing.Point(92, 28)
        Me.jsccEndDate.Name = "jsccEndDate"
        Me.jsccEndDate.Size = New System.Drawing.Size(120, 21)
        Me.jsccEndDate.TabIndex = 5
        Me.jsccEndDate.Value = New Date(2002, 1, 18, 0, 0, 0, 0)
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label3.Location = New System.Drawing.Point(12, 7)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(60, 13)
        Me.label3.TabIndex = 0
        Me.label3.Text = "Start Time:"
        '
        'chkAllDayEvent
        '
        Me.chkAllDayEvent.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAllDayEvent.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAllDayEvent.Location = New System.Drawing.Point(328, 6)
        Me.chkAllDayEvent.Name = "chkAllDayEvent"
        Me.chkAllDayEvent.Size = New System.Drawing.Size(88, 16)
        Me.chkAllDayEvent.TabIndex = 3
        Me.chkAllDayEvent.Text = "All day event"
        '
        'jsccStartDate
        '
        Me.jsccStartDate.DropDownCalendar.FirstMonth = New Date(2006, 4, 1, 0, 0, 0, 0)
        Me.jsccStartDate.DropDownCalendar.Location = New System.Drawing.Point(0, 0)
        Me.jsccStartDate.DropDownCalendar.Name = ""
        Me.jsccStartDate.DropDownCalendar.Size = New System.Drawing.Size(164, 167)
        Me.jsccStartDate.DropDownCalendar.TabIndex = 0
        Me.jsccStartDate.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2003
        Me.jsccStartDate.Location = New System.Drawing.Point(92, 4)
        Me.jsccStartDate.Name = "jsccStartDate"
        Me.jsccStartDate.Size = New System.Drawing.Size(120, 21)
        Me.jsccStartDate.TabIndex = 1
        Me.jsccStartDate.Value = New Date(2002, 1, 18, 0, 0, 0, 0)
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label4.Location = New System.Drawing.Point(12, 31)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(54, 13)
        Me.label4.TabIndex = 4
        Me.label4.Text = "End Time:"
        '
        'pnlRecurrenceInfo
        '
        Me.pnlRecurrenceInfo.BackColor = System.Drawing.SystemColors.Menu
        Me.pnlRecurrenceInfo.Controls.Add(Me.lblRecurrence)
        Me.pnlRecurrenceInfo.Controls.Add(Me.lblRecurrenceInfo)
        Me.pnlRecurrenceInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlRecurrenceInfo.Location = New System.Drawing.Point(0, 99)
        Me.pnlRecurrenceInfo.Name = "pnlRecurrenceInfo"
        Me.pnlRecurrenceInfo.Size = New System.Drawing.Size(480, 28)
        Me.pnlRecurrenceInfo.TabIndex = 2
        '
        'lblRecurrence
        '
        Me.lblRecurrence.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblRecurrence.Location = New System.Drawing.Point(12, 8)
        Me.lblRecurrence.Name = "lblRecurrence"
        Me.lblRecurrence.Size = New System.Drawing.Size(60, 14)
        Me.lblRecurrence.TabIndex = 0
        Me.lblRecurrence.Text = "Recurrence:"
        '
        'lblRecurrenceInfo
        '
        Me.lblRecurrenceInfo.AutoSize = True
        Me.lblRecurrenceInfo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblRecurrenceInfo.Location = New System.Drawing.Point(80, 8)
        Me.lblRecurrenceInfo.Name = "lblRecurrenceInfo"
        Me.lblRecurrenceInfo.Size = New System.Drawing.Size(0, 13)
        Me.lblRecurrenceInfo.TabIndex = 1
        '
        'pnlSubject
        '
        Me.pnlSubject.BackColor = System.Drawing.SystemColors.Menu
        Me.pnlSubject.Controls.Add(Me.btnNewClient)
        Me.pnlSubject.Controls.Add(Me.cboClient)
        Me.pnlSubject.Controls.Add(Me.Label7)
        Me.pnlSubject.Controls.Add(Me.txtSubject)
        Me.pnlSubject.Controls.Add(Me.label1)
        Me.pnlSubject.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSubject.Location = New System.Drawing.Point(0, 35)
        Me.pnlSubject.Name = "pnlSubject"
        Me.pnlSubject.Size = New System.Drawing.Size(480, 64)
        Me.pnlSubject.TabIndex = 1
        '
        'btnNewClient
        '
        Me.btnNewClient.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewClient.Location = New System.Drawing.Point(445, 34)
        Me.btnNewClient.Name = "btnNewClient"
        Me.btnNewClient.Size = New System.Drawing.Size(28, 23)
        Me.btnNewClient.TabIndex = 4
        Me.btnNewClient.Text = "..."
        Me.btnNewClient.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btnNewClient.UseVisualStyleBackColor = True
        '
        'cboClient
        '
        Me.cboClient.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboClient.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboClient.BackColor = System.Drawing.Color.White
        Me.cboClient.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClient.ForeColor = System.Drawing.Color.Black
        Me.cboClient.FormattingEnabled = True
        Me.cboClient.Location = New System.Drawing.Point(64, 35)
        Me.cboClient.Name = "cboClient"
        Me.cboClient.Size = New System.Drawing.Size(375, 21)
        Me.cboClient.TabIndex = 3
        Me.cboClient.Tag = "Client"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Menu
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(12, 38)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Client:"
        '
        'txtSubject
        '
        Me.txtSubject.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSubject.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubject.Location = New System.Drawing.Point(64, 5)
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(408, 21)
        Me.txtSubject.TabIndex = 1
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.BackColor = System.Drawing.SystemColors.Menu
        Me.label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label1.Location = New System.Drawing.Point(12, 8)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(47, 13)
        Me.label1.TabIndex = 0
        Me.label1.Text = "Subject:"
        '
        'pnlInfo
        '
        Me.pnlInfo.BackColor = System.Drawing.SystemColors.Menu
        Me.pnlInfo.Controls.Add(Me.lblInfo)
        Me.pnlInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlInfo.Location = New System.Drawing.Point(0, 0)
        Me.pnlInfo.Name = "pnlInfo"
        Me.pnlInfo.Size = New System.Drawing.Size(480, 35)
        Me.pnlInfo.TabIndex = 0
        '
        'lblInfo
        '
        Me.lblInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblInfo.BackColor = System.Drawing.SystemColors.ControlDark
        Me.lblInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblInfo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.ForeColor = System.Drawing.Color.White
        Me.lblInfo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblInfo.Location = New System.Drawing.Point(8, 8)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(464, 20)
        Me.lblInfo.TabIndex = 0
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tabCategories
        '
        Me.tabCategories.BackColor = System.Drawing.SystemColors.Menu
        Me.tabCategories.Controls.Add(Me.pictureBox14)
        Me.tabCategories.Controls.Add(Me.pictureBox13)
        Me.tabCategories.Controls.Add(Me.grbAppearance)
        Me.tabCategories.Controls.Add(Me.grbCategories)
        Me.tabCategories.Location = New System.Drawing.Point(4, 22)
        Me.tabCategories.Name = "tabCategories"
        Me.tabCategories.Size = New System.Drawing.Size(480, 399)
        Me.tabCategories.TabIndex = 1
        Me.tabCategories.Text = "Categories"
        Me.tabCategories.Visible = False
        '
        'pictureBox14
        '
        Me.pictureBox14.Image = CType(resources.GetObject("pictureBox14.Image"), System.Drawing.Image)
        Me.pictureBox14.Location = New System.Drawing.Point(248, 8)
        Me.pictureBox14.Name = "pictureBox14"
        Me.pictureBox14.Size = New System.Drawing.Size(32, 32)
        Me.pictureBox14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pictureBox14.TabIndex = 72
        Me.pictureBox14.TabStop = False
        '
        'pictureBox13
        '
        Me.pictureBox13.Image = CType(resources.GetObject("pictureBox13.Image"), System.Drawing.Image)
        Me.pictureBox13.Location = New System.Drawing.Point(28, 8)
        Me.pictureBox13.Name = "pictureBox13"
        Me.pictureBox13.Size = New System.Drawing.Size(32, 32)
        Me.pictureBox13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pictureBox13.TabIndex = 71
        Me.pictureBox13.TabStop = False
        '
        'grbAppearance
        '
        Me.grbAppearance.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbAppearance.Controls.Add(Me.lblFrgColor)
        Me.grbAppearance.Controls.Add(Me.label2)
        Me.grbAppearance.Controls.Add(Me.btnForeground)
        Me.grbAppearance.Controls.Add(Me.chkUnderline)
        Me.grbAppearance.Controls.Add(Me.chkBold)
        Me.grbAppearance.Controls.Add(Me.chkStrikeout)
        Me.grbAppearance.Controls.Add(Me.chkItalic)
        Me.grbAppearance.Controls.Add(Me.lblBkgColor)
        Me.grbAppearance.Controls.Add(Me.label5)
        Me.grbAppearance.Controls.Add(Me.btnBkgColor)
        Me.grbAppearance.Controls.Add(Me.lblBorderColor)
        Me.grbAppearance.Controls.Add(Me.label6)
        Me.grbAppearance.Controls.Add(Me.btnBorderColor)
        Me.grbAppearance.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grbAppearance.Location = New System.Drawing.Point(240, 16)
        Me.grbAppearance.Name = "grbAppearance"
        Me.grbAppearance.Size = New System.Drawing.Size(224, 366)
        Me.grbAppearance.TabIndex = 59
        Me.grbAppearance.TabStop = False
        Me.grbAppearance.Text = "           Appearance"
        '
        'lblFrgColor
        '
        Me.lblFrgColor.BackColor = System.Drawing.SystemColors.ControlText
        Me.lblFrgColor.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblFrgColor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrgColor.Location = New System.Drawing.Point(125, 109)
        Me.lblFrgColor.Name = "lblFrgColor"
        Me.lblFrgColor.Size = New System.Drawing.Size(52, 13)
        Me.lblFrgColor.TabIndex = 56
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.label2.Location = New System.Drawing.Point(8, 108)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(61, 13)
        Me.label2.TabIndex = 61
        Me.label2.Text = "Text Color:"
        '
        'btnForeground
        '
        Me.btnForeground.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnForeground.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnForeground.Location = New System.Drawing.Point(120, 105)
        Me.btnForeground.Name = "btnForeground"
        Me.btnForeground.Size = New System.Drawing.Size(88, 21)
        Me.btnForeground.TabIndex = 60
        Me.btnForeground.Text = "... "
        Me.btnForeground.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkUnderline
        '
        Me.chkUnderline.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUnderline.Location = New System.Drawing.Point(8, 186)
        Me.chkUnderline.Name = "chkUnderline"
        Me.chkUnderline.Size = New System.Drawing.Size(128, 16)
        Me.chkUnderline.TabIndex = 64
        Me.chkUnderline.Text = "Font Underline"
        '
        'chkBold
        '
        Me.chkBold.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkBold.Location = New System.Drawing.Point(8, 146)
        Me.chkBold.Name = "chkBold"
        Me.chkBold.Size = New System.Drawing.Size(128, 16)
        Me.chkBold.TabIndex = 65
        Me.chkBold.Text = "Font Bold"
        '
        'chkStrikeout
        '
        Me.chkStrikeout.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkStrikeout.Location = New System.Drawing.Point(8, 226)
        Me.chkStrikeout.Name = "chkStrikeout"
        Me.chkStrikeout.Size = New System.Drawing.Size(128, 16)
        Me.chkStrikeout.TabIndex = 62
        Me.chkStrikeout.Text = "Font Strikeout"
        '
        'chkItalic
        '
        Me.chkItalic.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkItalic.Location = New System.Drawing.Point(8, 266)
        Me.chkItalic.Name = "chkItalic"
        Me.chkItalic.Size = New System.Drawing.Size(128, 16)
        Me.chkItalic.TabIndex = 63
        Me.chkItalic.Text = "Font Italic"
        '
        'lblBkgColor
        '
        Me.lblBkgColor.BackColor = System.Drawing.SystemColors.Window
        Me.lblBkgColor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBkgColor.Location = New System.Drawing.Point(125, 31)
        Me.lblBkgColor.Name = "lblBkgColor"
        Me.lblBkgColor.Size = New System.Drawing.Size(52, 13)
        Me.lblBkgColor.TabIndex = 51
        '
        'label5
        '
        Me.label5.AutoSize = True
        Me.label5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label5.Location = New System.Drawing.Point(8, 32)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(93, 13)
        Me.label5.TabIndex = 46
        Me.label5.Text = "Background color:"
        '
        'btnBkgColor
        '
        Me.btnBkgColor.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBkgColor.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBkgColor.Location = New System.Drawing.Point(120, 27)
        Me.btnBkgColor.Name = "btnBkgColor"
        Me.btnBkgColor.Size = New System.Drawing.Size(88, 21)
        Me.btnBkgColor.TabIndex = 52
        Me.btnBkgColor.Text = "... "
        Me.btnBkgColor.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblBorderColor
        '
        Me.lblBorderColor.BackColor = System.Drawing.Color.Blue
        Me.lblBorderColor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBorderColor.Location = New System.Drawing.Point(125, 71)
        Me.lblBorderColor.Name = "lblBorderColor"
        Me.lblBorderColor.Size = New System.Drawing.Size(52, 13)
        Me.lblBorderColor.TabIndex = 56
        '
        'label6
        '
        Me.label6.AutoSize = True
        Me.label6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label6.Location = New System.Drawing.Point(8, 70)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(72, 13)
        Me.label6.TabIndex = 47
        Me.label6.Text = "Border color: "
        '
        'btnBorderColor
        '
        Me.btnBorderColor.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBorderColor.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBorderColor.Location = New System.Drawing.Point(120, 67)
        Me.btnBorderColor.Name = "btnBorderColor"
        Me.btnBorderColor.Size = New System.Drawing.Size(88, 21)
        Me.btnBorderColor.TabIndex = 53
        Me.btnBorderColor.Text = "... "
        Me.btnBorderColor.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grbCategories
        '
        Me.grbCategories.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grbCategories.Controls.Add(Me.pictureBox11)
        Me.grbCategories.Controls.Add(Me.pictureBox10)
        Me.grbCategories.Controls.Add(Me.pictureBox8)
        Me.grbCategories.Controls.Add(Me.pictureBox7)
        Me.grbCategories.Controls.Add(Me.pictureBox5)
        Me.grbCategories.Controls.Add(Me.pictureBox4)
        Me.grbCategories.Controls.Add(Me.pictureBox3)
        Me.grbCategories.Controls.Add(Me.rdbPaperworkMailings)
        Me.grbCategories.Controls.Add(Me.rdbEmailsToSend)
        Me.grbCategories.Controls.Add(Me.rdbAppointmentsMeetings)
        Me.grbCategories.Controls.Add(Me.rdbNone)
        Me.grbCategories.Controls.Add(Me.rdbAdministrative)
        Me.grbCategories.Controls.Add(Me.rdbPhoneCallsToMake)
        Me.grbCategories.Controls.Add(Me.rdbOther)
        Me.grbCategories.Controls.Add(Me.rdbPersonal)
        Me.grbCategories.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grbCategories.Location = New System.Drawing.Point(16, 16)
        Me.grbCategories.Name = "grbCategories"
        Me.grbCategories.Size = New System.Drawing.Size(218, 366)
        Me.grbCategories.TabIndex = 58
        Me.grbCategories.TabStop = False
        Me.grbCategories.Text = "             Categories"
        '
        'pictureBox11
        '
        Me.pictureBox11.Image = CType(resources.GetObject("pictureBox11.Image"), System.Drawing.Image)
        Me.pictureBox11.Location = New System.Drawing.Point(32, 132)
        Me.pictureBox11.Name = "pictureBox11"
        Me.pictureBox11.Size = New System.Drawing.Size(16, 16)
        Me.pictureBox11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pictureBox11.TabIndex = 69
        Me.pictureBox11.TabStop = False
        '
        'pictureBox10
        '
        Me.pictureBox10.Image = CType(resources.GetObject("pictureBox10.Image"), System.Drawing.Image)
        Me.pictureBox10.Location = New System.Drawing.Point(32, 204)
        Me.pictureBox10.Name = "pictureBox10"
        Me.pictureBox10.Size = New System.Drawing.Size(16, 16)
        Me.pictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pictureBox10.TabIndex = 68
        Me.pictureBox10.TabStop = False
        '
        'pictureBox8
        '
        Me.pictureBox8.Image = CType(resources.GetObject("pictureBox8.Image"), System.Drawing.Image)
        Me.pictureBox8.Location = New System.Drawing.Point(32, 180)
        Me.pictureBox8.Name = "pictureBox8"
        Me.pictureBox8.Size = New System.Drawing.Size(16, 16)
        Me.pictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pictureBox8.TabIndex = 66
        Me.pictureBox8.TabStop = False
        '
        'pictureBox7
        '
        Me.pictureBox7.Image = CType(resources.GetObject("pictureBox7.Image"), System.Drawing.Image)
        Me.pictureBox7.Location = New System.Drawing.Point(32, 156)
        Me.pictureBox7.Name = "pictureBox7"
        Me.pictureBox7.Size = New System.Drawing.Size(16, 16)
        Me.pictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pictureBox7.TabIndex = 65
        Me.pictureBox7.TabStop = False
        '
        'pictureBox5
        '
        Me.pictureBox5.Image = CType(resources.GetObject("pictureBox5.Image"), System.Drawing.Image)
        Me.pictureBox5.Location = New System.Drawing.Point(32, 60)
        Me.pictureBox5.Name = "pictureBox5"
        Me.pictureBox5.Size = New System.Drawing.Size(16, 16)
        Me.pictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pictureBox5.TabIndex = 63
        Me.pictureBox5.TabStop = False
        '
        'pictureBox4
        '
        Me.pictureBox4.Image = CType(resources.GetObject("pictureBox4.Image"), System.Drawing.Image)
        Me.pictureBox4.Location = New System.Drawing.Point(32, 84)
        Me.pictureBox4.Name = "pictureBox4"
        Me.pictureBox4.Size = New System.Drawing.Size(16, 16)
        Me.pictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pictureBox4.TabIndex = 62
        Me.pictureBox4.TabStop = False
        '
        'pictureBox3
        '
        Me.pictureBox3.Image = CType(resources.GetObject("pictureBox3.Image"), System.Drawing.Image)
        Me.pictureBox3.Location = New System.Drawing.Point(32, 108)
        Me.pictureBox3.Name = "pictureBox3"
        Me.pictureBox3.Size = New System.Drawing.Size(16, 16)
        Me.pictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pictureBox3.TabIndex = 61
        Me.pictureBox3.TabStop = False
        '
        'rdbPaperworkMailings
        '
        Me.rdbPaperworkMailings.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdbPaperworkMailings.Location = New System.Drawing.Point(16, 108)
        Me.rdbPaperworkMailings.Name = "rdbPaperworkMailings"
        Me.rdbPaperworkMailings.Size = New System.Drawing.Size(186, 16)
        Me.rdbPaperworkMailings.TabIndex = 57
        Me.rdbPaperworkMailings.Text = "       Paperwork && Mailings"
        '
        'rdbEmailsToSend
        '
        Me.rdbEmailsToSend.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdbEmailsToSend.Location = New System.Drawing.Point(16, 84)
        Me.rdbEmailsToSend.Name = "rdbEmailsToSend"
        Me.rdbEmailsToSend.Size = New System.Drawing.Size(120, 16)
        Me.rdbEmailsToSend.TabIndex = 57
        Me.rdbEmailsToSend.Text = "       Emails to Send"
        '
        'rdbAppointmentsMeetings
        '
        Me.rdbAppointmentsMeetings.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdbAppointmentsMeetings.Location = New System.Drawing.Point(16, 60)
        Me.rdbAppointmentsMeetings.Name = "rdbAppointmentsMeetings"
        Me.rdbAppointmentsMeetings.Size = New System.Drawing.Size(186, 16)
        Me.rdbAppointmentsMeetings.TabIndex = 57
        Me.rdbAppointmentsMeetings.Text = "       Appointments && Meetings"
        '
        'rdbNone
        '
        Me.rdbNone.Checked = True
        Me.rdbNone.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdbNone.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbNone.Location = New System.Drawing.Point(16, 36)
        Me.rdbNone.Name = "rdbNone"
        Me.rdbNone.Size = New System.Drawing.Size(120, 16)
        Me.rdbNone.TabIndex = 57
        Me.rdbNone.TabStop = True
        Me.rdbNone.Text = "None"
        '
        'rdbAdministrative
        '
        Me.rdbAdministrative.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdbAdministrative.Location = New System.Drawing.Point(16, 156)
        Me.rdbAdministrative.Name = "rdbAdministrative"
        Me.rdbAdministrative.Size = New System.Drawing.Size(120, 16)
        Me.rdbAdministrative.TabIndex = 57
        Me.rdbAdministrative.Text = "       Administrative"
        '
        'rdbPhoneCallsToMake
        '
        Me.rdbPhoneCallsToMake.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdbPhoneCallsToMake.Location = New System.Drawing.Point(16, 132)
        Me.rdbPhoneCallsToMake.Name = "rdbPhoneCallsToMake"
        Me.rdbPhoneCallsToMake.Size = New System.Drawing.Size(153, 16)
        Me.rdbPhoneCallsToMake.TabIndex = 57
        Me.rdbPhoneCallsToMake.Text = "       Phone Calls to Make"
        '
        'rdbOther
        '
        Me.rdbOther.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdbOther.Location = New System.Drawing.Point(16, 180)
        Me.rdbOther.Name = "rdbOther"
        Me.rdbOther.Size = New System.Drawing.Size(120, 16)
        Me.rdbOther.TabIndex = 57
        Me.rdbOther.Text = "       Other"
        '
        'rdbPersonal
        '
        Me.rdbPersonal.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdbPersonal.Location = New System.Drawing.Point(16, 204)
        Me.rdbPersonal.Name = "rdbPersonal"
        Me.rdbPersonal.Size = New System.Drawing.Size(120, 16)
        Me.rdbPersonal.TabIndex = 57
        Me.rdbPersonal.Text = "       Personal"
        '
        'toolBarButton1
        '
        Me.toolBarButton1.ImageIndex = 0
        Me.toolBarButton1.Name = "toolBarButton1"
        Me.toolBarButton1.Text = "Save and Close"
        '
        'toolBarButton2
        '
        Me.toolBarButton2.ImageIndex = 1
        Me.toolBarButton2.Name = "toolBarButton2"
        Me.toolBarButton2.Text = "Delete"
        '
        'toolBar1
        '
        Me.toolBar1.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.toolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.toolBarButton1, Me.toolBarButton2, Me.toolBarButton3})
        Me.toolBar1.DropDownArrows = True
        Me.toolBar1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.toolBar1.ImageList = Me.imageList1
        Me.toolBar1.Location = New System.Drawing.Point(0, 0)
        Me.toolBar1.Name = "toolBar1"
        Me.toolBar1.ShowToolTips = True
        Me.toolBar1.Size = New System.Drawing.Size(488, 28)
        Me.toolBar1.TabIndex = 0
        Me.toolBar1.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
        '
        'AppointmentForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(488, 453)
        Me.Controls.Add(Me.tabControl1)
        Me.Controls.Add(Me.toolBar1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(496, 426)
        Me.Name = "AppointmentForm"
        Me.ShowInTaskbar = False
        Me.Text = "New Appointment"
        Me.tabControl1.ResumeLayout(False)
        Me.tabDetails.ResumeLayout(False)
        Me.pnlReminder.ResumeLayout(False)
        Me.pnlReminder.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.pnlAppointmentTime.ResumeLayout(False)
        Me.pnlAppointmentTime.PerformLayout()
        Me.pnlRecurrenceInfo.ResumeLayout(False)
        Me.pnlRecurrenceInfo.PerformLayout()
        Me.pnlSubject.ResumeLayout(False)
        Me.pnlSubject.PerformLayout()
        Me.pnlInfo.ResumeLayout(False)
        Me.tabCategories.ResumeLayout(False)
        Me.tabCategories.PerformLayout()
        CType(Me.pictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbAppearance.ResumeLayout(False)
        Me.grbAppearance.PerformLayout()
        Me.grbCategories.ResumeLayout(False)
        Me.grbCategories.PerformLayout()
        CType(Me.pictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
