Option Strict On
Option Explicit On 

Partial Public Class AdjustRGB

    Partial Private Class SettingsDialog

        Friend WithEvents cmdApply As System.Windows.Forms.Button
        Friend WithEvents cmdDefault As System.Windows.Forms.Button
        Friend WithEvents cmdCancel As System.Windows.Forms.Button
        Friend WithEvents ColorDialog As System.Windows.Forms.ColorDialog
        Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
        Friend WithEvents lblSpecify As System.Windows.Forms.Label
        Friend WithEvents pnlColorPreview As System.Windows.Forms.Panel
        Friend WithEvents trbRed As System.Windows.Forms.TrackBar
        Friend WithEvents trbGreen As System.Windows.Forms.TrackBar
        Friend WithEvents trbBlue As System.Windows.Forms.TrackBar
        Friend WithEvents lblRed As System.Windows.Forms.Label
        Friend WithEvents lblGreen As System.Windows.Forms.Label
        Friend WithEvents lblBlue As System.Windows.Forms.Label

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
        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
            Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(AdjustRGB.SettingsDialog))
            Me.pnlColorPreview = New System.Windows.Forms.Panel()
            Me.lblSpecify = New System.Windows.Forms.Label()
            Me.cmdApply = New System.Windows.Forms.Button()
            Me.cmdDefault = New System.Windows.Forms.Button()
            Me.cmdCancel = New System.Windows.Forms.Button()
            Me.ColorDialog = New System.Windows.Forms.ColorDialog()
            Me.FontDialog1 = New System.Windows.Forms.FontDialog()
            Me.trbRed = New System.Windows.Forms.TrackBar()
            Me.trbGreen = New System.Windows.Forms.TrackBar()
            Me.trbBlue = New System.Windows.Forms.TrackBar()
            Me.lblRed = New System.Windows.Forms.Label()
            Me.lblGreen = New System.Windows.Forms.Label()
            Me.lblBlue = New System.Windows.Forms.Label()
            CType(Me.trbRed, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.trbGreen, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.trbBlue, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'pnlColorPreview
            '
            Me.pnlColorPreview.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.pnlColorPreview.Location = New System.Drawing.Point(256, 8)
            Me.pnlColorPreview.Name = "pnlColorPreview"
            Me.pnlColorPreview.Size = New System.Drawing.Size(64, 16)
            Me.pnlColorPreview.TabIndex = 7
            Me.pnlColorPreview.BackColor = System.Drawing.Color.Black
            '
            'lblSpecify
            '
            Me.lblSpecify.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblSpecify.Location = New System.Drawing.Point(8, 8)
            Me.lblSpecify.Name = "lblSpecify"
            Me.lblSpecify.Size = New System.Drawing.Size(208, 16)
            Me.lblSpecify.TabIndex = 8
            Me.lblSpecify.Text = "Adjust RGB Values:"
            '
            'cmdApply
            '
            Me.cmdApply.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.cmdApply.Location = New System.Drawing.Point(256, 160)
            Me.cmdApply.Name = "cmdApply"
            Me.cmdApply.Size = New System.Drawing.Size(64, 24)
            Me.cmdApply.TabIndex = 9
            Me.cmdApply.Text = "Apply"
            '
            'cmdDefault
            '
            Me.cmdDefault.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.cmdDefault.Location = New System.Drawing.Point(8, 160)
            Me.cmdDefault.Name = "cmdDefault"
            Me.cmdDefault.Size = New System.Drawing.Size(64, 24)
            Me.cmdDefault.TabIndex = 12
            Me.cmdDefault.Text = "Default"
            '
            'cmdCancel
            '
            Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.cmdCancel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.cmdCancel.Location = New System.Drawing.Point(184, 160)
            Me.cmdCancel.Name = "cmdCancel"
            Me.cmdCancel.Size = New System.Drawing.Size(64, 24)
            Me.cmdCancel.TabIndex = 13
            Me.cmdCancel.Text = "Cancel"
            '
            'trbRed
            '
            Me.trbRed.BackColor = System.Drawing.SystemColors.Control
            Me.trbRed.Location = New System.Drawing.Point(72, 32)
            Me.trbRed.Maximum = 255
            Me.trbRed.Minimum = -255
            Me.trbRed.Name = "trbRed"
            Me.trbRed.Size = New System.Drawing.Size(256, 42)
            Me.trbRed.TabIndex = 14
            Me.trbRed.TickFrequency = 30
            '
            'trbGreen
            '
            Me.trbGreen.Location = New System.Drawing.Point(72, 72)
            Me.trbGreen.Maximum = 255
            Me.trbGreen.Minimum = -255
            Me.trbGreen.Name = "trbGreen"
            Me.trbGreen.Size = New System.Drawing.Size(256, 42)
            Me.trbGreen.TabIndex = 15
            Me.trbGreen.TickFrequency = 30
            '
            'trbBlue
            '
            Me.trbBlue.Location = New System.Drawing.Point(72, 112)
            Me.trbBlue.Maximum = 255
            Me.trbBlue.Minimum = -255
            Me.trbBlue.Name = "trbBlue"
            Me.trbBlue.Size = New System.Drawing.Size(256, 42)
            Me.trbBlue.TabIndex = 16
            Me.trbBlue.TickFrequency = 30
            '
            'lblRed
            '
            Me.lblRed.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblRed.ForeColor = System.Drawing.Color.Red
            Me.lblRed.Location = New System.Drawing.Point(8, 35)
            Me.lblRed.Name = "lblRed"
            Me.lblRed.Size = New System.Drawing.Size(40, 16)
            Me.lblRed.TabIndex = 17
            Me.lblRed.Text = "Red"
            '
            'lblGreen
            '
            Me.lblGreen.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblGreen.ForeColor = System.Drawing.Color.Green
            Me.lblGreen.Location = New System.Drawing.Point(8, 75)
            Me.lblGreen.Name = "lblGreen"
            Me.lblGreen.Size = New System.Drawing.Size(56, 16)
            Me.lblGreen.TabIndex = 18
            Me.lblGreen.Text = "Green"
            '
            'lblBlue
            '
            Me.lblBlue.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblBlue.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
            Me.lblBlue.Location = New System.Drawing.Point(8, 115)
            Me.lblBlue.Name = "lblBlue"
            Me.lblBlue.Size = New System.Drawing.Size(40, 16)
            Me.lblBlue.TabIndex = 19
            Me.lblBlue.Text = "Blue"
            '
            'SettingsDialog
            '
            Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
            Me.CancelButton = Me.cmdCancel
            Me.ClientSize = New System.Drawing.Size(329, 192)
            Me.Controls.Add(Me.lblBlue)
            Me.Controls.Add(Me.lblGreen)
            Me.Controls.Add(Me.lblRed)
            Me.Controls.Add(Me.trbBlue)
            Me.Controls.Add(Me.trbGreen)
            Me.Controls.Add(Me.trbRed)
            Me.Controls.Add(Me.cmdCancel)
            Me.Controls.Add(Me.cmdDefault)
            Me.Controls.Add(Me.cmdApply)
            Me.Controls.Add(Me.lblSpecify)
            Me.Controls.Add(Me.pnlColorPreview)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
            Me.Icon = New System.Drawing.Icon(System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream("Image_Converter_and_Resizer.Program Icon.ico"))
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.Name = "SettingsDialog"
            Me.ShowInTaskbar = False
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
            Me.Text = "Adjust RGB - Settings"
            CType(Me.trbRed, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.trbGreen, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.trbBlue, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub

    End Class

End Class
