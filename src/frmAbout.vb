Public Class frmAbout
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lnkWebsite As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdClose As System.Windows.Forms.Button

    Public Sub New()
        MyBase.New()
        Me.lblName = New System.Windows.Forms.Label
        Me.lblVersion = New System.Windows.Forms.Label
        Me.lnkWebsite = New System.Windows.Forms.LinkLabel
        Me.cmdClose = New System.Windows.Forms.Button
        Me.lblName.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(12, 12)
        Me.lblName.Size = New System.Drawing.Size(260, 18)
        Me.lblName.Text = "Image Converter && Resizer"
        Me.lblVersion.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.Location = New System.Drawing.Point(12, 36)
        Me.lblVersion.Size = New System.Drawing.Size(260, 16)
        Me.lblVersion.Text = "Version: 1.2"
        Me.lnkWebsite.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkWebsite.Location = New System.Drawing.Point(12, 58)
        Me.lnkWebsite.Size = New System.Drawing.Size(260, 16)
        Me.lnkWebsite.Text = "http://www.velsator.com"
        Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdClose.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.Location = New System.Drawing.Point(196, 84)
        Me.cmdClose.Size = New System.Drawing.Size(76, 24)
        Me.cmdClose.Text = "&Close"
        Me.CancelButton = Me.cmdClose
        Me.ClientSize = New System.Drawing.Size(284, 116)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblName, Me.lblVersion, Me.lnkWebsite, Me.cmdClose})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About Image Converter & Resizer"
        Me.Icon = New System.Drawing.Icon(System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream("Image_Converter_and_Resizer.Program Icon.ico"))
    End Sub

    Private Sub lnkWebsite_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lnkWebsite.LinkClicked
        ' A failure to start the browser is ignored and the form stays open.
        On Error Resume Next
        Process.Start(lnkWebsite.Text)
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
