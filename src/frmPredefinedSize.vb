''' <summary>
''' Offers common pixel sizes for the Resize panel. Ok writes the chosen size into the main
''' window's boxes, whose TextChanged handlers save it to the selected images.
''' </summary>
Public Class frmPredefinedSize
    Inherits System.Windows.Forms.Form

    Private MainWindowRef As frmAdvancedMode

    Friend WithEvents lstSizes As System.Windows.Forms.ListBox
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button

    Public Sub New(ByVal objMainWindow As frmAdvancedMode)
        MyBase.New()
        MainWindowRef = objMainWindow
        Me.lstSizes = New System.Windows.Forms.ListBox
        Me.cmdOk = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.lstSizes.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstSizes.Items.AddRange(New Object() {"160x120", "320x240", "640x480", "800x600", "1024x768", "1280x960", "1280x1024", "1600x1200", "1920x1080", "2048x1536"})
        Me.lstSizes.Location = New System.Drawing.Point(8, 8)
        Me.lstSizes.Size = New System.Drawing.Size(200, 160)
        Me.lstSizes.SelectedIndex = 2
        Me.cmdOk.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOk.Location = New System.Drawing.Point(56, 176)
        Me.cmdOk.Size = New System.Drawing.Size(72, 24)
        Me.cmdOk.Text = "&Ok"
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.Location = New System.Drawing.Point(136, 176)
        Me.cmdCancel.Size = New System.Drawing.Size(72, 24)
        Me.cmdCancel.Text = "&Cancel"
        Me.AcceptButton = Me.cmdOk
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(216, 208)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lstSizes, Me.cmdOk, Me.cmdCancel})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select Predefined Size"
        Me.Icon = New System.Drawing.Icon(System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream("Image_Converter_and_Resizer.Program Icon.ico"))
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click, lstSizes.DoubleClick
        Dim Size() As String = Split(CStr(lstSizes.SelectedItem), "x")
        MainWindowRef.cmbUnits.SelectedIndex = 0 'Pixels
        MainWindowRef.txtWidth.Text = Size(0)
        MainWindowRef.txtHeight.Text = Size(1)
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
End Class
