Imports System.Drawing.Imaging
Imports System.Math
Imports System.IO

<Serializable()> Partial Public Class Watermark

    Implements IFilter
    Private objCheckState As System.Windows.Forms.CheckState
    Public strWatermarkPath As String = "" 'Holds the path of the watermark
    Public clrTransparancyColor As Color = Color.Magenta 'Holds the color
    Public intOppacity As Integer = 128  'Holds the oppacity of the image
    Public intWatermarkLocation As Integer = 4  'Holds the locatino of the watermark, this is so that we can process it faster

    'Implement Watermark Check State
    Public Property CheckedState() As System.Windows.Forms.CheckState Implements IFilter.CheckedState
        Get
            Return objCheckState
        End Get
        Set(ByVal NewState As System.Windows.Forms.CheckState)
            objCheckState = NewState
        End Set
    End Property

    'Filter Name
    Public Function GetName() As String Implements IFilter.GetName
        Return "Watermark"
    End Function

    'Display Infromation
    Public Function DisplayInfo() As String Implements IFilter.DisplayInfo
        MsgBox("This filter adds a transculent image on your image.", MsgBoxStyle.Information, "Info")
    End Function

    'Display Settings Window
    Public Function DisplaySettings() As Object Implements IFilter.DisplaySettings
        Dim objDialog As New SettingsDialog(Me)
        objDialog.ShowDialog()
        objDialog.Dispose()
    End Function

    Public Function ApplyFilter(Optional ByRef objGraphics As System.Drawing.Graphics = Nothing, Optional ByRef objOutputImage As System.Drawing.Bitmap = Nothing) As Object Implements IFilter.ApplyFilter
        Try
            'Init bitmap and graphics
            Dim objWatermark As System.Drawing.Bitmap 'This is the image which we will store as transculent

            ' Copying into a new Bitmap gives a 32-bit ARGB surface, so SetPixel also works when
            ' the file is indexed, such as a GIF. The image read from the file, which holds the file
            ' open, is let go at once.
            Dim objFile As Image = Image.FromFile(Me.strWatermarkPath)
            objWatermark = New Bitmap(objFile)
            objFile.Dispose()

            'To optimize speed, we make a new byte which will hold the value of the oppacity, so that in the loop process speeds up.
            Dim bytAlpha As Byte
            ' The dialog keeps this value between 0 and 255, the range a Byte holds. 0 is
            ' invisible and 255 fully opaque.
            bytAlpha = Me.intOppacity

            'Loop thrugh every pixel and get value
            Dim x As Integer
            Dim y As Integer
            Dim colValue As Color
            ' Every pixel's alpha is replaced by the one opacity, so any transparency already in
            ' the watermark file is lost. Only the key colour made transparent below ends up
            ' see-through.
            For y = 0 To objWatermark.Height - 1
                For x = 0 To objWatermark.Width - 1
                    'Gets pixel colour value
                    colValue = objWatermark.GetPixel(x, y)
                    'Creates color with new alpha value and adds it
                    objWatermark.SetPixel(x, y, System.Drawing.Color.FromArgb(bytAlpha, colValue.R, colValue.G, colValue.B))
                Next
            Next

            'Next make it transparant
            objWatermark.MakeTransparent(clrTransparancyColor) 'Make the transparancy color transparant

            'Get the location
            'Calculate the position of the watermark
            Dim intXPosition As Integer
            Dim intYPosition As Integer

            ' Codes follow the combo order: row is code \ 3 and column is code Mod 3. A code
            ' outside 0 to 8 leaves the position at 0,0. For an 800 wide output and a 200 wide
            ' watermark, centre gives (800 - 200) \ 2 = 300. A watermark larger than the output
            ' gets a negative offset and is clipped.
            If Me.intWatermarkLocation = 0 Then
                'Top Left Corner
                intXPosition = 0
                intYPosition = 0
            ElseIf Me.intWatermarkLocation = 1 Then
                'Top Middle
                intXPosition = (objOutputImage.Width - objWatermark.Width) \ 2
                intYPosition = 0
            ElseIf Me.intWatermarkLocation = 2 Then
                'Top Right Corner
                intXPosition = objOutputImage.Width - objWatermark.Width
                intYPosition = 0
            ElseIf Me.intWatermarkLocation = 3 Then
                'Middle Left 
                intXPosition = 0
                intYPosition = (objOutputImage.Height - objWatermark.Height) \ 2
            ElseIf Me.intWatermarkLocation = 4 Then
                'Middle Center
                intXPosition = (objOutputImage.Width - objWatermark.Width) \ 2
                intYPosition = (objOutputImage.Height - objWatermark.Height) \ 2
            ElseIf Me.intWatermarkLocation = 5 Then
                'Middle Right
                intXPosition = objOutputImage.Width - objWatermark.Width
                intYPosition = (objOutputImage.Height - objWatermark.Height) \ 2
            ElseIf Me.intWatermarkLocation = 6 Then
                'Bottom Left
                intXPosition = 0
                intYPosition = objOutputImage.Height - objWatermark.Height
            ElseIf Me.intWatermarkLocation = 7 Then
                'Bottom Middle
                intXPosition = (objOutputImage.Width - objWatermark.Width) \ 2
                intYPosition = objOutputImage.Height - objWatermark.Height
            ElseIf Me.intWatermarkLocation = 8 Then
                'Bottom Right
                intXPosition = objOutputImage.Width - objWatermark.Width
                intYPosition = objOutputImage.Height - objWatermark.Height
            End If


            'First we create a graphic object
            Dim Graphic As Graphics = Graphics.FromImage(objOutputImage)
            'and draw the image to the bitmap
            Graphic.DrawImage(objWatermark, intXPosition, intYPosition)
            Graphic.Dispose()
            objWatermark.Dispose()

        Catch ex As Exception
            ' The caller gets a plain Exception carrying only the message, with the filter name in
            ' front.
            Throw New Exception("Watermark Filter - Error: " & ex.Message)
        End Try

        'return the bitmap
        Return objOutputImage
    End Function

    'Get the settings
    Public Function GetSettings() As System.Collections.ArrayList Implements IFilter.GetSettings
        ' The order is path, colour, opacity, location. SetSettings reads the same indexes, so
        ' both must change together.
        Dim objSettings As New ArrayList

        'Add custom data to arraylist 
        objSettings.Add(Me.strWatermarkPath)
        objSettings.Add(Me.clrTransparancyColor)
        objSettings.Add(Me.intOppacity)
        objSettings.Add(Me.intWatermarkLocation)

        Return objSettings
    End Function

    'Set the settings
    Public Function SetSettings(ByVal SettingsList As System.Collections.ArrayList) As Object Implements IFilter.SetSettings

        'Init
        Me.strWatermarkPath = CType(SettingsList(0), String)
        Me.clrTransparancyColor = CType(SettingsList(1), Color)
        Me.intOppacity = SettingsList(2)
        Me.intWatermarkLocation = CType(SettingsList(3), Integer)

    End Function

    Partial Private Class SettingsDialog

        Dim objParent As Watermark 'Reference Parent Object

        'Constuctor
        Public Sub New(ByVal ParentRef As Watermark)
            MyBase.New()

            'This call is required by the Windows Form Designer.
            InitializeComponent()

            'Add any initialization after the InitializeComponent() call
            objParent = ParentRef

        End Sub

        Private Sub SettingsDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
            Me.txtChooseWatermark.Text = objParent.strWatermarkPath
            Me.cmdChooseTransparancyColor.BackColor = objParent.clrTransparancyColor
            Me.nrOppacity.Value = objParent.intOppacity
            ' The stored code must be a valid list index from 0 to 8, and the opacity at 172 must
            ' be within 0 to 255, or the control throws.
            Me.cmbWatermarkLocation.SelectedIndex = objParent.intWatermarkLocation

            If Me.txtChooseWatermark.Text <> "" Then
                imgWatermark.Image = New Bitmap(Me.txtChooseWatermark.Text)
            End If
        End Sub

        Private Sub cmdDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDefault.Click
            'Make the controls default
            imgWatermark.Image = Nothing
            Me.txtChooseWatermark.Text = ""
            Me.cmdChooseTransparancyColor.BackColor = Color.Magenta
            Me.nrOppacity.Value = 128
            ' These defaults match the field initialisers (Magenta, 128, centre) and must stay in
            ' step with them.
            Me.cmbWatermarkLocation.SelectedIndex = 4

        End Sub

        Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
            ' Closing here writes nothing back. The parent fields change only in Apply.
            Me.Close()
        End Sub

        Private Sub cmdApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApply.Click
            'Save every setting
            objParent.strWatermarkPath = Me.txtChooseWatermark.Text
            objParent.clrTransparancyColor = Me.cmdChooseTransparancyColor.BackColor
            objParent.intOppacity = Me.nrOppacity.Value
            ' The combo index is stored as the location code, so reordering the list items changes
            ' the meaning of saved settings.
            objParent.intWatermarkLocation = Me.cmbWatermarkLocation.SelectedIndex

            'Close the window
            Me.Close()
        End Sub

        Private Sub cmdChooseWatermark_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChooseWatermark.Click

            ' A cancelled dialog changes nothing. Errors are skipped, so an unreadable file leaves
            ' the preview as it was instead of raising.
            On Error Resume Next

            'Show the open dialog box
            If Me.OpenFileDialog.ShowDialog() <> DialogResult.OK Then Exit Sub

            'Check which file was chosen
            Me.txtChooseWatermark.Text = OpenFileDialog.FileName
            Dim objOldPreview As Image = imgWatermark.Image
            imgWatermark.Image = New Bitmap(Me.txtChooseWatermark.Text)
            ' The earlier preview is let go once the new one shows.
            If Not objOldPreview Is Nothing And Not objOldPreview Is imgWatermark.Image Then objOldPreview.Dispose()
        End Sub

        Private Sub cmdChooseTransparancyColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChooseTransparancyColor.Click
            On Error Resume Next
            ' Seeding the dialog with the current colour means Cancel writes the same colour back.
            ColorDialog.Color = Me.cmdChooseTransparancyColor.BackColor
            Me.ColorDialog.ShowDialog()
            Me.cmdChooseTransparancyColor.BackColor = Me.ColorDialog.Color
        End Sub
    End Class
End Class
