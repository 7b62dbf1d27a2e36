Partial Public Class Watermark

    Partial Private Class SettingsDialog
        Inherits System.Windows.Forms.Form

        'Form overrides dispose to clean up the component list.
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
                ' The preview holds the watermark file open until it is let go.
                If Not imgWatermark.Image Is Nothing Then imgWatermark.Image.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub

        'Required by the Windows Form Designer
        Private components As System.ComponentModel.IContainer

        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
        Friend WithEvents cmdApply As System.Windows.Forms.Button
        Friend WithEvents cmdCancel As System.Windows.Forms.Button
        Friend WithEvents lblPreview As System.Windows.Forms.Label
        Friend WithEvents imgWatermark As System.Windows.Forms.PictureBox
        Friend WithEvents cmdDefault As System.Windows.Forms.Button
        Friend WithEvents txtChooseWatermark As System.Windows.Forms.TextBox
        Friend WithEvents cmdChooseTransparancyColor As System.Windows.Forms.Button
        Friend WithEvents cmdChooseWatermark As System.Windows.Forms.Button
        Friend WithEvents cmbWatermarkLocation As System.Windows.Forms.ComboBox
        Friend WithEvents lblChooseWatermark As System.Windows.Forms.Label
        Friend WithEvents nrOppacity As System.Windows.Forms.NumericUpDown
        Friend WithEvents lblTransparancyColor As System.Windows.Forms.Label
        Friend WithEvents lblOppacity As System.Windows.Forms.Label
        Friend WithEvents ColorDialog As System.Windows.Forms.ColorDialog
        Friend WithEvents lblTransparancyAndOppacity As System.Windows.Forms.Label
        Friend WithEvents lblWatermarkLocation As System.Windows.Forms.Label
        Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog

        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
            Me.lblPreview = New System.Windows.Forms.Label()
            Me.cmdApply = New System.Windows.Forms.Button()
            Me.cmdDefault = New System.Windows.Forms.Button()
            Me.cmdCancel = New System.Windows.Forms.Button()
            Me.imgWatermark = New System.Windows.Forms.PictureBox()
            Me.txtChooseWatermark = New System.Windows.Forms.TextBox()
            Me.cmdChooseWatermark = New System.Windows.Forms.Button()
            Me.cmdChooseTransparancyColor = New System.Windows.Forms.Button()
            Me.cmbWatermarkLocation = New System.Windows.Forms.ComboBox()
            Me.lblChooseWatermark = New System.Windows.Forms.Label()
            Me.lblTransparancyAndOppacity = New System.Windows.Forms.Label()
            Me.nrOppacity = New System.Windows.Forms.NumericUpDown()
            Me.lblTransparancyColor = New System.Windows.Forms.Label()
            Me.lblOppacity = New System.Windows.Forms.Label()
            Me.lblWatermarkLocation = New System.Windows.Forms.Label()
            Me.ColorDialog = New System.Windows.Forms.ColorDialog()
            Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
            CType(Me.nrOppacity, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'lblPreview
            '
            Me.lblPreview.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblPreview.Location = New System.Drawing.Point(8, 8)
            Me.lblPreview.Name = "lblPreview"
            Me.lblPreview.Size = New System.Drawing.Size(160, 16)
            Me.lblPreview.TabIndex = 8
            Me.lblPreview.Text = "Watermark Image:"
            '
            'cmdApply
            '
            Me.cmdApply.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.cmdApply.Location = New System.Drawing.Point(368, 184)
            Me.cmdApply.Name = "cmdApply"
            Me.cmdApply.Size = New System.Drawing.Size(64, 24)
            Me.cmdApply.TabIndex = 9
            Me.cmdApply.Text = "Apply"
            '
            'cmdDefault
            '
            Me.cmdDefault.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.cmdDefault.Location = New System.Drawing.Point(8, 184)
            Me.cmdDefault.Name = "cmdDefault"
            Me.cmdDefault.Size = New System.Drawing.Size(64, 24)
            Me.cmdDefault.TabIndex = 12
            Me.cmdDefault.Text = "Default"
            '
            'cmdCancel
            '
            Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.cmdCancel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.cmdCancel.Location = New System.Drawing.Point(296, 184)
            Me.cmdCancel.Name = "cmdCancel"
            Me.cmdCancel.Size = New System.Drawing.Size(64, 24)
            Me.cmdCancel.TabIndex = 13
            Me.cmdCancel.Text = "Cancel"
            '
            'imgWatermark
            '
            Me.imgWatermark.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.imgWatermark.Location = New System.Drawing.Point(8, 32)
            Me.imgWatermark.Name = "imgWatermark"
            Me.imgWatermark.Size = New System.Drawing.Size(168, 141)
            Me.imgWatermark.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
            Me.imgWatermark.TabIndex = 14
            Me.imgWatermark.TabStop = False
            '
            'txtChooseWatermark
            '
            Me.txtChooseWatermark.BackColor = System.Drawing.SystemColors.Control
            Me.txtChooseWatermark.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.txtChooseWatermark.Location = New System.Drawing.Point(184, 32)
            Me.txtChooseWatermark.Name = "txtChooseWatermark"
            Me.txtChooseWatermark.Size = New System.Drawing.Size(216, 20)
            Me.txtChooseWatermark.TabIndex = 15
            Me.txtChooseWatermark.Text = ""
            '
            'cmdChooseWatermark
            '
            Me.cmdChooseWatermark.Location = New System.Drawing.Point(408, 32)
            Me.cmdChooseWatermark.Name = "cmdChooseWatermark"
            Me.cmdChooseWatermark.Size = New System.Drawing.Size(24, 20)
            Me.cmdChooseWatermark.TabIndex = 16
            Me.cmdChooseWatermark.Text = "..."
            '
            'cmdChooseTransparancyColor
            '
            Me.cmdChooseTransparancyColor.BackColor = System.Drawing.Color.Magenta
            Me.cmdChooseTransparancyColor.Location = New System.Drawing.Point(232, 88)
            Me.cmdChooseTransparancyColor.Name = "cmdChooseTransparancyColor"
            Me.cmdChooseTransparancyColor.Size = New System.Drawing.Size(64, 24)
            Me.cmdChooseTransparancyColor.TabIndex = 17
            '
            'cmbWatermarkLocation
            '
            Me.cmbWatermarkLocation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.cmbWatermarkLocation.Items.AddRange(New Object() {"Top, Left", "Top, Center", "Top, Right", "Center, Left", "Center, Center", "Center, Right", "Bottom, Left", "Bottom, Center", "Bottom, Right"})
            Me.cmbWatermarkLocation.Location = New System.Drawing.Point(184, 152)
            Me.cmbWatermarkLocation.Name = "cmbWatermarkLocation"
            Me.cmbWatermarkLocation.Size = New System.Drawing.Size(248, 21)
            Me.cmbWatermarkLocation.TabIndex = 19
            '
            'lblChooseWatermark
            '
            Me.lblChooseWatermark.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblChooseWatermark.Location = New System.Drawing.Point(184, 8)
            Me.lblChooseWatermark.Name = "lblChooseWatermark"
            Me.lblChooseWatermark.Size = New System.Drawing.Size(160, 16)
            Me.lblChooseWatermark.TabIndex = 21
            Me.lblChooseWatermark.Text = "Choose a Watermark:"
            '
            'lblTransparancyAndOppacity
            '
            Me.lblTransparancyAndOppacity.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblTransparancyAndOppacity.Location = New System.Drawing.Point(184, 64)
            Me.lblTransparancyAndOppacity.Name = "lblTransparancyAndOppacity"
            Me.lblTransparancyAndOppacity.Size = New System.Drawing.Size(240, 16)
            Me.lblTransparancyAndOppacity.TabIndex = 22
            Me.lblTransparancyAndOppacity.Text = "Transparancy Color and Oppacity:"
            '
            'nrOppacity
            '
            Me.nrOppacity.Location = New System.Drawing.Point(391, 91)
            Me.nrOppacity.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
            Me.nrOppacity.Name = "nrOppacity"
            Me.nrOppacity.Size = New System.Drawing.Size(40, 20)
            Me.nrOppacity.TabIndex = 23
            Me.nrOppacity.Value = New Decimal(New Integer() {128, 0, 0, 0})
            '
            'lblTransparancyColor
            '
            Me.lblTransparancyColor.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblTransparancyColor.Location = New System.Drawing.Point(184, 96)
            Me.lblTransparancyColor.Name = "lblTransparancyColor"
            Me.lblTransparancyColor.Size = New System.Drawing.Size(48, 16)
            Me.lblTransparancyColor.TabIndex = 25
            Me.lblTransparancyColor.Text = "Color:"
            '
            'lblOppacity
            '
            Me.lblOppacity.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblOppacity.Location = New System.Drawing.Point(320, 96)
            Me.lblOppacity.Name = "lblOppacity"
            Me.lblOppacity.Size = New System.Drawing.Size(64, 16)
            Me.lblOppacity.TabIndex = 26
            Me.lblOppacity.Text = "Oppacity:"
            '
            'lblWatermarkLocation
            '
            Me.lblWatermarkLocation.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblWatermarkLocation.Location = New System.Drawing.Point(184, 128)
            Me.lblWatermarkLocation.Name = "lblWatermarkLocation"
            Me.lblWatermarkLocation.Size = New System.Drawing.Size(240, 16)
            Me.lblWatermarkLocation.TabIndex = 27
            Me.lblWatermarkLocation.Text = "Watermark Location:"
            '
            'OpenFileDialog
            '
            Me.OpenFileDialog.Filter = "Image Files|*.bmp;*.jpg;*.jpe;*.gif;*.tif;*.png|Bitmap Files|*.bmp|JPEG Files|*.jp" & _
            "g;*.jpe|GIF Files|*.gif|TIFF Files|*.tif|PNG Files|*.png|All Files|*.*"
            Me.OpenFileDialog.Multiselect = True
            Me.OpenFileDialog.Title = "Open Image File"
            '
            'WatermarkSettings
            '
            Me.CancelButton = Me.cmdCancel
            Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
            Me.ClientSize = New System.Drawing.Size(440, 215)
            Me.Controls.Add(Me.lblWatermarkLocation)
            Me.Controls.Add(Me.lblOppacity)
            Me.Controls.Add(Me.lblTransparancyColor)
            Me.Controls.Add(Me.nrOppacity)
            Me.Controls.Add(Me.lblTransparancyAndOppacity)
            Me.Controls.Add(Me.lblChooseWatermark)
            Me.Controls.Add(Me.cmbWatermarkLocation)
            Me.Controls.Add(Me.cmdChooseTransparancyColor)
            Me.Controls.Add(Me.cmdChooseWatermark)
            Me.Controls.Add(Me.txtChooseWatermark)
            Me.Controls.Add(Me.imgWatermark)
            Me.Controls.Add(Me.cmdCancel)
            Me.Controls.Add(Me.cmdDefault)
            Me.Controls.Add(Me.cmdApply)
            Me.Controls.Add(Me.lblPreview)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
            Me.Icon = New System.Drawing.Icon(System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream("Image_Converter_and_Resizer.Program Icon.ico"))
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.Name = "WatermarkSettings"
            Me.ShowInTaskbar = False
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
            Me.Text = "Watermark - Settings"
            CType(Me.nrOppacity, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub

    End Class
End Class
