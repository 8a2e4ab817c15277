<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportViewer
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.panelFilter = New System.Windows.Forms.Panel
        Me.lblClient = New System.Windows.Forms.Label
        Me.cboClient = New System.Windows.Forms.ComboBox
        Me.chkDateFilter = New System.Windows.Forms.CheckBox
        Me.lblFromDate = New System.Windows.Forms.Label
        Me.dtpFromDate = New System.Windows.Forms.DateTimePicker
        Me.lblToDate = New System.Windows.Forms.Label
        Me.dtpToDate = New System.Windows.Forms.DateTimePicker
        Me.btnRunReport = New System.Windows.Forms.Button
        Me.viewerReport = New DataDynamics.ActiveReports.Viewer
        Me.panelFilter.SuspendLayout()
        Me.SuspendLayout()
        '
        'panelFilter
        '
        Me.panelFilter.Controls.Add(Me.lblClient)
        Me.panelFilter.Controls.Add(Me.cboClient)
        Me.panelFilter.Controls.Add(Me.chkDateFilter)
        Me.panelFilter.Controls.Add(Me.lblFromDate)
        Me.panelFilter.Controls.Add(Me.dtpFromDate)
        Me.panelFilter.Controls.Add(Me.lblToDate)
        Me.panelFilter.Controls.Add(Me.dtpToDate)
        Me.panelFilter.Controls.Add(Me.btnRunReport)
        Me.panelFilter.Dock = System.Windows.Forms.DockStyle.Left
        Me.panelFilter.Name = "panelFilter"
        Me.panelFilter.Size = New System.Drawing.Size(210, 600)
        '
        'lblClient
        '
        Me.lblClient.Location = New System.Drawing.Point(8, 10)
        Me.lblClient.Name = "lblClient"
        Me.lblClient.Size = New System.Drawing.Size(190, 16)
        Me.lblClient.Text = "Client:"
        '
        'cboClient
        '
        Me.cboClient.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClient.Location = New System.Drawing.Point(8, 28)
        Me.cboClient.Name = "cboClient"
        Me.cboClient.Size = New System.Drawing.Size(190, 21)
        '
        'chkDateFilter
        '
        Me.chkDateFilter.Location = New System.Drawing.Point(8, 62)
        Me.chkDateFilter.Name = "chkDateFilter"
        Me.chkDateFilter.Size = New System.Drawing.Size(190, 20)
        Me.chkDateFilter.Text = "Filter by date"
        '
        'lblFromDate
        '
        Me.lblFromDate.Location = New System.Drawing.Point(8, 88)
        Me.lblFromDate.Name = "lblFromDate"
        Me.lblFromDate.Size = New System.Drawing.Size(190, 16)
        Me.lblFromDate.Text = "From:"
        '
        'dtpFromDate
        '
        Me.dtpFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpFromDate.Location = New System.Drawing.Point(8, 106)
        Me.dtpFromDate.Name = "dtpFromDate"
        Me.dtpFromDate.Size = New System.Drawing.Size(190, 20)
        '
        'lblToDate
        '
        Me.lblToDate.Location = New System.Drawing.Point(8, 132)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Size = New System.Drawing.Size(190, 16)
        Me.lblToDate.Text = "To:"
        '
        'dtpToDate
        '
        Me.dtpToDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpToDate.Location = New System.Drawing.Point(8, 150)
        Me.dtpToDate.Name = "dtpToDate"
        Me.dtpToDate.Size = New System.Drawing.Size(190, 20)
        '
        'btnRunReport
        '
        Me.btnRunReport.Location = New System.Drawing.Point(8, 186)
        Me.btnRunReport.Name = "btnRunReport"
        Me.btnRunReport.Size = New System.Drawing.Size(100, 26)
        Me.btnRunReport.Text = "Run Report"
        '
        'viewerReport
        '
        Me.viewerReport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.viewerReport.Name = "viewerReport"
        '
        'frmReportViewer
        '
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Controls.Add(Me.viewerReport)
        Me.Controls.Add(Me.panelFilter)
        Me.Name = "frmReportViewer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.panelFilter.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panelFilter As System.Windows.Forms.Panel
    Friend WithEvents lblClient As System.Windows.Forms.Label
    Friend WithEvents cboClient As System.Windows.Forms.ComboBox
    Friend WithEvents chkDateFilter As System.Windows.Forms.CheckBox
    Friend WithEvents lblFromDate As System.Windows.Forms.Label
    Friend WithEvents dtpFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblToDate As System.Windows.Forms.Label
    Friend WithEvents dtpToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnRunReport As System.Windows.Forms.Button
    Friend WithEvents viewerReport As DataDynamics.ActiveReports.Viewer
End Class
