Partial Public Class frmRegister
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
    Friend WithEvents lblHeaderSubtext As System.Windows.Forms.Label
    Friend WithEvents cmdRegister As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdBuyNow As System.Windows.Forms.Button
    Friend WithEvents lnkHelp As System.Windows.Forms.LinkLabel
    Friend WithEvents txtLicenseName As System.Windows.Forms.TextBox
    Friend WithEvents grpLicenseInformation As System.Windows.Forms.GroupBox
    Friend WithEvents imgHeaderIcon As System.Windows.Forms.PictureBox
    Friend WithEvents lblLicenseCode As System.Windows.Forms.Label
    Friend WithEvents txtLicenseCode As System.Windows.Forms.TextBox
    Friend WithEvents lblLicenseName As System.Windows.Forms.Label
    Friend WithEvents imgHeaderBackground As System.Windows.Forms.PictureBox
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmRegister))
        Me.txtLicenseName = New System.Windows.Forms.TextBox
        Me.grpLicenseInformation = New System.Windows.Forms.GroupBox
        Me.lblLicenseCode = New System.Windows.Forms.Label
        Me.txtLicenseCode = New System.Windows.Forms.TextBox
        Me.lblLicenseName = New System.Windows.Forms.Label
        Me.lblHeaderSubtext = New System.Windows.Forms.Label
        Me.lblHeader = New System.Windows.Forms.Label
        Me.imgHeaderIcon = New System.Windows.Forms.PictureBox
        Me.imgHeaderBackground = New System.Windows.Forms.PictureBox
        Me.cmdRegister = New System.Windows.Forms.Button
        Me.cmdBuyNow = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.lnkHelp = New System.Windows.Forms.LinkLabel
        Me.grpLicenseInformation.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtLicenseName
        '
        Me.txtLicenseName.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLicenseName.Location = New System.Drawing.Point(120, 24)
        Me.txtLicenseName.Name = "txtLicenseName"
        Me.txtLicenseName.Size = New System.Drawing.Size(216, 23)
        Me.txtLicenseName.TabIndex = 2
        Me.txtLicenseName.Text = ""
        '
        'grpLicenseInformation
        '
        Me.grpLicenseInformation.Controls.Add(Me.lblLicenseCode)
        Me.grpLicenseInformation.Controls.Add(Me.txtLicenseCode)
        Me.grpLicenseInformation.Controls.Add(Me.lblLicenseName)
        Me.grpLicenseInformation.Controls.Add(Me.txtLicenseName)
        Me.grpLicenseInformation.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpLicenseInformation.ForeColor = System.Drawing.Color.Navy
        Me.grpLicenseInformation.Location = New System.Drawing.Point(8, 56)
        Me.grpLicenseInformation.Name = "grpLicenseInformation"
        Me.grpLicenseInformation.Size = New System.Drawing.Size(346, 85)
        Me.grpLicenseInformation.TabIndex = 2
        Me.grpLicenseInformation.TabStop = False
        Me.grpLicenseInformation.Text = "License Information"
        '
        'lblLicenseCode
        '
        Me.lblLicenseCode.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLicenseCode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLicenseCode.Location = New System.Drawing.Point(8, 54)
        Me.lblLicenseCode.Name = "lblLicenseCode"
        Me.lblLicenseCode.Size = New System.Drawing.Size(104, 16)
        Me.lblLicenseCode.TabIndex = 1
        Me.lblLicenseCode.Text = "License Code:"
        '
        'txtLicenseCode
        '
        Me.txtLicenseCode.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLicenseCode.Location = New System.Drawing.Point(120, 52)
        Me.txtLicenseCode.Name = "txtLicenseCode"
        Me.txtLicenseCode.Size = New System.Drawing.Size(216, 23)
        Me.txtLicenseCode.TabIndex = 3
        Me.txtLicenseCode.Text = ""
        '
        'lblLicenseName
        '
        Me.lblLicenseName.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLicenseName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLicenseName.Location = New System.Drawing.Point(8, 26)
        Me.lblLicenseName.Name = "lblLicenseName"
        Me.lblLicenseName.Size = New System.Drawing.Size(104, 16)
        Me.lblLicenseName.TabIndex = 0
        Me.lblLicenseName.Text = "License Name:"
        '
        'lblHeaderSubtext
        '
        Me.lblHeaderSubtext.BackColor = System.Drawing.Color.White
        Me.lblHeaderSubtext.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeaderSubtext.Location = New System.Drawing.Point(80, 24)
        Me.lblHeaderSubtext.Name = "lblHeaderSubtext"
        Me.lblHeaderSubtext.Size = New System.Drawing.Size(280, 16)
        Me.lblHeaderSubtext.TabIndex = 1
        Me.lblHeaderSubtext.Text = "Please, fill in the required information..."
        '
        'lblHeader
        '
        Me.lblHeader.BackColor = System.Drawing.Color.White
        Me.lblHeader.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(48, 8)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(320, 16)
        Me.lblHeader.TabIndex = 0
        Me.lblHeader.Text = "Registration Information"
        '
        'imgHeaderIcon
        '
        Me.imgHeaderIcon.BackColor = System.Drawing.Color.White
        Me.imgHeaderIcon.Image = CType(resources.GetObject("imgHeaderIcon.Image"), System.Drawing.Image)
        Me.imgHeaderIcon.Location = New System.Drawing.Point(10, 9)
        Me.imgHeaderIcon.Name = "imgHeaderIcon"
        Me.imgHeaderIcon.Size = New System.Drawing.Size(30, 30)
        Me.imgHeaderIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgHeaderIcon.TabIndex = 38
        Me.imgHeaderIcon.TabStop = False
        '
        'imgHeaderBackground
        '
        Me.imgHeaderBackground.BackColor = System.Drawing.Color.White
        Me.imgHeaderBackground.Location = New System.Drawing.Point(0, 0)
        Me.imgHeaderBackground.Name = "imgHeaderBackground"
        Me.imgHeaderBackground.Size = New System.Drawing.Size(416, 48)
        Me.imgHeaderBackground.TabIndex = 37
        Me.imgHeaderBackground.TabStop = False
        '
        'cmdRegister
        '
        Me.cmdRegister.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRegister.Location = New System.Drawing.Point(272, 152)
        Me.cmdRegister.Name = "cmdRegister"
        Me.cmdRegister.Size = New System.Drawing.Size(80, 28)
        Me.cmdRegister.TabIndex = 5
        Me.cmdRegister.Text = "&Register"
        '
        'cmdBuyNow
        '
        Me.cmdBuyNow.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBuyNow.Location = New System.Drawing.Point(168, 152)
        Me.cmdBuyNow.Name = "cmdBuyNow"
        Me.cmdBuyNow.Size = New System.Drawing.Size(96, 28)
        Me.cmdBuyNow.TabIndex = 4
        Me.cmdBuyNow.Text = "&Buy Now!"
        '
        'cmdClose
        '
        Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdClose.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.Location = New System.Drawing.Point(80, 152)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(80, 28)
        Me.cmdClose.TabIndex = 3
        Me.cmdClose.Text = "&Close"
        '
        'lnkHelp
        '
        Me.lnkHelp.Location = New System.Drawing.Point(8, 157)
        Me.lnkHelp.Name = "lnkHelp"
        Me.lnkHelp.Size = New System.Drawing.Size(40, 16)
        Me.lnkHelp.TabIndex = 39
        Me.lnkHelp.TabStop = True
        Me.lnkHelp.Text = "Help!"
        '
        'frmRegister
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 16)
        Me.CancelButton = Me.cmdClose
        Me.ClientSize = New System.Drawing.Size(362, 188)
        Me.Controls.Add(Me.lnkHelp)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdBuyNow)
        Me.Controls.Add(Me.cmdRegister)
        Me.Controls.Add(Me.lblHeaderSubtext)
        Me.Controls.Add(Me.lblHeader)
        Me.Controls.Add(Me.imgHeaderIcon)
        Me.Controls.Add(Me.imgHeaderBackground)
        Me.Controls.Add(Me.grpLicenseInformation)
        Me.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRegister"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Register"
        Me.grpLicenseInformation.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
