Partial Class frmResizeSettings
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
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents chkConstrainProportions As System.Windows.Forms.CheckBox
    Friend WithEvents chkResampleImage As System.Windows.Forms.CheckBox
    Friend WithEvents cmbResampleMethod As System.Windows.Forms.ComboBox
    Friend WithEvents hlpResampleImage As System.Windows.Forms.LinkLabel
    Friend WithEvents grpResizeSettings As System.Windows.Forms.GroupBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.grpResizeSettings = New System.Windows.Forms.GroupBox
        Me.cmbResampleMethod = New System.Windows.Forms.ComboBox
        Me.chkResampleImage = New System.Windows.Forms.CheckBox
        Me.chkConstrainProportions = New System.Windows.Forms.CheckBox
        Me.hlpResampleImage = New System.Windows.Forms.LinkLabel
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOk = New System.Windows.Forms.Button
        Me.grpResizeSettings.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpResizeSettings
        '
        Me.grpResizeSettings.Controls.Add(Me.cmbResampleMethod)
        Me.grpResizeSettings.Controls.Add(Me.chkResampleImage)
        Me.grpResizeSettings.Controls.Add(Me.chkConstrainProportions)
        Me.grpResizeSettings.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpResizeSettings.Location = New System.Drawing.Point(8, 8)
        Me.grpResizeSettings.Name = "grpResizeSettings"
        Me.grpResizeSettings.Size = New System.Drawing.Size(248, 112)
        Me.grpResizeSettings.TabIndex = 0
        Me.grpResizeSettings.TabStop = False
        Me.grpResizeSettings.Text = "Settings"
        '
        'cmbResampleMethod
        '
        Me.cmbResampleMethod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResampleMethod.Enabled = False
        Me.cmbResampleMethod.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbResampleMethod.Items.AddRange(New Object() {"Bicubic", "Bicubic (High Quality)", "Bilinear", "Bilinear (High Quality)", "Nearest Neighbour"})
        Me.cmbResampleMethod.Location = New System.Drawing.Point(26, 72)
        Me.cmbResampleMethod.Name = "cmbResampleMethod"
        Me.cmbResampleMethod.Size = New System.Drawing.Size(150, 21)
        Me.cmbResampleMethod.TabIndex = 2
        '
        'chkResampleImage
        '
        Me.chkResampleImage.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkResampleImage.Location = New System.Drawing.Point(8, 48)
        Me.chkResampleImage.Name = "chkResampleImage"
        Me.chkResampleImage.Size = New System.Drawing.Size(128, 24)
        Me.chkResampleImage.TabIndex = 1
        Me.chkResampleImage.Text = "Resample Image:"
        '
        'chkConstrainProportions
        '
        Me.chkConstrainProportions.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkConstrainProportions.Location = New System.Drawing.Point(8, 24)
        Me.chkConstrainProportions.Name = "chkConstrainProportions"
        Me.chkConstrainProportions.Size = New System.Drawing.Size(224, 24)
        Me.chkConstrainProportions.TabIndex = 0
        Me.chkConstrainProportions.Text = "Constrain Proportions"
        '
        'hlpResampleImage
        '
        Me.hlpResampleImage.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hlpResampleImage.Location = New System.Drawing.Point(8, 133)
        Me.hlpResampleImage.Name = "hlpResampleImage"
        Me.hlpResampleImage.Size = New System.Drawing.Size(40, 16)
        Me.hlpResampleImage.TabIndex = 3
        Me.hlpResampleImage.TabStop = True
        Me.hlpResampleImage.Text = "Help!"
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(120, 128)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(64, 24)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "&Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(192, 128)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(64, 24)
        Me.cmdOk.TabIndex = 3
        Me.cmdOk.Text = "&Ok"
        '
        'frmResizeSettings
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(264, 159)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.grpResizeSettings)
        Me.Controls.Add(Me.hlpResampleImage)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmResizeSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Resize Settings"
        Me.grpResizeSettings.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
