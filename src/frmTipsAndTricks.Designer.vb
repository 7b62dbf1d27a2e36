<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTipsAndTricks
#Region " Windows Form Designer generated code "

	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(disposing)
	End Sub

	Private components As System.ComponentModel.IContainer

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmTipsAndTricks))
		Me.lblHeaderSubtext = New System.Windows.Forms.Label
		Me.lblHeader = New System.Windows.Forms.Label
		Me.imgHeaderIcon = New System.Windows.Forms.PictureBox
		Me.imgHeaderBackground = New System.Windows.Forms.PictureBox
		Me.txtTip = New System.Windows.Forms.TextBox
		Me.cmdClose = New System.Windows.Forms.Button
		Me.cmdNext = New System.Windows.Forms.Button
		Me.cmdPrevious = New System.Windows.Forms.Button
		Me.SuspendLayout()
		'
		'lblHeaderSubtext
		'
		Me.lblHeaderSubtext.BackColor = System.Drawing.Color.White
		Me.lblHeaderSubtext.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblHeaderSubtext.Location = New System.Drawing.Point(81, 24)
		Me.lblHeaderSubtext.Name = "lblHeaderSubtext"
		Me.lblHeaderSubtext.Size = New System.Drawing.Size(288, 16)
		Me.lblHeaderSubtext.TabIndex = 28
		Me.lblHeaderSubtext.Text = "Did you know that..."
		'
		'lblHeader
		'
		Me.lblHeader.BackColor = System.Drawing.Color.White
		Me.lblHeader.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblHeader.Location = New System.Drawing.Point(48, 8)
		Me.lblHeader.Name = "lblHeader"
		Me.lblHeader.Size = New System.Drawing.Size(320, 16)
		Me.lblHeader.TabIndex = 27
		Me.lblHeader.Text = "Tips and Tricks"
		'
		'imgHeaderIcon
		'
		Me.imgHeaderIcon.BackColor = System.Drawing.Color.White
		Me.imgHeaderIcon.Image = CType(resources.GetObject("imgHeaderIcon.Image"), System.Drawing.Image)
		Me.imgHeaderIcon.Location = New System.Drawing.Point(10, 7)
		Me.imgHeaderIcon.Name = "imgHeaderIcon"
		Me.imgHeaderIcon.Size = New System.Drawing.Size(34, 34)
		Me.imgHeaderIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.imgHeaderIcon.TabIndex = 30
		Me.imgHeaderIcon.TabStop = False
		'
		'imgHeaderBackground
		'
		Me.imgHeaderBackground.BackColor = System.Drawing.Color.White
		Me.imgHeaderBackground.Location = New System.Drawing.Point(0, 0)
		Me.imgHeaderBackground.Name = "imgHeaderBackground"
		Me.imgHeaderBackground.Size = New System.Drawing.Size(384, 48)
		Me.imgHeaderBackground.TabIndex = 29
		Me.imgHeaderBackground.TabStop = False
		'
		'txtTip
		'
		Me.txtTip.BackColor = System.Drawing.SystemColors.Window
		Me.txtTip.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTip.Location = New System.Drawing.Point(8, 56)
		Me.txtTip.Multiline = True
		Me.txtTip.Name = "txtTip"
		Me.txtTip.ReadOnly = True
		Me.txtTip.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTip.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtTip.Size = New System.Drawing.Size(304, 120)
		Me.txtTip.TabIndex = 31
		Me.txtTip.Text = ""
		'
		'cmdClose
		'
		Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdClose.Location = New System.Drawing.Point(8, 184)
		Me.cmdClose.Name = "cmdClose"
		Me.cmdClose.Size = New System.Drawing.Size(72, 28)
		Me.cmdClose.TabIndex = 32
		Me.cmdClose.Text = "&Close"
		'
		'cmdNext
		'
		Me.cmdNext.Location = New System.Drawing.Point(232, 184)
		Me.cmdNext.Name = "cmdNext"
		Me.cmdNext.Size = New System.Drawing.Size(80, 28)
		Me.cmdNext.TabIndex = 33
		Me.cmdNext.Text = "&Next"
		'
		'cmdPrevious
		'
		Me.cmdPrevious.Location = New System.Drawing.Point(144, 184)
		Me.cmdPrevious.Name = "cmdPrevious"
		Me.cmdPrevious.Size = New System.Drawing.Size(80, 28)
		Me.cmdPrevious.TabIndex = 34
		Me.cmdPrevious.Text = "&Previous"
		'
		'frmTipsAndTricks
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(7, 16)
		Me.CancelButton = Me.cmdClose
		Me.ClientSize = New System.Drawing.Size(320, 219)
		Me.Controls.Add(Me.cmdClose)
		Me.Controls.Add(Me.txtTip)
		Me.Controls.Add(Me.lblHeaderSubtext)
		Me.Controls.Add(Me.lblHeader)
		Me.Controls.Add(Me.imgHeaderIcon)
		Me.Controls.Add(Me.imgHeaderBackground)
		Me.Controls.Add(Me.cmdPrevious)
		Me.Controls.Add(Me.cmdNext)
		Me.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmTipsAndTricks"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Tips and Tricks"
		Me.ResumeLayout(False)

	End Sub

#End Region
	Friend WithEvents lblHeaderSubtext As System.Windows.Forms.Label
	Friend WithEvents lblHeader As System.Windows.Forms.Label
	Friend WithEvents imgHeaderIcon As System.Windows.Forms.PictureBox
	Friend WithEvents cmdClose As System.Windows.Forms.Button
	Friend WithEvents cmdNext As System.Windows.Forms.Button
	Friend WithEvents txtTip As System.Windows.Forms.TextBox
	Friend WithEvents cmdPrevious As System.Windows.Forms.Button
	Friend WithEvents imgHeaderBackground As System.Windows.Forms.PictureBox
End Class
