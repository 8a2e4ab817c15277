<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class toolbarSchedule
    Inherits System.Windows.Forms.UserControl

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(toolbarSchedule))
        Me.toolbarObject = New System.Windows.Forms.ToolStrip
        Me.toolNewAppointment = New System.Windows.Forms.ToolStripButton
        Me.toolManageSchedules = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.toolDayView = New System.Windows.Forms.ToolStripButton
        Me.toolWorkWeekView = New System.Windows.Forms.ToolStripButton
        Me.toolWeekView = New System.Windows.Forms.ToolStripButton
        Me.toolMonthView = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.toolPrev = New System.Windows.Forms.ToolStripButton
        Me.toolNext = New System.Windows.Forms.ToolStripButton
        Me.toolbarObject.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolbarObject
        '
        Me.toolbarObject.Dock = System.Windows.Forms.DockStyle.None
        Me.toolbarObject.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolNewAppointment, Me.toolManageSchedules, Me.ToolStripSeparator1, Me.toolDayView, Me.toolWorkWeekView, Me.toolWeekView, Me.toolMonthView, Me.ToolStripSeparator2, Me.toolPrev, Me.toolNext})
        Me.toolbarObject.Location = New System.Drawing.Point(0, 0)
        Me.toolbarObject.Name = "toolbarObject"
        Me.toolbarObject.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.toolbarObject.Size = New System.Drawing.Size(580, 25)
        Me.toolbarObject.TabIndex = 0
        '
        'toolNewAppointment
        '
        Me.toolNewAppointment.Image = CType(resources.GetObject("toolNewAppointment.Image"), System.Drawing.Image)
        Me.toolNewAppointment.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolNewAppointment.Name = "toolNewAppointment"
        Me.toolNewAppointment.Size = New System.Drawing.Size(112, 22)
        Me.toolNewAppointment.Text = "New Appointment"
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
        'toolbarSchedule
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.toolbarObject)
        Me.Name = "toolbarSchedule"
        Me.Size = New System.Drawing.Size(560, 31)
        Me.toolbarObject.ResumeLayout(False)
        Me.toolbarObject.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents toolDayView As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolWorkWeekView As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolWeekView As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolMonthView As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolNewAppointment As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents toolbarObject As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolPrev As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolNext As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolManageSchedules As System.Windows.Forms.ToolStripButton
End Class
