''' <summary>
''' Lists the files or images that could not be added or processed. Callers fill lstErrors before
''' showing it.
''' </summary>
Public Class frmError
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblErrors As System.Windows.Forms.Label
    Friend WithEvents lstErrors As System.Windows.Forms.ListBox
    Friend WithEvents cmdClose As System.Windows.Forms.Button

    Public Sub New()
        MyBase.New()
        Me.lblErrors = New System.Windows.Forms.Label
        Me.lstErrors = New System.Windows.Forms.ListBox
        Me.cmdClose = New System.Windows.Forms.Button
        Me.lblErrors.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblErrors.Location = New System.Drawing.Point(8, 8)
        Me.lblErrors.Size = New System.Drawing.Size(416, 16)
        Me.lblErrors.Text = "The following errors occurred:"
        Me.lstErrors.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstErrors.HorizontalScrollbar = True
        Me.lstErrors.Location = New System.Drawing.Point(8, 28)
        Me.lstErrors.Size = New System.Drawing.Size(416, 160)
        Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdClose.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.Location = New System.Drawing.Point(344, 196)
        Me.cmdClose.Size = New System.Drawing.Size(80, 24)
        Me.cmdClose.Text = "&Close"
        Me.CancelButton = Me.cmdClose
        Me.ClientSize = New System.Drawing.Size(432, 228)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblErrors, Me.lstErrors, Me.cmdClose})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Errors"
        Me.Icon = New System.Drawing.Icon(System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream("Image_Converter_and_Resizer.Program Icon.ico"))
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
