''' <summary>
''' Shown by Loader.Main when the program starts without arguments. SelectedMode stays "" when the
''' window is closed without a choice, which ends the program.
''' </summary>
Public Class frmChooseMode
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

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
    Friend WithEvents lblChooseMode As System.Windows.Forms.Label
    Friend WithEvents cmdEasyMode As System.Windows.Forms.Button
    Friend WithEvents cmdAdvancedMode As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblChooseMode = New System.Windows.Forms.Label
        Me.cmdEasyMode = New System.Windows.Forms.Button
        Me.cmdAdvancedMode = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblChooseMode
        '
        Me.lblChooseMode.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChooseMode.Location = New System.Drawing.Point(12, 12)
        Me.lblChooseMode.Name = "lblChooseMode"
        Me.lblChooseMode.Size = New System.Drawing.Size(300, 16)
        Me.lblChooseMode.TabIndex = 0
        Me.lblChooseMode.Text = "How would you like to work?"
        '
        'cmdEasyMode
        '
        Me.cmdEasyMode.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEasyMode.Location = New System.Drawing.Point(12, 40)
        Me.cmdEasyMode.Name = "cmdEasyMode"
        Me.cmdEasyMode.Size = New System.Drawing.Size(146, 48)
        Me.cmdEasyMode.TabIndex = 1
        Me.cmdEasyMode.Text = "&Easy Mode" & vbCrLf & "(step by step)"
        '
        'cmdAdvancedMode
        '
        Me.cmdAdvancedMode.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdvancedMode.Location = New System.Drawing.Point(166, 40)
        Me.cmdAdvancedMode.Name = "cmdAdvancedMode"
        Me.cmdAdvancedMode.Size = New System.Drawing.Size(146, 48)
        Me.cmdAdvancedMode.TabIndex = 2
        Me.cmdAdvancedMode.Text = "&Advanced Mode" & vbCrLf & "(all settings)"
        '
        'frmChooseMode
        '
        Me.ClientSize = New System.Drawing.Size(324, 100)
        Me.Controls.Add(Me.cmdAdvancedMode)
        Me.Controls.Add(Me.cmdEasyMode)
        Me.Controls.Add(Me.lblChooseMode)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = New System.Drawing.Icon(System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream("Image_Converter_and_Resizer.Program Icon.ico"))
        Me.MaximizeBox = False
        Me.Name = "frmChooseMode"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Image Converter & Resizer"
        Me.ResumeLayout(False)

    End Sub

#End Region

    Public SelectedMode As String = ""

    Private Sub cmdEasyMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEasyMode.Click
        SelectedMode = "Easy"
        Me.Close()
    End Sub

    Private Sub cmdAdvancedMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdvancedMode.Click
        SelectedMode = "Advanced"
        Me.Close()
    End Sub
End Class
