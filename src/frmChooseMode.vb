''' <summary>
''' Shown by Loader.Main when the program starts without arguments. SelectedMode stays "" when the
''' window is closed without a choice, which ends the program.
''' </summary>
Public Class frmChooseMode
    Inherits System.Windows.Forms.Form

    Public SelectedMode As String = ""

    Friend WithEvents lblChooseMode As System.Windows.Forms.Label
    Friend WithEvents cmdEasyMode As System.Windows.Forms.Button
    Friend WithEvents cmdAdvancedMode As System.Windows.Forms.Button

    Public Sub New()
        MyBase.New()
        Me.lblChooseMode = New System.Windows.Forms.Label
        Me.cmdEasyMode = New System.Windows.Forms.Button
        Me.cmdAdvancedMode = New System.Windows.Forms.Button
        Me.lblChooseMode.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChooseMode.Location = New System.Drawing.Point(12, 12)
        Me.lblChooseMode.Size = New System.Drawing.Size(300, 16)
        Me.lblChooseMode.Text = "How would you like to work?"
        Me.cmdEasyMode.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEasyMode.Location = New System.Drawing.Point(12, 40)
        Me.cmdEasyMode.Size = New System.Drawing.Size(146, 48)
        Me.cmdEasyMode.Text = "&Easy Mode" & vbCrLf & "(step by step)"
        Me.cmdAdvancedMode.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdvancedMode.Location = New System.Drawing.Point(166, 40)
        Me.cmdAdvancedMode.Size = New System.Drawing.Size(146, 48)
        Me.cmdAdvancedMode.Text = "&Advanced Mode" & vbCrLf & "(all settings)"
        Me.ClientSize = New System.Drawing.Size(324, 100)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblChooseMode, Me.cmdEasyMode, Me.cmdAdvancedMode})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Image Converter & Resizer"
        Me.Icon = New System.Drawing.Icon(System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream("Image_Converter_and_Resizer.Program Icon.ico"))
    End Sub

    Private Sub cmdEasyMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEasyMode.Click
        SelectedMode = "Easy"
        Me.Close()
    End Sub

    Private Sub cmdAdvancedMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdvancedMode.Click
        SelectedMode = "Advanced"
        Me.Close()
    End Sub
End Class
