<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tabSchedule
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

    'Note: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(tabSchedule))
        Me.tabMain = New Janus.Windows.UI.Tab.UITabPage
        Me.toolbarObject = New System.Windows.Forms.ToolStrip
        Me.toolNewAppointment = New System.Windows.Forms.ToolStripButton
        Me.toolShare = New System.Windows.Forms.ToolStripButton
        Me.toolManageSchedules = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.toolDayView = New System.Windows.Forms.ToolStripButton
        Me.toolWorkWeekView = New System.Windows.Forms.ToolStripButton
        Me.toolWeekView = New System.Windows.Forms.ToolStripButton
        Me.toolMonthView = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.toolPrev = New System.Windows.Forms.ToolStripButton
        Me.toolNext = New System.Windows.Forms.ToolStripButton
        Me.toolRefresh = New System.Windows.Forms.ToolStripButton
        Me.toolPrint = New System.Windows.Forms.ToolStripButton
        Me.statusBar = New System.Windows.Forms.StatusStrip
        Me.statusText = New System.Windows.Forms.ToolStripStatusLabel
        Me.toolExport = New System.Windows.Forms.ToolStripSplitButton
        Me.toolExportToOutlook = New System.Windows.Forms.ToolStripMenuItem
        Me.Schedule = New Janus.Windows.Schedule.Schedule
        Me.images = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ctmSchedule = New System.Windows.Forms.ContextMenu
        Me.ctmNewApp = New System.Windows.Forms.MenuItem
        Me.menuItem4 = New System.Windows.Forms.MenuItem
        Me.ctmDeleteAppointment = New System.Windows.Forms.MenuItem
        Me.ctmToday = New System.Windows.Forms.MenuItem
        Me.ctmDate = New System.Windows.Forms.MenuItem
        Me.ctmTimeNavigator = New System.Windows.Forms.ContextMenu
        Me.sixtyminutes = New System.Windows.Forms.MenuItem
        Me.thirtyminutes = New System.Windows.Forms.MenuItem
        Me.fifteenminutes = New System.Windows.Forms.MenuItem
        Me.tenminutes = New System.Windows.Forms.MenuItem
        Me.sixminutes = New System.Windows.Forms.MenuItem
        Me.fiveminutes = New System.Windows.Forms.MenuItem
        Me.schedulePrintDocument1 = New Janus.Windows.Schedule.SchedulePrintDocument
        Me.saveFile = New System.Windows.Forms.SaveFileDialog
        Me.TimerSharedSync = New System.Windows.Forms.Timer(Me.components)
        Me.tabMain.SuspendLayout()
        Me.toolbarObject.SuspendLayout()
        Me.statusBar.SuspendLayout()
        CType(Me.Schedule, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.toolbarObject)
        Me.tabMain.Controls.Add(Me.statusBar)
        Me.tabMain.Controls.Add(Me.Schedule)
        Me.tabMain.Controls.Add(Me.Panel2)
        Me.tabMain.Controls.Add(Me.PictureBox2)
        Me.tabMain.Controls.Add(Me.Label2)
        Me.tabMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabMain.Key = "Calendar"
        Me.tabMain.Location = New System.Drawing.Point(27, 13)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.PanelFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabMain.Size = New System.Drawing.Size(571, 479)
        Me.tabMain.TabIndex = 3
        Me.tabMain.Tag = "Calendar"
        Me.tabMain.Text = "Calendar"
        Me.tabMain.ToolTipText = "Calendar"
        '
        'toolbarObject
        '
        Me.toolbarObject.Dock = System.Windows.Forms.DockStyle.None
        Me.toolbarObject.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolNewAppointment, Me.toolShare, Me.toolManageSchedules, Me.ToolStripSeparator1, Me.toolDayView, Me.toolWorkWeekView, Me.toolWeekView, Me.toolMonthView, Me.ToolStripSeparator2, Me.toolPrev, Me.toolNext, Me.toolRefresh, Me.toolPrint})
        Me.toolbarObject.Location = New System.Drawing.Point(116, 4)
        Me.toolbarObject.Name = "toolbarObject"
        Me.toolbarObject.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.toolbarObject.Size = New System.Drawing.Size(467, 25)
        Me.toolbarObject.TabIndex = 18
        '
        'toolNewAppointment
        '
        Me.toolNewAppointment.Image = CType(resources.GetObject("toolNewAppointment.Image"), System.Drawing.Image)
        Me.toolNewAppointment.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolNewAppointment.Name = "toolNewAppointment"
        Me.toolNewAppointment.Size = New System.Drawing.Size(112, 22)
        Me.toolNewAppointment.Text = "New Appointment"
        '
        'toolShare
        '
        Me.toolShare.Image = CType(resources.GetObject("toolShare.Image"), System.Drawing.Image)
        Me.toolShare.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolShare.Name = "toolShare"
        Me.toolShare.Size = New System.Drawing.Size(75, 22)
        Me.toolShare.Text = "Sharing..."
        Me.toolShare.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.toolShare.ToolTipText = "Share This Schedule With Others"
        Me.toolShare.Visible = False
        '
        'toolManageSchedules
        '
        Me.toolManageSchedules.Image = CType(resources.GetObject("toolManageSchedules.Image"), System.Drawing.Image)
        Me.toolManageSchedules.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolManageSchedules.Name = "toolManageSchedules"
        Me.toolManageSchedules.Size = New System.Drawing.Size(128, 22)
        Me.toolManageSchedules.Text = "Manage Schedules..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'toolDayView
        '
        Me.toolDayView.Image = CType(resources.GetObject("toolDayView.Image"), System.Drawing.Image)
        Me.toolDayView.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolDayView.Name = "toolDayView"
        Me.toolDayView.Size = New System.Drawing.Size(46, 22)
        Me.toolDayView.Text = "Day"
        '
        'toolWorkWeekView
        '
        Me.toolWorkWeekView.Image = CType(resources.GetObject("toolWorkWeekView.Image"), System.Drawing.Image)
        Me.toolWorkWeekView.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolWorkWeekView.Name = "toolWorkWeekView"
        Me.toolWorkWeekView.Size = New System.Drawing.Size(82, 22)
        Me.toolWorkWeekView.Text = "Work Week"
        '
        'toolWeekView
        '
        Me.toolWeekView.Image = CType(resources.GetObject("toolWeekView.Image"), System.Drawing.Image)
        Me.toolWeekView.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolWeekView.Name = "toolWeekView"
        Me.toolWeekView.Size = New System.Drawing.Size(54, 22)
        Me.toolWeekView.Text = "Week"
        '
        'toolMonthView
        '
        Me.toolMonthView.Image = CType(resources.GetObject("toolMonthView.Image"), System.Drawing.Image)
        Me.toolMonthView.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolMonthView.Name = "toolMonthView"
        Me.toolMonthView.Size = New System.Drawing.Size(57, 22)
        Me.toolMonthView.Text = "Month"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'toolPrev
        '
        Me.toolPrev.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolPrev.Image = CType(resources.GetObject("toolPrev.Image"), System.Drawing.Image)
        Me.toolPrev.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolPrev.Name = "toolPrev"
        Me.toolPrev.Size = New System.Drawing.Size(23, 22)
        Me.toolPrev.Text = "toolPrev"
        Me.toolPrev.ToolTipText = "Previous Date"
        '
        'toolNext
        '
        Me.toolNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolNext.Image = CType(resources.GetObject("toolNext.Image"), System.Drawing.Image)
        Me.toolNext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolNext.Name = "toolNext"
        Me.toolNext.Size = New System.Drawing.Size(23, 22)
        Me.toolNext.Text = "toolNext"
        Me.toolNext.ToolTipText = "Next Date"
        '
        'toolRefresh
        '
        Me.toolRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolRefresh.Image = CType(resources.GetObject("toolRefresh.Image"), System.Drawing.Image)
        Me.toolRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolRefresh.Name = "toolRefresh"
        Me.toolRefresh.Size = New System.Drawing.Size(23, 22)
        Me.toolRefresh.Text = "&Refresh"
        '
        'toolPrint
        '
        Me.toolPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolPrint.Image = CType(resources.GetObject("toolPrint.Image"), System.Drawing.Image)
        Me.toolPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolPrint.Name = "toolPrint"
        Me.toolPrint.Size = New System.Drawing.Size(23, 22)
        Me.toolPrint.Text = "&Print"
        '
        'statusBar
        '
        Me.statusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.statusText, Me.toolExport})
        Me.statusBar.Location = New System.Drawing.Point(0, 457)
        Me.statusBar.Name = "statusBar"
        Me.statusBar.Size = New System.Drawing.Size(571, 22)
        Me.statusBar.SizingGrip = False
        Me.statusBar.Stretch = False
        Me.statusBar.TabIndex = 17
        '
        'statusText
        '
        Me.statusText.ForeColor = System.Drawing.Color.Black
        Me.statusText.Image = CType(resources.GetObject("statusText.Image"), System.Drawing.Image)
        Me.statusText.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.statusText.Name = "statusText"
        Me.statusText.Size = New System.Drawing.Size(16, 17)
        Me.statusText.ToolTipText = "Status Messages"
        Me.statusText.Visible = False
        '
        'toolExport
        '
        Me.toolExport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolExportToOutlook})
        Me.toolExport.ForeColor = System.Drawing.Color.Black
        Me.toolExport.Image = CType(resources.GetObject("toolExport.Image"), System.Drawing.Image)
        Me.toolExport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolExport.Name = "toolExport"
        Me.toolExport.Size = New System.Drawing.Size(71, 20)
        Me.toolExport.Text = "Export"
        '
        'toolExportToOutlook
        '
        Me.toolExportToOutlook.ForeColor = System.Drawing.Color.Black
        Me.toolExportToOutlook.Image = CType(resources.GetObject("toolExportToOutlook.Image"), System.Drawing.Image)
        Me.toolExportToOutlook.Name = "toolExportToOutlook"
        Me.toolExportToOutlook.Size = New System.Drawing.Size(184, 22)
        Me.toolExportToOutlook.Text = "To Microsoft Outlook"
        '
        'Schedule
        '
        Me.Schedule.AddNewMode = Janus.Windows.Schedule.AddNewMode.Disabled
        Me.Schedule.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Schedule.BackgroundImageDrawMode = Janus.Windows.Schedule.ImageDrawMode.TopRight
        Me.Schedule.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Schedule.BorderStyle = Janus.Windows.Schedule.BorderStyle.Sunken
        Me.Schedule.Date = New Date(2006, 4, 14, 0, 0, 0, 0)
        Me.Schedule.Dates.Add(New Date(2006, 4, 14, 0, 0, 0, 0))
        Me.Schedule.DayNavigationButtons = True
        Me.Schedule.FirstVisibleTime = System.TimeSpan.Parse("03:30:00")
        Me.Schedule.HeaderAppearance = Janus.Windows.Schedule.Appearance.Gradient
        Me.Schedule.HourBackgroundStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Schedule.HourBackgroundStyle.Blend = 0.5!
        Me.Schedule.ImageList = Me.images
        Me.Schedule.Location = New System.Drawing.Point(0, 39)
        Me.Schedule.Name = "Schedule"
        Me.Schedule.Size = New System.Drawing.Size(568, 414)
        Me.Schedule.TabIndex = 14
        Me.Schedule.WorkingHourBackgroundStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Schedule.WorkingHourBackgroundStyle.Blend = 0.5!
        '
        'images
        '
        Me.images.ImageStream = CType(resources.GetObject("images.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.images.TransparentColor = System.Drawing.Color.Transparent
        Me.images.Images.SetKeyName(0, "bullet_star.png")
        Me.images.Images.SetKeyName(1, "car.png")
        Me.images.Images.SetKeyName(2, "06357.ico")
        Me.images.Images.SetKeyName(3, "folder_page.png")
        Me.images.Images.SetKeyName(4, "telephone.png")
        Me.images.Images.SetKeyName(5, "calculator.png")
        Me.images.Images.SetKeyName(6, "star.png")
        Me.images.Images.SetKeyName(7, "sport_soccer.png")
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Black
        Me.Panel2.Location = New System.Drawing.Point(3, 32)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(500, 1)
        Me.Panel2.TabIndex = 13
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.InitialImage = CType(resources.GetObject("PictureBox2.InitialImage"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(3, 8)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 12
        Me.PictureBox2.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tw Cen MT Condensed Extra Bold", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(17, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 24)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Calendar"
        '
        'ctmSchedule
        '
        Me.ctmSchedule.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctmNewApp, Me.menuItem4, Me.ctmDeleteAppointment, Me.ctmToday, Me.ctmDate})
        '
        'ctmNewApp
        '
        Me.ctmNewApp.DefaultItem = True
        Me.ctmNewApp.Index = 0
        Me.ctmNewApp.Text = "&New Appointment"
        '
        'menuItem4
        '
        Me.menuItem4.Index = 1
        Me.menuItem4.Text = "-"
        '
        'ctmDeleteAppointment
        '
        Me.ctmDeleteAppointment.Index = 2
        Me.ctmDeleteAppointment.Text = "&Delete Appointment"
        '
        'ctmToday
        '
        Me.ctmToday.Index = 3
        Me.ctmToday.Text = "T&oday"
        '
        'ctmDate
        '
        Me.ctmDate.Index = 4
        Me.ctmDate.Text = "Go &to Date"
        '
        'ctmTimeNavigator
        '
        Me.ctmTimeNavigator.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.sixtyminutes, Me.thirtyminutes, Me.fifteenminutes, Me.tenminutes, Me.sixminutes, Me.fiveminutes})
        '
        'sixtyminutes
        '
        Me.sixtyminutes.Index = 0
        Me.sixtyminutes.Text = "60 minutes"
        '
        'thirtyminutes
        '
        Me.thirtyminutes.Checked = True
        Me.thirtyminutes.Index = 1
        Me.thirtyminutes.Text = "30 minutes"
        '
        'fifteenminutes
        '
        Me.fifteenminutes.Index = 2
        Me.fifteenminutes.Text = "15 minutes"
        '
        'tenminutes
        '
        Me.tenminutes.Index = 3
        Me.tenminutes.Text = "10 minutes"
        '
        'sixminutes
        '
        Me.sixminutes.Index = 4
        Me.sixminutes.Text = "6 minutes"
        '
        'fiveminutes
        '
        Me.fiveminutes.Index = 5
        Me.fiveminutes.Text = "5 minutes"
        '
        'schedulePrintDocument1
        '
        Me.schedulePrintDocument1.DayFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.schedulePrintDocument1.FooterCenter = "www.product-site.example"
        Me.schedulePrintDocument1.FooterFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.schedulePrintDocument1.FooterRight = "4/12/2007"
        Me.schedulePrintDocument1.HeaderFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.schedulePrintDocument1.MonthFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.schedulePrintDocument1.Schedule = Me.Schedule
        Me.schedulePrintDocument1.WeekFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'TimerSharedSync
        '
        Me.TimerSharedSync.Interval = 30000
        '
        'tabSchedule
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.tabMain)
        Me.Name = "tabSchedule"
        Me.Size = New System.Drawing.Size(839, 505)
        Me.Tag = "Calendar"
        Me.tabMain.ResumeLayout(False)
        Me.tabMain.PerformLayout()
        Me.toolbarObject.ResumeLayout(False)
        Me.toolbarObject.PerformLayout()
        Me.statusBar.ResumeLayout(False)
        Me.statusBar.PerformLayout()
        CType(Me.Schedule, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tabMain As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Schedule As Janus.Windows.Schedule.Schedule
    Friend WithEvents statusBar As System.Windows.Forms.StatusStrip
    Friend WithEvents statusText As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents images As System.Windows.Forms.ImageList
    Private WithEvents ctmSchedule As System.Windows.Forms.ContextMenu
    Private WithEvents ctmNewApp As System.Windows.Forms.MenuItem
    Private WithEvents menuItem4 As System.Windows.Forms.MenuItem
    Private WithEvents ctmToday As System.Windows.Forms.MenuItem
    Private WithEvents ctmDate As System.Windows.Forms.MenuItem
    Friend WithEvents ctmDeleteAppointment As System.Windows.Forms.MenuItem
    Private WithEvents ctmTimeNavigator As System.Windows.Forms.ContextMenu
    Private WithEvents sixtyminutes As System.Windows.Forms.MenuItem
    Private WithEvents thirtyminutes As System.Windows.Forms.MenuItem
    Private WithEvents fifteenminutes As System.Windows.Forms.MenuItem
    Private WithEvents tenminutes As System.Windows.Forms.MenuItem
    Private WithEvents sixminutes As System.Windows.Forms.MenuItem
    Private WithEvents fiveminutes As System.Windows.Forms.MenuItem
    Public WithEvents toolbarObject As System.Windows.Forms.ToolStrip
    Friend WithEvents toolNewAppointment As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolManageSchedules As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolDayView As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolWorkWeekView As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolWeekView As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolMonthView As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolPrev As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolNext As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolPrint As System.Windows.Forms.ToolStripButton
    Private WithEvents schedulePrintDocument1 As Janus.Windows.Schedule.SchedulePrintDocument
    Friend WithEvents toolShare As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolExport As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents toolExportToOutlook As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents saveFile As System.Windows.Forms.SaveFileDialog
    Friend WithEvents TimerSharedSync As System.Windows.Forms.Timer
End Class
