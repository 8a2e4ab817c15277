<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tabEmail
    Inherits tabTabBase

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(tabEmail))
        Me.tabMain = New Janus.Windows.UI.Tab.UITabPage
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.treeFolders = New System.Windows.Forms.TreeView
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.toolstripMain = New System.Windows.Forms.ToolStrip
        Me.toolNew = New System.Windows.Forms.ToolStripButton
        Me.toolNewDrop = New System.Windows.Forms.ToolStripDropDownButton
        Me.MailMessageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.FolderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.AppointmentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MeetingRequestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContactToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DistributionListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TaskToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.JournalEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NoteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolPrint = New System.Windows.Forms.ToolStripButton
        Me.toolMoveToFolder = New System.Windows.Forms.ToolStripButton
        Me.buttonDelete = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.toolReply = New System.Windows.Forms.ToolStripButton
        Me.toolReplyAll = New System.Windows.Forms.ToolStripButton
        Me.toolForward = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.toolSendReceive = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.toolFind = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.toolHelp = New System.Windows.Forms.ToolStripButton
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ctlOutlook = New AxMicrosoft.Office.Interop.OutlookViewCtl.AxViewCtl
        Me.tabMain.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.toolstripMain.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctlOutlook, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.SplitContainer1)
        Me.tabMain.Controls.Add(Me.toolstripMain)
        Me.tabMain.Controls.Add(Me.Panel2)
        Me.tabMain.Controls.Add(Me.PictureBox2)
        Me.tabMain.Controls.Add(Me.Label2)
        Me.tabMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabMain.Key = "Email"
        Me.tabMain.Location = New System.Drawing.Point(27, 13)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.PanelFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabMain.Size = New System.Drawing.Size(571, 479)
        Me.tabMain.TabIndex = 2
        Me.tabMain.Tag = "Email"
        Me.tabMain.Text = "Email"
        Me.tabMain.ToolTipText = "Send & Receive Email"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 39)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.treeFolders)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.ctlOutlook)
        Me.SplitContainer1.Size = New System.Drawing.Size(568, 440)
        Me.SplitContainer1.SplitterDistance = 147
        Me.SplitContainer1.TabIndex = 16
        '
        'treeFolders
        '
        Me.treeFolders.BackColor = System.Drawing.Color.White
        Me.treeFolders.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.treeFolders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.treeFolders.ForeColor = System.Drawing.Color.Black
        Me.treeFolders.ImageIndex = 0
        Me.treeFolders.ImageList = Me.ImageList1
        Me.treeFolders.Location = New System.Drawing.Point(0, 0)
        Me.treeFolders.Name = "treeFolders"
        Me.treeFolders.SelectedImageIndex = 1
        Me.treeFolders.Size = New System.Drawing.Size(147, 440)
        Me.treeFolders.TabIndex = 0
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Magenta
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "")
        Me.ImageList1.Images.SetKeyName(5, "")
        Me.ImageList1.Images.SetKeyName(6, "")
        Me.ImageList1.Images.SetKeyName(7, "")
        Me.ImageList1.Images.SetKeyName(8, "")
        Me.ImageList1.Images.SetKeyName(9, "")
        Me.ImageList1.Images.SetKeyName(10, "")
        Me.ImageList1.Images.SetKeyName(11, "")
        Me.ImageList1.Images.SetKeyName(12, "")
        Me.ImageList1.Images.SetKeyName(13, "")
        Me.ImageList1.Images.SetKeyName(14, "note_add.png")
        Me.ImageList1.Images.SetKeyName(15, "icon_accept.gif")
        Me.ImageList1.Images.SetKeyName(16, "email_add.png")
        Me.ImageList1.Images.SetKeyName(17, "report_add.png")
        '
        'toolstripMain
        '
        Me.toolstripMain.BackColor = System.Drawing.Color.Transparent
        Me.toolstripMain.Dock = System.Windows.Forms.DockStyle.None
        Me.toolstripMain.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.toolstripMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolNew, Me.toolNewDrop, Me.toolPrint, Me.toolMoveToFolder, Me.buttonDelete, Me.ToolStripSeparator5, Me.toolReply, Me.toolReplyAll, Me.toolForward, Me.ToolStripSeparator4, Me.toolSendReceive, Me.toolStripSeparator, Me.toolFind, Me.toolStripSeparator1, Me.toolHelp})
        Me.toolstripMain.Location = New System.Drawing.Point(140, 4)
        Me.toolstripMain.Name = "toolstripMain"
        Me.toolstripMain.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.toolstripMain.Size = New System.Drawing.Size(522, 25)
        Me.toolstripMain.TabIndex = 15
        Me.toolstripMain.Text = "ToolStrip1"
        '
        'toolNew
        '
        Me.toolNew.Image = CType(resources.GetObject("toolNew.Image"), System.Drawing.Image)
        Me.toolNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolNew.Name = "toolNew"
        Me.toolNew.Size = New System.Drawing.Size(48, 22)
        Me.toolNew.Text = "&New"
        '
        'toolNewDrop
        '
        Me.toolNewDrop.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.None
        Me.toolNewDrop.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MailMessageToolStripMenuItem, Me.ToolStripSeparator2, Me.FolderToolStripMenuItem, Me.ToolStripSeparator3, Me.AppointmentToolStripMenuItem, Me.MeetingRequestToolStripMenuItem, Me.ContactToolStripMenuItem, Me.DistributionListToolStripMenuItem, Me.TaskToolStripMenuItem, Me.JournalEntryToolStripMenuItem, Me.NoteToolStripMenuItem})
        Me.toolNewDrop.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolNewDrop.Name = "toolNewDrop"
        Me.toolNewDrop.Size = New System.Drawing.Size(13, 22)
        '
        'MailMessageToolStripMenuItem
        '
        Me.MailMessageToolStripMenuItem.Image = CType(resources.GetObject("MailMessageToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MailMessageToolStripMenuItem.Name = "MailMessageToolStripMenuItem"
        Me.MailMessageToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.MailMessageToolStripMenuItem.Text = "Mail Message"
        Me.MailMessageToolStripMenuItem.ToolTipText = "New Mail Message"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(163, 6)
        '
        'FolderToolStripMenuItem
        '
        Me.FolderToolStripMenuItem.Image = CType(resources.GetObject("FolderToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FolderToolStripMenuItem.Name = "FolderToolStripMenuItem"
        Me.FolderToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.FolderToolStripMenuItem.Text = "Folder"
        Me.FolderToolStripMenuItem.ToolTipText = "New Folder"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(163, 6)
        '
        'AppointmentToolStripMenuItem
        '
        Me.AppointmentToolStripMenuItem.Image = CType(resources.GetObject("AppointmentToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AppointmentToolStripMenuItem.Name = "AppointmentToolStripMenuItem"
        Me.AppointmentToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.AppointmentToolStripMenuItem.Text = "Appointment"
        Me.AppointmentToolStripMenuItem.ToolTipText = "New Appointment"
        '
        'MeetingRequestToolStripMenuItem
        '
        Me.MeetingRequestToolStripMenuItem.Image = CType(resources.GetObject("MeetingRequestToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MeetingRequestToolStripMenuItem.Name = "MeetingRequestToolStripMenuItem"
        Me.MeetingRequestToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.MeetingRequestToolStripMenuItem.Text = "Meeting Request"
        Me.MeetingRequestToolStripMenuItem.ToolTipText = "New Meeting Request"
        '
        'ContactToolStripMenuItem
        '
        Me.ContactToolStripMenuItem.Image = CType(resources.GetObject("ContactToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ContactToolStripMenuItem.Name = "ContactToolStripMenuItem"
        Me.ContactToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.ContactToolStripMenuItem.Text = "Contact"
        Me.ContactToolStripMenuItem.ToolTipText = "New Contact"
        '
        'DistributionListToolStripMenuItem
        '
        Me.DistributionListToolStripMenuItem.Image = CType(resources.GetObject("DistributionListToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DistributionListToolStripMenuItem.Name = "DistributionListToolStripMenuItem"
        Me.DistributionListToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.DistributionListToolStripMenuItem.Text = "Distribution List"
        Me.DistributionListToolStripMenuItem.ToolTipText = "New Distribution List"
        '
        'TaskToolStripMenuItem
        '
        Me.TaskToolStripMenuItem.Image = Global.DorvaTor.My.Resources.Resources.icon_accept
        Me.TaskToolStripMenuItem.Name = "TaskToolStripMenuItem"
        Me.TaskToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.TaskToolStripMenuItem.Text = "Task"
        Me.TaskToolStripMenuItem.ToolTipText = "New Task"
        '
        'JournalEntryToolStripMenuItem
        '
        Me.JournalEntryToolStripMenuItem.Image = CType(resources.GetObject("JournalEntryToolStripMenuItem.Image"), System.Drawing.Image)
        Me.JournalEntryToolStripMenuItem.Name = "JournalEntryToolStripMenuItem"
        Me.JournalEntryToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.JournalEntryToolStripMenuItem.Text = "Journal Entry"
        '
        'NoteToolStripMenuItem
        '
        Me.NoteToolStripMenuItem.Image = CType(resources.GetObject("NoteToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NoteToolStripMenuItem.Name = "NoteToolStripMenuItem"
        Me.NoteToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.NoteToolStripMenuItem.Text = "Note"
        Me.NoteToolStripMenuItem.ToolTipText = "New Note"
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
        'toolMoveToFolder
        '
        Me.toolMoveToFolder.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolMoveToFolder.Image = CType(resources.GetObject("toolMoveToFolder.Image"), System.Drawing.Image)
        Me.toolMoveToFolder.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolMoveToFolder.Name = "toolMoveToFolder"
        Me.toolMoveToFolder.Size = New System.Drawing.Size(23, 22)
        Me.toolMoveToFolder.ToolTipText = "Move To Folder"
        '
        'buttonDelete
        '
        Me.buttonDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.buttonDelete.Image = CType(resources.GetObject("buttonDelete.Image"), System.Drawing.Image)
        Me.buttonDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.buttonDelete.Name = "buttonDelete"
        Me.buttonDelete.Size = New System.Drawing.Size(23, 22)
        Me.buttonDelete.ToolTipText = "Delete Item"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'toolReply
        '
        Me.toolReply.Image = CType(resources.GetObject("toolReply.Image"), System.Drawing.Image)
        Me.toolReply.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolReply.Name = "toolReply"
        Me.toolReply.Size = New System.Drawing.Size(54, 22)
        Me.toolReply.Text = "&Reply"
        '
        'toolReplyAll
        '
        Me.toolReplyAll.Image = CType(resources.GetObject("toolReplyAll.Image"), System.Drawing.Image)
        Me.toolReplyAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolReplyAll.Name = "toolReplyAll"
        Me.toolReplyAll.Size = New System.Drawing.Size(81, 22)
        Me.toolReplyAll.Text = "Reply to Al&l"
        '
        'toolForward
        '
        Me.toolForward.Image = CType(resources.GetObject("toolForward.Image"), System.Drawing.Image)
        Me.toolForward.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolForward.Name = "toolForward"
        Me.toolForward.Size = New System.Drawing.Size(67, 22)
        Me.toolForward.Text = "For&ward"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'toolSendReceive
        '
        Me.toolSendReceive.Image = CType(resources.GetObject("toolSendReceive.Image"), System.Drawing.Image)
        Me.toolSendReceive.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolSendReceive.Name = "toolSendReceive"
        Me.toolSendReceive.Size = New System.Drawing.Size(93, 22)
        Me.toolSendReceive.Text = "Send/Re&ceive"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'toolFind
        '
        Me.toolFind.Image = CType(resources.GetObject("toolFind.Image"), System.Drawing.Image)
        Me.toolFind.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolFind.Name = "toolFind"
        Me.toolFind.Size = New System.Drawing.Size(47, 22)
        Me.toolFind.Text = "F&ind"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'toolHelp
        '
        Me.toolHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolHelp.Image = CType(resources.GetObject("toolHelp.Image"), System.Drawing.Image)
        Me.toolHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolHelp.Name = "toolHelp"
        Me.toolHelp.Size = New System.Drawing.Size(23, 22)
        Me.toolHelp.Text = "He&lp"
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
        Me.Label2.Size = New System.Drawing.Size(54, 24)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Email"
        '
        'ctlOutlook
        '
        Me.ctlOutlook.Dock = System.Windows.Forms.DockStyle.Top
        Me.ctlOutlook.Enabled = True
        Me.ctlOutlook.Location = New System.Drawing.Point(0, 0)
        Me.ctlOutlook.Name = "ctlOutlook"
        Me.ctlOutlook.OcxState = CType(resources.GetObject("ctlOutlook.OcxState"), System.Windows.Forms.AxHost.State)
        Me.ctlOutlook.Size = New System.Drawing.Size(417, 440)
        Me.ctlOutlook.TabIndex = 0
        '
        'tabEmail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.tabMain)
        Me.Name = "tabEmail"
        Me.tabMain.ResumeLayout(False)
        Me.tabMain.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.toolstripMain.ResumeLayout(False)
        Me.toolstripMain.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctlOutlook, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabMain As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents toolstripMain As System.Windows.Forms.ToolStrip
    Friend WithEvents toolMoveToFolder As System.Windows.Forms.ToolStripButton
    Friend WithEvents buttonDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolSendReceive As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents treeFolders As System.Windows.Forms.TreeView
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents toolNewDrop As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents MailMessageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AppointmentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MeetingRequestToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContactToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DistributionListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TaskToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NoteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolFind As System.Windows.Forms.ToolStripButton
    Friend WithEvents FolderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents JournalEntryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolForward As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolReply As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolReplyAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ctlOutlook As AxMicrosoft.Office.Interop.OutlookViewCtl.AxViewCtl

End Class
