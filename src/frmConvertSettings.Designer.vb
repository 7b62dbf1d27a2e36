Partial Public Class frmConvertSettings
    Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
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
	Friend WithEvents cmdOk As System.Windows.Forms.Button
	Friend WithEvents cmdCancel As System.Windows.Forms.Button
	Friend WithEvents lblQuality As System.Windows.Forms.Label
	Friend WithEvents cmbQualityLevel As System.Windows.Forms.ComboBox
	Friend WithEvents grpJPGSettings As System.Windows.Forms.GroupBox
	Friend WithEvents trbQuality As System.Windows.Forms.TrackBar
	Friend WithEvents lnkHelp As System.Windows.Forms.LinkLabel
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.grpJPGSettings = New System.Windows.Forms.GroupBox
		Me.cmbQualityLevel = New System.Windows.Forms.ComboBox
		Me.trbQuality = New System.Windows.Forms.TrackBar
		Me.lblQuality = New System.Windows.Forms.Label
		Me.cmdOk = New System.Windows.Forms.Button
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.lnkHelp = New System.Windows.Forms.LinkLabel
		Me.grpJPGSettings.SuspendLayout()
		CType(Me.trbQuality, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'grpJPGSettings
		'
		Me.grpJPGSettings.Controls.Add(Me.cmbQualityLevel)
		Me.grpJPGSettings.Controls.Add(Me.trbQuality)
		Me.grpJPGSettings.Controls.Add(Me.lblQuality)
		Me.grpJPGSettings.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.grpJPGSettings.Location = New System.Drawing.Point(8, 8)
		Me.grpJPGSettings.Name = "grpJPGSettings"
		Me.grpJPGSettings.Size = New System.Drawing.Size(248, 112)
		Me.grpJPGSettings.TabIndex = 0
		Me.grpJPGSettings.TabStop = False
		Me.grpJPGSettings.Text = "JPG Settings"
		'
		'cmbQualityLevel
		'
		Me.cmbQualityLevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbQualityLevel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbQualityLevel.Items.AddRange(New Object() {"Low", "Medium", "High", "Maximum"})
		Me.cmbQualityLevel.Location = New System.Drawing.Point(72, 23)
		Me.cmbQualityLevel.Name = "cmbQualityLevel"
		Me.cmbQualityLevel.Size = New System.Drawing.Size(160, 21)
		Me.cmbQualityLevel.TabIndex = 2
		'
		'trbQuality
		'
		Me.trbQuality.AutoSize = False
		Me.trbQuality.LargeChange = 1
		Me.trbQuality.Location = New System.Drawing.Point(67, 56)
		Me.trbQuality.Name = "trbQuality"
		Me.trbQuality.Size = New System.Drawing.Size(170, 16)
		Me.trbQuality.TabIndex = 1
		Me.trbQuality.Value = 5
		'
		'lblQuality
		'
		Me.lblQuality.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblQuality.Location = New System.Drawing.Point(8, 24)
		Me.lblQuality.Name = "lblQuality"
		Me.lblQuality.Size = New System.Drawing.Size(56, 16)
		Me.lblQuality.TabIndex = 0
		Me.lblQuality.Text = "Quality:"
		'
		'cmdOk
		'
		Me.cmdOk.Location = New System.Drawing.Point(192, 128)
		Me.cmdOk.Name = "cmdOk"
		Me.cmdOk.Size = New System.Drawing.Size(64, 24)
		Me.cmdOk.TabIndex = 1
		Me.cmdOk.Text = "&Ok"
		'
		'cmdCancel
		'
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.Location = New System.Drawing.Point(120, 128)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.Size = New System.Drawing.Size(64, 24)
		Me.cmdCancel.TabIndex = 2
		Me.cmdCancel.Text = "&Cancel"
		'
		'lnkHelp
		'
		Me.lnkHelp.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lnkHelp.Location = New System.Drawing.Point(8, 133)
		Me.lnkHelp.Name = "lnkHelp"
		Me.lnkHelp.Size = New System.Drawing.Size(40, 16)
		Me.lnkHelp.TabIndex = 4
		Me.lnkHelp.TabStop = True
		Me.lnkHelp.Text = "Help!"
		'
		'frmConvertSettings
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
		Me.CancelButton = Me.cmdCancel
		Me.ClientSize = New System.Drawing.Size(264, 159)
		Me.Controls.Add(Me.lnkHelp)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.cmdOk)
		Me.Controls.Add(Me.grpJPGSettings)
		Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmConvertSettings"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Convert Settings"
		Me.grpJPGSettings.ResumeLayout(False)
		CType(Me.trbQuality, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub

End Class
