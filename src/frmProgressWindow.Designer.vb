Partial Public Class frmProgressWindow
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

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
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents prbTotalProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents prbCurrentImage As System.Windows.Forms.ProgressBar
    Friend WithEvents lblCurrentImage As System.Windows.Forms.Label
    Friend WithEvents lblCurrentImageHeading As System.Windows.Forms.Label
    Friend WithEvents lblTotalProgress As System.Windows.Forms.Label
    Friend WithEvents imgHeaderBackground As System.Windows.Forms.PictureBox
    Friend WithEvents imgHeaderIcon As System.Windows.Forms.PictureBox
    Friend WithEvents cmdHide As System.Windows.Forms.Button
    Friend WithEvents FocusButton As System.Windows.Forms.Button
    Friend WithEvents lblUsesLeft As System.Windows.Forms.Label
    Friend WithEvents lblHeaderSubtext As System.Windows.Forms.Label
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents pnlOperationComplete As System.Windows.Forms.Panel
    Friend WithEvents lnkCloseApplication As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkCreateNewList As System.Windows.Forms.LinkLabel
    Friend WithEvents lblWwyltd As System.Windows.Forms.Label
    Friend WithEvents lblOperationComplete As System.Windows.Forms.Label
    Friend WithEvents NotifyIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents lnkMoreInfo As System.Windows.Forms.LinkLabel
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmProgressWindow))
        Me.lblCurrentImageHeading = New System.Windows.Forms.Label
        Me.lblCurrentImage = New System.Windows.Forms.Label
        Me.prbCurrentImage = New System.Windows.Forms.ProgressBar
        Me.prbTotalProgress = New System.Windows.Forms.ProgressBar
        Me.lblTotalProgress = New System.Windows.Forms.Label
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.imgHeaderBackground = New System.Windows.Forms.PictureBox
        Me.imgHeaderIcon = New System.Windows.Forms.PictureBox
        Me.cmdHide = New System.Windows.Forms.Button
        Me.lblHeaderSubtext = New System.Windows.Forms.Label
        Me.lblHeader = New System.Windows.Forms.Label
        Me.FocusButton = New System.Windows.Forms.Button
        Me.lblUsesLeft = New System.Windows.Forms.Label
        Me.pnlOperationComplete = New System.Windows.Forms.Panel
        Me.lnkCloseApplication = New System.Windows.Forms.LinkLabel
        Me.lnkCreateNewList = New System.Windows.Forms.LinkLabel
        Me.lblWwyltd = New System.Windows.Forms.Label
        Me.lblOperationComplete = New System.Windows.Forms.Label
        Me.NotifyIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.lnkMoreInfo = New System.Windows.Forms.LinkLabel
        Me.pnlOperationComplete.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblCurrentImageHeading
        '
        Me.lblCurrentImageHeading.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentImageHeading.Location = New System.Drawing.Point(8, 56)
        Me.lblCurrentImageHeading.Name = "lblCurrentImageHeading"
        Me.lblCurrentImageHeading.Size = New System.Drawing.Size(128, 16)
        Me.lblCurrentImageHeading.TabIndex = 0
        Me.lblCurrentImageHeading.Text = "Current Image:"
        '
        'lblCurrentImage
        '
        Me.lblCurrentImage.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentImage.Location = New System.Drawing.Point(128, 56)
        Me.lblCurrentImage.Name = "lblCurrentImage"
        Me.lblCurrentImage.Size = New System.Drawing.Size(240, 16)
        Me.lblCurrentImage.TabIndex = 1
        Me.lblCurrentImage.Text = "Unknown"
        '
        'prbCurrentImage
        '
        Me.prbCurrentImage.Location = New System.Drawing.Point(8, 80)
        Me.prbCurrentImage.Maximum = 80
        Me.prbCurrentImage.Name = "prbCurrentImage"
        Me.prbCurrentImage.Size = New System.Drawing.Size(360, 16)
        Me.prbCurrentImage.TabIndex = 2
        '
        'prbTotalProgress
        '
        Me.prbTotalProgress.Location = New System.Drawing.Point(8, 136)
        Me.prbTotalProgress.Name = "prbTotalProgress"
        Me.prbTotalProgress.Size = New System.Drawing.Size(360, 16)
        Me.prbTotalProgress.TabIndex = 4
        '
        'lblTotalProgress
        '
        Me.lblTotalProgress.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalProgress.Location = New System.Drawing.Point(8, 112)
        Me.lblTotalProgress.Name = "lblTotalProgress"
        Me.lblTotalProgress.Size = New System.Drawing.Size(120, 16)
        Me.lblTotalProgress.TabIndex = 3
        Me.lblTotalProgress.Text = "Total Progress:"
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(296, 168)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(72, 28)
        Me.cmdCancel.TabIndex = 7
        Me.cmdCancel.Text = "&Cancel"
        '
        'imgHeaderBackground
        '
        Me.imgHeaderBackground.BackColor = System.Drawing.Color.White
        Me.imgHeaderBackground.Location = New System.Drawing.Point(0, 0)
        Me.imgHeaderBackground.Name = "imgHeaderBackground"
        Me.imgHeaderBackground.Size = New System.Drawing.Size(384, 48)
        Me.imgHeaderBackground.TabIndex = 25
        Me.imgHeaderBackground.TabStop = False
        '
        'imgHeaderIcon
        '
        Me.imgHeaderIcon.BackColor = System.Drawing.Color.White
        Me.imgHeaderIcon.Image = CType(resources.GetObject("imgHeaderIcon.Image"), System.Drawing.Image)
        Me.imgHeaderIcon.Location = New System.Drawing.Point(10, 9)
        Me.imgHeaderIcon.Name = "imgHeaderIcon"
        Me.imgHeaderIcon.Size = New System.Drawing.Size(32, 32)
        Me.imgHeaderIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgHeaderIcon.TabIndex = 26
        Me.imgHeaderIcon.TabStop = False
        '
        'cmdHide
        '
        Me.cmdHide.Location = New System.Drawing.Point(216, 168)
        Me.cmdHide.Name = "cmdHide"
        Me.cmdHide.Size = New System.Drawing.Size(72, 28)
        Me.cmdHide.TabIndex = 6
        Me.cmdHide.Text = "&Hide"
        '
        'lblHeaderSubtext
        '
        Me.lblHeaderSubtext.BackColor = System.Drawing.Color.White
        Me.lblHeaderSubtext.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeaderSubtext.Location = New System.Drawing.Point(97, 24)
        Me.lblHeaderSubtext.Name = "lblHeaderSubtext"
        Me.lblHeaderSubtext.Size = New System.Drawing.Size(246, 16)
        Me.lblHeaderSubtext.TabIndex = 9
        Me.lblHeaderSubtext.Text = "Your images are being processed..."
        '
        'lblHeader
        '
        Me.lblHeader.BackColor = System.Drawing.Color.White
        Me.lblHeader.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(48, 8)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(320, 16)
        Me.lblHeader.TabIndex = 8
        Me.lblHeader.Text = "Processing Images..."
        '
        'FocusButton
        '
        Me.FocusButton.Location = New System.Drawing.Point(120, 312)
        Me.FocusButton.Name = "FocusButton"
        Me.FocusButton.Size = New System.Drawing.Size(152, 28)
        Me.FocusButton.TabIndex = 5
        Me.FocusButton.Text = "Focus"
        Me.FocusButton.Visible = False
        '
        'lblUsesLeft
        '
        Me.lblUsesLeft.BackColor = System.Drawing.Color.Black
        Me.lblUsesLeft.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblUsesLeft.Location = New System.Drawing.Point(0, 204)
        Me.lblUsesLeft.Name = "lblUsesLeft"
        Me.lblUsesLeft.Size = New System.Drawing.Size(384, 24)
        Me.lblUsesLeft.TabIndex = 27
        Me.lblUsesLeft.Text = "You have ?? uses left in your Trial Period."
        Me.lblUsesLeft.Visible = False
        '
        'pnlOperationComplete
        '
        Me.pnlOperationComplete.BackColor = System.Drawing.SystemColors.Control
        Me.pnlOperationComplete.Controls.Add(Me.lnkCloseApplication)
        Me.pnlOperationComplete.Controls.Add(Me.lnkCreateNewList)
        Me.pnlOperationComplete.Controls.Add(Me.lblWwyltd)
        Me.pnlOperationComplete.Controls.Add(Me.lblOperationComplete)
        Me.pnlOperationComplete.Location = New System.Drawing.Point(8, 56)
        Me.pnlOperationComplete.Name = "pnlOperationComplete"
        Me.pnlOperationComplete.Size = New System.Drawing.Size(360, 104)
        Me.pnlOperationComplete.TabIndex = 30
        Me.pnlOperationComplete.Visible = False
        '
        'lnkCloseApplication
        '
        Me.lnkCloseApplication.Location = New System.Drawing.Point(24, 64)
        Me.lnkCloseApplication.Name = "lnkCloseApplication"
        Me.lnkCloseApplication.Size = New System.Drawing.Size(248, 16)
        Me.lnkCloseApplication.TabIndex = 4
        Me.lnkCloseApplication.TabStop = True
        Me.lnkCloseApplication.Text = "» Close Image Converter && Resizer"
        '
        'lnkCreateNewList
        '
        Me.lnkCreateNewList.Location = New System.Drawing.Point(24, 40)
        Me.lnkCreateNewList.Name = "lnkCreateNewList"
        Me.lnkCreateNewList.Size = New System.Drawing.Size(136, 16)
        Me.lnkCreateNewList.TabIndex = 2
        Me.lnkCreateNewList.TabStop = True
        Me.lnkCreateNewList.Text = "» Create a new list"
        '
        'lblWwyltd
        '
        Me.lblWwyltd.Location = New System.Drawing.Point(0, 16)
        Me.lblWwyltd.Name = "lblWwyltd"
        Me.lblWwyltd.Size = New System.Drawing.Size(192, 16)
        Me.lblWwyltd.TabIndex = 1
        Me.lblWwyltd.Text = "What would you like to do?"
        '
        'lblOperationComplete
        '
        Me.lblOperationComplete.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOperationComplete.Location = New System.Drawing.Point(0, 0)
        Me.lblOperationComplete.Name = "lblOperationComplete"
        Me.lblOperationComplete.Size = New System.Drawing.Size(160, 16)
        Me.lblOperationComplete.TabIndex = 0
        Me.lblOperationComplete.Text = "Operation Complete!"
        '
        'NotifyIcon
        '
        Me.NotifyIcon.Text = "Image Converter &&& Resizer"
        '
        'lnkMoreInfo
        '
        Me.lnkMoreInfo.BackColor = System.Drawing.Color.Black
        Me.lnkMoreInfo.ForeColor = System.Drawing.Color.White
        Me.lnkMoreInfo.LinkColor = System.Drawing.Color.White
        Me.lnkMoreInfo.Location = New System.Drawing.Point(283, 204)
        Me.lnkMoreInfo.Name = "lnkMoreInfo"
        Me.lnkMoreInfo.Size = New System.Drawing.Size(88, 16)
        Me.lnkMoreInfo.TabIndex = 31
        Me.lnkMoreInfo.TabStop = True
        Me.lnkMoreInfo.Text = "More Info »"
        Me.lnkMoreInfo.Visible = False
        Me.lnkMoreInfo.VisitedLinkColor = System.Drawing.Color.White
        '
        'frmProgressWindow
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 16)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(377, 204)
        Me.Controls.Add(Me.lnkMoreInfo)
        Me.Controls.Add(Me.pnlOperationComplete)
        Me.Controls.Add(Me.lblUsesLeft)
        Me.Controls.Add(Me.FocusButton)
        Me.Controls.Add(Me.cmdHide)
        Me.Controls.Add(Me.lblHeaderSubtext)
        Me.Controls.Add(Me.lblHeader)
        Me.Controls.Add(Me.imgHeaderIcon)
        Me.Controls.Add(Me.imgHeaderBackground)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.lblTotalProgress)
        Me.Controls.Add(Me.prbTotalProgress)
        Me.Controls.Add(Me.prbCurrentImage)
        Me.Controls.Add(Me.lblCurrentImage)
        Me.Controls.Add(Me.lblCurrentImageHeading)
        Me.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmProgressWindow"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Image Converter & Resizer"
        Me.pnlOperationComplete.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
