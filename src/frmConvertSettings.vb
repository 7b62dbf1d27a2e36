Partial Public Class frmConvertSettings

	Public Sub New(ByVal MainWindowRef As frmAdvancedMode)
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		' Must not be Nothing; the Load handler reads settings and the selection through it.
		objMainWindow = MainWindowRef
	End Sub

    Public objMainWindow As Image_Converter_and_Resizer.frmAdvancedMode
    Public JPGSettings As New JPGSettings()
    ''' <summary>
    ''' Cleared only while trbQuality_Scroll picks the list entry, so
    ''' cmbQualityLevel_SelectedIndexChanged does not snap the slider to that level's preset, e.g. 7
    ''' to 8.
    ''' </summary>
    Public AllowChange As Boolean = True

    Private Sub ConvertSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Icon = New Icon(Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream("Image_Converter_and_Resizer.Program Icon.ico"))

        'Load Settings.
        objMainWindow.LoadSettings.LoadConvertSettings(objMainWindow.lvwImages.SelectedIndices, Me)
        'Update the Quality slider with the loaded matching Quality Level.
        trbQuality.Value = CInt(JPGSettings.Quality / 10)

        'Call for the updated Quality Level to be updated on the 
        '  combo box.
        trbQuality_Scroll(sender, e)
    End Sub

    Private Sub cmbQualityLevel_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbQualityLevel.SelectedIndexChanged
        If AllowChange = False Then Exit Sub

        'Update the track bar with the matching Quality Level.
        If cmbQualityLevel.SelectedIndex = 0 Then
            trbQuality.Value = 2
        ElseIf cmbQualityLevel.SelectedIndex = 1 Then
            trbQuality.Value = 5
        ElseIf cmbQualityLevel.SelectedIndex = 2 Then
            trbQuality.Value = 8
        Else
            trbQuality.Value = 10
        End If
    End Sub

    ''' <summary>
    ''' Bands are 0-2 Low, 3-5 Medium, 6-8 High, 9-10 Maximum. Each preset in
    ''' cmbQualityLevel_SelectedIndexChanged lies in its own band, so the two handlers agree.
    ''' </summary>
    Private Sub trbQuality_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles trbQuality.Scroll
        'Disable the updating of the TrackBar so the below 
        '  procedure can work.
        AllowChange = False

        'Change the Quality Level to match the closest
        '  Quality Level of the TrackBar.
        If trbQuality.Value < 3 Then
            cmbQualityLevel.SelectedIndex = 0
        ElseIf trbQuality.Value < 6 Then
            cmbQualityLevel.SelectedIndex = 1
        ElseIf trbQuality.Value < 9 Then
            cmbQualityLevel.SelectedIndex = 2
        Else
            cmbQualityLevel.SelectedIndex = 3
        End If

        'Re-enable the updating of the TrackBar.
        AllowChange = True
    End Sub

    Private Sub lnkHelp_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkHelp.LinkClicked
        'Load the help screen.
        Dim objHelp As New frmHelp("mk:@MSITStore:" & Application.StartupPath & "\Image Converter & Resizer.chm::/Pages/Convert%20Images.htm#convertsettings")
        objHelp.ShowDialog(Me)
        objHelp.Dispose()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        'Close this screen without making any changes.
        Me.Close()
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' Slider steps 0-10 give quality 0-100; 7 saves as 70. Loading divides by ten with CInt
        ' rounding, so a stored 75 shows as 8.
        JPGSettings.Quality = trbQuality.Value * 10

        objMainWindow.SaveSettings.SaveConvertSettings(objMainWindow.lvwImages.SelectedIndices, JPGSettings)
        ' Closes through the Cancel handler, so saving must happen first.
        cmdCancel_Click(sender, e)
    End Sub
End Class
