Option Strict On
Option Explicit On 

Partial Class frmPreview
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

	Friend WithEvents imgOriginal As System.Windows.Forms.PictureBox
	Friend WithEvents imgPreview As System.Windows.Forms.PictureBox
	Friend WithEvents Splitter As System.Windows.Forms.Splitter
	Friend WithEvents pnlOriginal As Image_Converter_and_Resizer.ScrollPanel
	Friend WithEvents pnlPreview As Image_Converter_and_Resizer.ScrollPanel
	Friend WithEvents pnlProgress As System.Windows.Forms.Panel
	Friend WithEvents lblProgress As System.Windows.Forms.Label

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.pnlOriginal = New Image_Converter_and_Resizer.ScrollPanel
        Me.imgOriginal = New System.Windows.Forms.PictureBox
        Me.pnlPreview = New Image_Converter_and_Resizer.ScrollPanel
        Me.imgPreview = New System.Windows.Forms.PictureBox
        Me.Splitter = New System.Windows.Forms.Splitter
        Me.pnlProgress = New System.Windows.Forms.Panel
        Me.lblProgress = New System.Windows.Forms.Label
        Me.pnlOriginal.SuspendLayout()
        Me.pnlPreview.SuspendLayout()
        Me.pnlProgress.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlOriginal
        '
        Me.pnlOriginal.AutoScroll = True
        Me.pnlOriginal.BackColor = System.Drawing.SystemColors.Control
        Me.pnlOriginal.Controls.Add(Me.imgOriginal)
        Me.pnlOriginal.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlOriginal.Location = New System.Drawing.Point(0, 0)
        Me.pnlOriginal.Name = "pnlOriginal"
        Me.pnlOriginal.Size = New System.Drawing.Size(300, 389)
        Me.pnlOriginal.TabIndex = 0
        '
        'imgOriginal
        '
        Me.imgOriginal.BackColor = System.Drawing.Color.Transparent
        Me.imgOriginal.Location = New System.Drawing.Point(0, 0)
        Me.imgOriginal.Name = "imgOriginal"
        Me.imgOriginal.Size = New System.Drawing.Size(32, 32)
        Me.imgOriginal.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgOriginal.TabIndex = 1
        Me.imgOriginal.TabStop = False
        '
        'pnlPreview
        '
        Me.pnlPreview.AutoScroll = True
        Me.pnlPreview.BackColor = System.Drawing.SystemColors.Control
        Me.pnlPreview.Controls.Add(Me.imgPreview)
        Me.pnlPreview.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlPreview.Location = New System.Drawing.Point(303, 0)
        Me.pnlPreview.Name = "pnlPreview"
        Me.pnlPreview.Size = New System.Drawing.Size(300, 389)
        Me.pnlPreview.TabIndex = 1
        '
        'imgPreview
        '
        Me.imgPreview.BackColor = System.Drawing.Color.Transparent
        Me.imgPreview.Location = New System.Drawing.Point(0, 0)
        Me.imgPreview.Name = "imgPreview"
        Me.imgPreview.Size = New System.Drawing.Size(32, 32)
        Me.imgPreview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgPreview.TabIndex = 2
        Me.imgPreview.TabStop = False
        '
        'Splitter
        '
        Me.Splitter.Location = New System.Drawing.Point(300, 0)
        Me.Splitter.Name = "Splitter"
        Me.Splitter.Size = New System.Drawing.Size(3, 389)
        Me.Splitter.TabIndex = 4
        Me.Splitter.TabStop = False
        '
        'pnlProgress
        '
        Me.pnlProgress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlProgress.BackColor = System.Drawing.SystemColors.ControlText
        Me.pnlProgress.Controls.Add(Me.lblProgress)
        Me.pnlProgress.Location = New System.Drawing.Point(0, 373)
        Me.pnlProgress.Name = "pnlProgress"
        Me.pnlProgress.Size = New System.Drawing.Size(603, 16)
        Me.pnlProgress.TabIndex = 5
        '
        'lblProgress
        '
        Me.lblProgress.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProgress.ForeColor = System.Drawing.Color.White
        Me.lblProgress.Location = New System.Drawing.Point(0, 1)
        Me.lblProgress.Name = "lblProgress"
        Me.lblProgress.Size = New System.Drawing.Size(128, 23)
        Me.lblProgress.TabIndex = 0
        Me.lblProgress.Text = "Generating Preview..."
        '
        'frmPreview
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(603, 389)
        Me.Controls.Add(Me.pnlProgress)
        Me.Controls.Add(Me.pnlPreview)
        Me.Controls.Add(Me.Splitter)
        Me.Controls.Add(Me.pnlOriginal)
        Me.KeyPreview = True
        Me.Name = "frmPreview"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Preview (Original vs. Modified)"
        Me.pnlOriginal.ResumeLayout(False)
        Me.pnlPreview.ResumeLayout(False)
        Me.pnlProgress.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
