<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImageGallery
	Inherits System.Windows.Forms.UserControl

	'UserControl overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.panelGallery = New System.Windows.Forms.Panel
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.SuspendLayout()
		'
		'panelGallery
		'
		Me.panelGallery.AutoScroll = True
		Me.panelGallery.BackColor = System.Drawing.Color.Transparent
		Me.panelGallery.Dock = System.Windows.Forms.DockStyle.Fill
		Me.panelGallery.ForeColor = System.Drawing.Color.Black
		Me.panelGallery.Location = New System.Drawing.Point(0, 0)
		Me.panelGallery.Name = "panelGallery"
		Me.panelGallery.Size = New System.Drawing.Size(229, 95)
		Me.panelGallery.TabIndex = 0
		'
		'ImageGallery
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.Controls.Add(Me.panelGallery)
		Me.Name = "ImageGallery"
		Me.Size = New System.Drawing.Size(229, 95)
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents panelGallery As System.Windows.Forms.Panel
	Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

End Class
