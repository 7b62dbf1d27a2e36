<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWelcome
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmWelcome))
        Me.lblWelcome = New System.Windows.Forms.Label
        Me.imgBackground = New System.Windows.Forms.PictureBox
        Me.imgHeaderIcon = New System.Windows.Forms.PictureBox
        Me.cmdStartProgram = New System.Windows.Forms.Button
        Me.RichTextBox = New System.Windows.Forms.RichTextBox
        Me.lnkStartQuickTour = New System.Windows.Forms.LinkLabel
        Me.lnkWebsite = New System.Windows.Forms.LinkLabel
        Me.SuspendLayout()
        '
        'lblWelcome
        '
        Me.lblWelcome.AutoSize = True
        Me.lblWelcome.BackColor = System.Drawing.Color.White
        Me.lblWelcome.Font = New System.Drawing.Font("Comic Sans MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWelcome.ForeColor = System.Drawing.Color.Navy
        Me.lblWelcome.Location = New System.Drawing.Point(48, 9)
        Me.lblWelcome.Name = "lblWelcome"
        Me.lblWelcome.Size = New System.Drawing.Size(94, 30)
        Me.lblWelcome.TabIndex = 27
        Me.lblWelcome.Text = "Welcome!"
        '
        'imgBackground
        '
        Me.imgBackground.BackColor = System.Drawing.Color.White
        Me.imgBackground.Location = New System.Drawing.Point(0, 0)
        Me.imgBackground.Name = "imgBackground"
        Me.imgBackground.Size = New System.Drawing.Size(448, 216)
        Me.imgBackground.TabIndex = 29
        Me.imgBackground.TabStop = False
        '
        'imgHeaderIcon
        '
        Me.imgHeaderIcon.BackColor = System.Drawing.Color.White
        Me.imgHeaderIcon.Image = CType(resources.GetObject("imgHeaderIcon.Image"), System.Drawing.Image)
        Me.imgHeaderIcon.Location = New System.Drawing.Point(8, 8)
        Me.imgHeaderIcon.Name = "imgHeaderIcon"
        Me.imgHeaderIcon.Size = New System.Drawing.Size(32, 32)
        Me.imgHeaderIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgHeaderIcon.TabIndex = 30
        Me.imgHeaderIcon.TabStop = False
        '
        'cmdStartProgram
        '
        Me.cmdStartProgram.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStartProgram.Location = New System.Drawing.Point(320, 226)
        Me.cmdStartProgram.Name = "cmdStartProgram"
        Me.cmdStartProgram.Size = New System.Drawing.Size(120, 32)
        Me.cmdStartProgram.TabIndex = 33
        Me.cmdStartProgram.Text = "&Start Program"
        '
        'RichTextBox
        '
        Me.RichTextBox.BackColor = System.Drawing.Color.White
        Me.RichTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox.Location = New System.Drawing.Point(6, 56)
        Me.RichTextBox.Name = "RichTextBox"
        Me.RichTextBox.ReadOnly = True
        Me.RichTextBox.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.RichTextBox.Size = New System.Drawing.Size(435, 120)
        Me.RichTextBox.TabIndex = 34
        Me.RichTextBox.Text = ""
        '
        'lnkStartQuickTour
        '
        Me.lnkStartQuickTour.BackColor = System.Drawing.Color.White
        Me.lnkStartQuickTour.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkStartQuickTour.Location = New System.Drawing.Point(156, 181)
        Me.lnkStartQuickTour.Name = "lnkStartQuickTour"
        Me.lnkStartQuickTour.Size = New System.Drawing.Size(136, 16)
        Me.lnkStartQuickTour.TabIndex = 35
        Me.lnkStartQuickTour.TabStop = True
        Me.lnkStartQuickTour.Text = "Start Quick-Tour"
        '
        'lnkWebsite
        '
        Me.lnkWebsite.BackColor = System.Drawing.SystemColors.Control
        Me.lnkWebsite.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkWebsite.LinkColor = System.Drawing.Color.Gray
        Me.lnkWebsite.Location = New System.Drawing.Point(8, 234)
        Me.lnkWebsite.Name = "lnkWebsite"
        Me.lnkWebsite.Size = New System.Drawing.Size(144, 16)
        Me.lnkWebsite.TabIndex = 36
        Me.lnkWebsite.TabStop = True
        Me.lnkWebsite.Text = "http://www.velsator.com"
        '
        'frmWelcome
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(448, 266)
        Me.Controls.Add(Me.lnkWebsite)
        Me.Controls.Add(Me.lnkStartQuickTour)
        Me.Controls.Add(Me.RichTextBox)
        Me.Controls.Add(Me.cmdStartProgram)
        Me.Controls.Add(Me.lblWelcome)
        Me.Controls.Add(Me.imgHeaderIcon)
        Me.Controls.Add(Me.imgBackground)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWelcome"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Image Converter & Resizer"
        Me.ResumeLayout(False)

    End Sub

#End Region

    Friend WithEvents lnkWebsite As System.Windows.Forms.LinkLabel
    Friend WithEvents RichTextBox As System.Windows.Forms.RichTextBox
    Friend WithEvents lnkStartQuickTour As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdStartProgram As System.Windows.Forms.Button
    Friend WithEvents lblWelcome As System.Windows.Forms.Label
    Friend WithEvents imgBackground As System.Windows.Forms.PictureBox
    Friend WithEvents imgHeaderIcon As System.Windows.Forms.PictureBox

End Class
