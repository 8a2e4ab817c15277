<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWizard
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents txtNetworkDatabaseFile As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents radioCreateBlankNetworkedDB As System.Windows.Forms.RadioButton
    Friend WithEvents radioCopyExistingData As System.Windows.Forms.RadioButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWizard))
        Me.wizStartup = New WizardControl.Wizard
        Me.wizpagCopyOrCreate = New WizardControl.WizardPage
        Me.radioCreateBlankNetworkedDB = New System.Windows.Forms.RadioButton
        Me.radioCopyExistingData = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblCopyDescr = New System.Windows.Forms.Label
        Me.wizpagSelectFile = New WizardControl.WizardPage
        Me.txtNetworkDatabaseFile = New System.Windows.Forms.TextBox
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.dlgSaveNewNetworkFile = New System.Windows.Forms.SaveFileDialog
        Me.toolTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.wizStartup.SuspendLayout()
        Me.wizpagCopyOrCreate.SuspendLayout()
        Me.wizpagSelectFile.SuspendLayout()
        Me.SuspendLayout()
        '
        'wizStartup
        '
        Me.wizStartup.BackColor = System.Drawing.Color.WhiteSmoke
        Me.wizStartup.BannerBitmap = CType(resources.GetObject("wizStartup.BannerBitmap"), System.Drawing.Image)
        Me.wizStartup.Controls.Add(Me.wizpagCopyOrCreate)
        Me.wizStartup.Controls.Add(Me.wizpagSelectFile)
        Me.wizStartup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wizStartup.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wizStartup.ForeColor = System.Drawing.Color.Black
        Me.wizStartup.Location = New System.Drawing.Point(0, 0)
        Me.wizStartup.Name = "wizStartup"
        Me.wizStartup.Size = New System.Drawing.Size(497, 360)
        Me.wizStartup.TabIndex = 0
        Me.wizStartup.Title = "DorvaTor Accelerator Network Database"
        Me.wizStartup.WelcomeBitmap = CType(resources.GetObject("wizStartup.WelcomeBitmap"), System.Drawing.Image)
        Me.wizStartup.WelcomeText = "This wizard will help you set up a DorvaTor Accelerator database on a network s" & _
            "hared folder or drive."
        '
        'wizpagCopyOrCreate
        '
        Me.wizpagCopyOrCreate.BackColor = System.Drawing.Color.WhiteSmoke
        Me.wizpagCopyOrCreate.Controls.Add(Me.radioCreateBlankNetworkedDB)
        Me.wizpagCopyOrCreate.Controls.Add(Me.radioCopyExistingData)
        Me.wizpagCopyOrCreate.Controls.Add(Me.Label2)
        Me.wizpagCopyOrCreate.Controls.Add(Me.lblCopyDescr)
        Me.wizpagCopyOrCreate.Description = "If you have saved data (such as Clients, Tasks, etc.) you may wish to copy this " & _
            "existing data into the new network database."
        Me.wizpagCopyOrCreate.Heading = "Copy Existing Data or Create Blank Database?"
        Me.wizpagCopyOrCreate.Location = New System.Drawing.Point(21, 71)
        Me.wizpagCopyOrCreate.Name = "wizpagCopyOrCreate"
        Me.wizpagCopyOrCreate.Size = New System.Drawing.Size(456, 230)
        Me.wizpagCopyOrCreate.TabIndex = 0
        '
        'radioCreateBlankNetworkedDB
        '
        Me.radioCreateBlankNetworkedDB.AutoSize = True
        Me.radioCreateBlankNetworkedDB.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radioCreateBlankNetworkedDB.Location = New System.Drawing.Point(32, 116)
        Me.radioCreateBlankNetworkedDB.Name = "radioCreateBlankNetworkedDB"
        Me.radioCreateBlankNetworkedDB.Size = New System.Drawing.Size(204, 17)
        Me.radioCreateBlankNetworkedDB.TabIndex = 2
        Me.radioCreateBlankNetworkedDB.Text = "Create Blank Network Database"
        Me.toolTips.SetToolTip(Me.radioCreateBlankNetworkedDB, "Creates blank network database (no existing data or settings will be copied)")
        Me.radioCreateBlankNetworkedDB.UseVisualStyleBackColor = True
        '
        'radioCopyExistingData
        '
        Me.radioCopyExistingData.AutoSize = True
        Me.radioCopyExistingData.Checked = True
        Me.radioCopyExistingData.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radioCopyExistingData.Location = New System.Drawing.Point(32, 44)
        Me.radioCopyExistingData.Name = "radioCopyExistingData"
        Me.radioCopyExistingData.Size = New System.Drawing.Size(383, 17)
        Me.radioCopyExistingData.TabIndex = 0
        Me.radioCopyExistingData.TabStop = True
        Me.radioCopyExistingData.Text = "Copy Existing Data into New Network Database (recommended)"
        Me.toolTips.SetToolTip(Me.radioCopyExistingData, "Copies existing DorvaTor Accelerator data into a new network database file")
        Me.radioCopyExistingData.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(32, 136)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(384, 56)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = resources.GetString("Label2.Text")
        '
        'lblCopyDescr
        '
        Me.lblCopyDescr.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopyDescr.Location = New System.Drawing.Point(32, 64)
        Me.lblCopyDescr.Name = "lblCopyDescr"
        Me.lblCopyDescr.Size = New System.Drawing.Size(384, 32)
        Me.lblCopyDescr.TabIndex = 1
        Me.lblCopyDescr.Text = "Select this option if you would like to share your existing data with other RealA" & _
            "gent Accelerator users on other computers."
        '
        'wizpagSelectFile
        '
        Me.wizpagSelectFile.BackColor = System.Drawing.Color.WhiteSmoke
        Me.wizpagSelectFile.Controls.Add(Me.txtNetworkDatabaseFile)
        Me.wizpagSelectFile.Controls.Add(Me.btnBrowse)
        Me.wizpagSelectFile.Controls.Add(Me.Label1)
        Me.wizpagSelectFile.Description = "Select the network shared drive or folder where the new database will reside."
        Me.wizpagSelectFile.Heading = "Create Database"
        Me.wizpagSelectFile.Location = New System.Drawing.Point(21, 71)
        Me.wizpagSelectFile.Name = "wizpagSelectFile"
        Me.wizpagSelectFile.Size = New System.Drawing.Size(456, 230)
        Me.wizpagSelectFile.TabIndex = 1
        '
        'txtNetworkDatabaseFile
        '
        Me.txtNetworkDatabaseFile.Location = New System.Drawing.Point(10, 42)
        Me.txtNetworkDatabaseFile.Name = "txtNetworkDatabaseFile"
        Me.txtNetworkDatabaseFile.Size = New System.Drawing.Size(440, 21)
        Me.txtNetworkDatabaseFile.TabIndex = 1
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(375, 69)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(75, 23)
        Me.btnBrowse.TabIndex = 2
        Me.btnBrowse.Text = "Create..."
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(425, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Type a location or click 'Create' to select a network database location:"
        '
        'dlgSaveNewNetworkFile
        '
        Me.dlgSaveNewNetworkFile.FileName = "dorvator_server.mdb"
        Me.dlgSaveNewNetworkFile.Filter = "DorvaTor Accelerator Database (*.mdb)|*.mdb"
        Me.dlgSaveNewNetworkFile.InitialDirectory = "C:\"
        Me.dlgSaveNewNetworkFile.Title = "Create New Networked Database File"
        '
        'frmWizard
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(497, 360)
        Me.Controls.Add(Me.wizStartup)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmWizard"
        Me.Text = "Network Database Setup Wizard"
        Me.wizStartup.ResumeLayout(False)
        Me.wizpagCopyOrCreate.ResumeLayout(False)
        Me.wizpagCopyOrCreate.PerformLayout()
        Me.wizpagSelectFile.ResumeLayout(False)
        Me.wizpagSelectFile.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents wizStartup As WizardControl.Wizard
    Friend WithEvents wizpagCopyOrCreate As WizardControl.WizardPage
    Friend WithEvents wizpagSelectFile As WizardControl.WizardPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dlgSaveNewNetworkFile As System.Windows.Forms.SaveFileDialog
    Friend WithEvents toolTips As System.Windows.Forms.ToolTip
    Friend WithEvents lblCopyDescr As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
