<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tabStartPage
    Inherits DorvaTor.tabTabBase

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(tabStartPage))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.tabMain = New Janus.Windows.UI.Tab.UITabPage()
        Me.statusBar = New System.Windows.Forms.StatusStrip()
        Me.lblURL = New System.Windows.Forms.ToolStripStatusLabel()
        Me.progressBar = New System.Windows.Forms.ToolStripProgressBar()
        Me.toolstripMain = New System.Windows.Forms.ToolStrip()
        Me.toolBack = New System.Windows.Forms.ToolStripButton()
        Me.toolForward = New System.Windows.Forms.ToolStripButton()
        Me.toolRefresh = New System.Windows.Forms.ToolStripButton()
        Me.toolStop = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.toolHelp = New System.Windows.Forms.ToolStripButton()
        Me.webBrowser = New System.Windows.Forms.WebBrowser()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.lblWelcome = New System.Windows.Forms.Label()
        Me.tabMain.SuspendLayout()
        Me.statusBar.SuspendLayout()
        Me.toolstripMain.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Location = New System.Drawing.Point(3, 32)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(563, 1)
        Me.Panel1.TabIndex = 13
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.statusBar)
        Me.tabMain.Controls.Add(Me.toolstripMain)
        Me.tabMain.Controls.Add(Me.webBrowser)
        Me.tabMain.Controls.Add(Me.PictureBox2)
        Me.tabMain.Controls.Add(Me.Panel1)
        Me.tabMain.Controls.Add(Me.lblWelcome)
        Me.tabMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabMain.Key = "Welcome Start Page"
        Me.tabMain.Location = New System.Drawing.Point(27, 13)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.PanelFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabMain.Size = New System.Drawing.Size(571, 479)
        Me.tabMain.TabIndex = 18
        Me.tabMain.Tag = "Welcome Page"
        Me.tabMain.Text = "Welcome Page"
        Me.tabMain.ToolTipText = "Welcome Page"
        '
        'statusBar
        '
        Me.statusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblURL, Me.progressBar})
        Me.statusBar.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.statusBar.Location = New System.Drawing.Point(0, 457)
        Me.statusBar.Name = "statusBar"
        Me.statusBar.Size = New System.Drawing.Size(571, 22)
        Me.statusBar.TabIndex = 21
        '
        'lblURL
        '
        Me.lblURL.BackColor = System.Drawing.Color.Transparent
        Me.lblURL.Name = "lblURL"
        Me.lblURL.Size = New System.Drawing.Size(36, 17)
        Me.lblURL.Text = "lblURL"
        '
        'progressBar
        '
        Me.progressBar.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.progressBar.Name = "progressBar"
        Me.progressBar.Size = New System.Drawing.Size(100, 16)
        '
        'toolstripMain
        '
        Me.toolstripMain.BackColor = System.Drawing.Color.Transparent
        Me.toolstripMain.Dock = System.Windows.Forms.DockStyle.None
        Me.toolstripMain.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.toolstripMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolBack, Me.toolForward, Me.toolRefresh, Me.toolStop, Me.toolStripSeparator1, Me.toolHelp})
        Me.toolstripMain.Location = New System.Drawing.Point(442, 4)
        Me.toolstripMain.Name = "toolstripMain"
        Me.toolstripMain.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.toolstripMain.Size = New System.Drawing.Size(293, 25)
        Me.toolstripMain.TabIndex = 20
        Me.toolstripMain.Text = "ToolStrip1"
        '
        'toolBack
        '
        Me.toolBack.Image = CType(resources.GetObject("toolBack.Image"), System.Drawing.Image)
        Me.toolBack.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolBack.Name = "toolBack"
        Me.toolBack.Size = New System.Drawing.Size(49, 22)
        Me.toolBack.Text = "Back"
        Me.toolBack.ToolTipText = "Back"
        '
        'toolForward
        '
        Me.toolForward.Image = CType(resources.GetObject("toolForward.Image"), System.Drawing.Image)
        Me.toolForward.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolForward.Name = "toolForward"
        Me.toolForward.Size = New System.Drawing.Size(67, 22)
        Me.toolForward.Text = "Forward"
        Me.toolForward.ToolTipText = "Forward"
        '
        'toolRefresh
        '
        Me.toolRefresh.Image = CType(resources.GetObject("toolRefresh.Image"), System.Drawing.Image)
        Me.toolRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolRefresh.Name = "toolRefresh"
        Me.toolRefresh.Size = New System.Drawing.Size(65, 22)
        Me.toolRefresh.Text = "Refresh"
        Me.toolRefresh.ToolTipText = "Refresh"
        '
        'toolStop
        '
        Me.toolStop.Image = CType(resources.GetObject("toolStop.Image"), System.Drawing.Image)
        Me.toolStop.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolStop.Name = "toolStop"
        Me.toolStop.Size = New System.Drawing.Size(49, 22)
        Me.toolStop.Text = "Stop"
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
        'webBrowser
        '
        Me.webBrowser.AllowWebBrowserDrop = False
        Me.webBrowser.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.webBrowser.Location = New System.Drawing.Point(3, 42)
        Me.webBrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webBrowser.Name = "webBrowser"
        Me.webBrowser.ScriptErrorsSuppressed = True
        Me.webBrowser.Size = New System.Drawing.Size(565, 418)
        Me.webBrowser.TabIndex = 19
        Me.webBrowser.Url = New System.Uri("", System.UriKind.Relative)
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
        Me.PictureBox2.TabIndex = 18
        Me.PictureBox2.TabStop = False
        '
        'lblWelcome
        '
        Me.lblWelcome.AutoSize = True
        Me.lblWelcome.BackColor = System.Drawing.Color.Transparent
        Me.lblWelcome.Font = New System.Drawing.Font("Tw Cen MT Condensed Extra Bold", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWelcome.Location = New System.Drawing.Point(17, 4)
        Me.lblWelcome.Name = "lblWelcome"
        Me.lblWelcome.Size = New System.Drawing.Size(80, 24)
        Me.lblWelcome.TabIndex = 17
        Me.lblWelcome.Text = "Welcome"
        '
        'tabStartPage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.tabMain)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "tabStartPage"
        Me.tabMain.ResumeLayout(False)
        Me.tabMain.PerformLayout()
        Me.statusBar.ResumeLayout(False)
        Me.statusBar.PerformLayout()
        Me.toolstripMain.ResumeLayout(False)
        Me.toolstripMain.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tabMain As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents lblWelcome As System.Windows.Forms.Label
    Friend WithEvents webBrowser As System.Windows.Forms.WebBrowser
    Friend WithEvents toolstripMain As System.Windows.Forms.ToolStrip
    Friend WithEvents toolBack As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolForward As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStop As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents statusBar As System.Windows.Forms.StatusStrip
    Friend WithEvents lblURL As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents progressBar As System.Windows.Forms.ToolStripProgressBar

End Class
