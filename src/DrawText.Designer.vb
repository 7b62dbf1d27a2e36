Partial Public Class DrawText

    Partial Private Class SettingsDialog
        Inherits System.Windows.Forms.Form

        Protected Overloads Overrides Sub Dispose( _
           ByVal disposing As Boolean)
            If disposing Then
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)
        End Sub

        'Required by the Windows Form Designer
        Private components As System.ComponentModel.IContainer

        Friend WithEvents cmdApply As System.Windows.Forms.Button
        Friend WithEvents cmdDefault As System.Windows.Forms.Button
        Friend WithEvents cmdCancel As System.Windows.Forms.Button
        Friend WithEvents ColorDialog As System.Windows.Forms.ColorDialog
        Friend WithEvents FontDialog As System.Windows.Forms.FontDialog
        Friend WithEvents lblAddText As System.Windows.Forms.Label
        Friend WithEvents txtText As System.Windows.Forms.TextBox
        Friend WithEvents cmdFont As System.Windows.Forms.Button
        Friend WithEvents cmdFontColor As System.Windows.Forms.Button
        Friend WithEvents lblTextPosition As System.Windows.Forms.Label
        Friend WithEvents txtX As System.Windows.Forms.TextBox
        Friend WithEvents lblX As System.Windows.Forms.Label
        Friend WithEvents lblY As System.Windows.Forms.Label
        Friend WithEvents txtY As System.Windows.Forms.TextBox
        Friend WithEvents lblAdditionalSettings As System.Windows.Forms.Label

        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer. 
        'Do not modify it using the code editor.
        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
            Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Image_Converter_and_Resizer.DrawText.SettingsDialog))
            Me.lblAddText = New System.Windows.Forms.Label
            Me.cmdApply = New System.Windows.Forms.Button
            Me.cmdDefault = New System.Windows.Forms.Button
            Me.cmdCancel = New System.Windows.Forms.Button
            Me.ColorDialog = New System.Windows.Forms.ColorDialog
            Me.FontDialog = New System.Windows.Forms.FontDialog
            Me.txtText = New System.Windows.Forms.TextBox
            Me.cmdFont = New System.Windows.Forms.Button
            Me.cmdFontColor = New System.Windows.Forms.Button
            Me.lblTextPosition = New System.Windows.Forms.Label
            Me.txtX = New System.Windows.Forms.TextBox
            Me.lblX = New System.Windows.Forms.Label
            Me.lblY = New System.Windows.Forms.Label
            Me.txtY = New System.Windows.Forms.TextBox
            Me.lblAdditionalSettings = New System.Windows.Forms.Label
            Me.SuspendLayout()
            '
            'lblAddText
            '
            Me.lblAddText.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblAddText.Location = New System.Drawing.Point(8, 8)
            Me.lblAddText.Name = "lblAddText"
            Me.lblAddText.Size = New System.Drawing.Size(160, 16)
            Me.lblAddText.TabIndex = 8
            Me.lblAddText.Text = "Add the following text:"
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
            'txtText
            '
            Me.txtText.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtText.Location = New System.Drawing.Point(8, 30)
            Me.txtText.Name = "txtText"
            Me.txtText.Size = New System.Drawing.Size(422, 21)
            Me.txtText.TabIndex = 14
            Me.txtText.Text = "[Text-Here]"
            '
            'cmdFont
            '
            Me.cmdFont.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.cmdFont.Location = New System.Drawing.Point(8, 144)
            Me.cmdFont.Name = "cmdFont"
            Me.cmdFont.Size = New System.Drawing.Size(112, 24)
            Me.cmdFont.TabIndex = 16
            Me.cmdFont.Text = "Font"
            '
            'cmdFontColor
            '
            Me.cmdFontColor.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.cmdFontColor.ForeColor = System.Drawing.Color.Navy
            Me.cmdFontColor.Location = New System.Drawing.Point(128, 144)
            Me.cmdFontColor.Name = "cmdFontColor"
            Me.cmdFontColor.Size = New System.Drawing.Size(112, 24)
            Me.cmdFontColor.TabIndex = 17
            Me.cmdFontColor.Text = "Font Color"
            '
            'lblTextPosition
            '
            Me.lblTextPosition.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblTextPosition.Location = New System.Drawing.Point(8, 64)
            Me.lblTextPosition.Name = "lblTextPosition"
            Me.lblTextPosition.Size = New System.Drawing.Size(160, 16)
            Me.lblTextPosition.TabIndex = 18
            Me.lblTextPosition.Text = "Text Position:"
            '
            'txtX
            '
            Me.txtX.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtX.Location = New System.Drawing.Point(32, 88)
            Me.txtX.Name = "txtX"
            Me.txtX.Size = New System.Drawing.Size(56, 21)
            Me.txtX.TabIndex = 19
            Me.txtX.Text = "10"
            '
            'lblX
            '
            Me.lblX.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblX.Location = New System.Drawing.Point(8, 91)
            Me.lblX.Name = "lblX"
            Me.lblX.Size = New System.Drawing.Size(16, 16)
            Me.lblX.TabIndex = 20
            Me.lblX.Text = "X:"
            '
            'lblY
            '
            Me.lblY.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblY.Location = New System.Drawing.Point(96, 92)
            Me.lblY.Name = "lblY"
            Me.lblY.Size = New System.Drawing.Size(16, 16)
            Me.lblY.TabIndex = 21
            Me.lblY.Text = "Y:"
            '
            'txtY
            '
            Me.txtY.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtY.Location = New System.Drawing.Point(120, 88)
            Me.txtY.Name = "txtY"
            Me.txtY.Size = New System.Drawing.Size(56, 21)
            Me.txtY.TabIndex = 22
            Me.txtY.Text = "10"
            '
            'lblAdditionalSettings
            '
            Me.lblAdditionalSettings.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblAdditionalSettings.Location = New System.Drawing.Point(8, 120)
            Me.lblAdditionalSettings.Name = "lblAdditionalSettings"
            Me.lblAdditionalSettings.Size = New System.Drawing.Size(224, 16)
            Me.lblAdditionalSettings.TabIndex = 23
            Me.lblAdditionalSettings.Text = "Additional settings:"
            '
            'SettingsDialog
            '
            Me.CancelButton = Me.cmdCancel
            Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
            Me.ClientSize = New System.Drawing.Size(440, 215)
            Me.Controls.Add(Me.lblAdditionalSettings)
            Me.Controls.Add(Me.txtY)
            Me.Controls.Add(Me.lblY)
            Me.Controls.Add(Me.lblX)
            Me.Controls.Add(Me.txtX)
            Me.Controls.Add(Me.lblTextPosition)
            Me.Controls.Add(Me.cmdFontColor)
            Me.Controls.Add(Me.cmdFont)
            Me.Controls.Add(Me.txtText)
            Me.Controls.Add(Me.cmdCancel)
            Me.Controls.Add(Me.cmdDefault)
            Me.Controls.Add(Me.cmdApply)
            Me.Controls.Add(Me.lblAddText)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
            Me.Icon = New System.Drawing.Icon(System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream("Image_Converter_and_Resizer.Program Icon.ico"))
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.Name = "SettingsDialog"
            Me.ShowInTaskbar = False
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
            Me.Text = "Draw Text - Settings"
            Me.ResumeLayout(False)

        End Sub

    End Class

End Class
