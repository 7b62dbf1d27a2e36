''' <summary>
''' Shows one help page: a Content\*.htm file beside the program or an mk:@MSITStore: page of the
''' compiled help manual.
''' </summary>
Public Class frmHelp
    Inherits System.Windows.Forms.Form

    Friend WithEvents WebBrowser As System.Windows.Forms.WebBrowser
    Private Address As String

    Public Sub New(ByVal PageAddress As String)
        MyBase.New()
        Address = PageAddress
        Me.WebBrowser = New System.Windows.Forms.WebBrowser
        Me.WebBrowser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ClientSize = New System.Drawing.Size(640, 480)
        Me.Controls.Add(Me.WebBrowser)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Image Converter & Resizer - Help"
        Me.Icon = New System.Drawing.Icon(System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream("Image_Converter_and_Resizer.Program Icon.ico"))
    End Sub

    Private Sub frmHelp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WebBrowser.Navigate(Address)
    End Sub
End Class
