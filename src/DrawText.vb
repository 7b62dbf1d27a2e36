' DrawText is a filter that draws a text string onto a supplied Graphics at a set position, font
' and colour. Its settings travel as a five-item list in a fixed order, which lets them be saved
' and restored. The nested SettingsDialog edits them modally: it copies the parent's values into
' its controls on load and writes them back to the parent only when Apply is pressed.
<Serializable()> Partial Public Class DrawText
    Implements IFilter

    Private objCheckState As CheckState

    Public strText As String = "[Text-Here]"
    Public intX As Integer = 10
    Public intY As Integer = 10
    Public FontSettings As Font = New Font("verdana", 8)
    Public FontColor As Color = Color.Navy

    Property CheckedState() As CheckState Implements IFilter.CheckedState
        Get
            Return Me.objCheckState
        End Get
        Set(ByVal Value As CheckState)
            Me.objCheckState = Value
        End Set
    End Property

    Function GetName() As String Implements IFilter.GetName
        Return "Draw Text"
    End Function

    Function DisplayInfo() As String Implements IFilter.DisplayInfo
        MsgBox("This filter adds a custom text string to your image.", MsgBoxStyle.Information, "Info")
    End Function

    Function DisplaySettings() Implements IFilter.DisplaySettings
        ' The dialog holds a reference to this instance and changes its public fields directly, so
        ' once ShowDialog returns the new settings are already in place.
        Dim SettingsBox As SettingsDialog = New SettingsDialog(Me) : SettingsBox.ShowDialog() : SettingsBox.Dispose()
    End Function

    Function ApplyFilter(Optional ByRef objGraphics As Graphics = Nothing, Optional ByRef objOutputImage As Bitmap = Nothing) Implements IFilter.ApplyFilter
        Try

            Dim objBrush As New SolidBrush(Me.FontColor)
            objGraphics.DrawString(Me.strText, Me.FontSettings, objBrush, Me.intX, Me.intY)
            objBrush.Dispose()

        Catch exError As Exception
            ' Any failure is rethrown as a plain Exception whose message is prefixed with the
            ' filter name. This includes a Graphics left as Nothing. The caught exception is not
            ' attached.
            Throw New Exception("Draw Text Filter - Error: " & exError.Message)
        End Try
    End Function

    Function GetSettings() As ArrayList Implements IFilter.GetSettings
        ' The order is text, X, Y, font, colour. SetSettings reads them back by these same
        ' positions, so the two methods must change together.
        Dim SettingsList As New ArrayList()

        SettingsList.Add(Me.strText)
        SettingsList.Add(Me.intX)
        SettingsList.Add(Me.intY)
        SettingsList.Add(Me.FontSettings)
        SettingsList.Add(Me.FontColor)

        Return SettingsList
    End Function

    Function SetSettings(ByVal SettingsList As ArrayList) Implements IFilter.SetSettings
        ' A list with fewer than five items raises ArgumentOutOfRangeException before every field
        ' is set.
        Me.strText = SettingsList(0)
        Me.intX = SettingsList(1)
        Me.intY = SettingsList(2)
        Me.FontSettings = SettingsList(3)
        Me.FontColor = SettingsList(4)
    End Function

    Partial Private Class SettingsDialog

        ''' <summary>
        ''' The dialog edits this parent directly, not a copy.
        ''' </summary>
        Private objParent As DrawText

        Public Sub New(ByVal ParentRef As DrawText)
            MyBase.New()
            InitializeComponent()
            objParent = ParentRef
        End Sub

        Private Sub SettingsDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

            'Set the settings window to reflect the settings in the base object.

            Me.txtText.Text = Me.objParent.strText
            Me.txtX.Text = Me.objParent.intX
            Me.txtY.Text = Me.objParent.intY
            Me.cmdFont.Font = Me.objParent.FontSettings
            Me.cmdFontColor.ForeColor = Me.objParent.FontColor

        End Sub

        Private Sub cmdFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFont.Click

            ' The ShowDialog result is not checked. On cancel the FontDialog keeps the font copied
            ' in here, so the button stays unchanged.
            Me.FontDialog.Font = Me.cmdFont.Font
            Me.FontDialog.ShowDialog()
            Me.cmdFont.Font = Me.FontDialog.Font

        End Sub

        Private Sub cmdFontColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFontColor.Click

            Me.ColorDialog.Color = Me.cmdFontColor.ForeColor
            Me.ColorDialog.ShowDialog()
            Me.cmdFontColor.ForeColor = Me.ColorDialog.Color

        End Sub

        Private Sub cmdDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDefault.Click

            ' These defaults repeat the parent's field initializers, so keep both in step. Like
            ' every other edit here, they reach the parent only through Apply.
            Me.txtText.Text = "[Text-Here]" 'reset all settings to defaults.
            Me.txtX.Text = 10
            Me.txtY.Text = 10
            Me.cmdFont.Font = New Font("Verdana", 8)
            Me.cmdFontColor.ForeColor = Color.Navy

        End Sub

        Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

            ' Closing without Apply leaves the parent untouched, because edits live only in the
            ' controls.
            Me.Close()

        End Sub

        Private Sub cmdApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApply.Click

            Me.objParent.strText = Me.txtText.Text
            ' CInt rounds halves to even, so "10.5" gives 10 and "11.5" gives 12. Text that is not
            ' a number leaves that value as it was.
            If IsNumeric(Me.txtX.Text) Then Me.objParent.intX = CInt(Me.txtX.Text)
            If IsNumeric(Me.txtY.Text) Then Me.objParent.intY = CInt(Me.txtY.Text)
            ' The buttons' Font and ForeColor hold the chosen font and colour while the dialog is
            ' open.
            Me.objParent.FontSettings = Me.cmdFont.Font
            Me.objParent.FontColor = Me.cmdFontColor.ForeColor
            Me.Close()
        End Sub
    End Class
End Class
