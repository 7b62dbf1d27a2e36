''' <summary>
''' The mode chooser, and the filters: their settings and what they do to each pixel, through the
''' program's own code.
''' </summary>
Public Class StartTests
    Inherits WindowTest

    <Fact>
    Public Sub ModeChooserButtonsSelectEasyAndAdvanced()
        ' Each mode gets a new chooser because a click disposes the form, as the IsDisposed
        ' assertion checks.
        For Each Mode As String In New String() {"Easy", "Advanced"}
            Dim Chooser As New frmChooseMode
            ' The form is shown first because PerformClick does nothing on a button that cannot be
            ' selected, such as one on a hidden form.
            Chooser.Show()
            If Mode = "Easy" Then Chooser.cmdEasyMode.PerformClick() Else Chooser.cmdAdvancedMode.PerformClick()
            Assert.Equal(Mode, Chooser.SelectedMode)
            Assert.True(Chooser.IsDisposed)
        Next
    End Sub

    <Fact>
    Public Sub GrayScaleTurnsEveryPixelGrey()
        Dim Picture As Bitmap = Fill(3, 2, Color.FromArgb(200, 100, 50))
        Picture.SetPixel(1, 1, Color.FromArgb(0, 255, 0))
        Dim Filter As New GrayScale
        Filter.ApplyFilter(Graphics.FromImage(Picture), Picture)
        For x As Integer = 0 To 2
            For y As Integer = 0 To 1
                Dim Pixel As Color = Picture.GetPixel(x, y)
                Assert.Equal(Pixel.R, Pixel.G)
                Assert.Equal(Pixel.G, Pixel.B)
            Next
        Next
        ' The pure green pixel at (1,1) gives 0.587 * 255 = 149.7, so 150 is expected after
        ' rounding.
        Assert.Equal(150, CInt(Picture.GetPixel(1, 1).R))
        ' 0.299 * 200 + 0.587 * 100 + 0.114 * 50 = 124.2, and CInt makes it 124.
        Assert.Equal(CInt(0.299 * 200 + 0.587 * 100 + 0.114 * 50), CInt(Picture.GetPixel(0, 0).R))
    End Sub

    <Fact>
    Public Sub BrightnessAndAdjustRGBShiftTheChannelsOfEveryPixelWithinRange()
        Dim Picture As Bitmap = Fill(7, 5, Color.FromArgb(200, 100, 50))
        Dim Brighter As New Brightness
        ' Before any settings are given, ApplyFilter must hand back the same bitmap it was passed.
        Assert.Same(Picture, Brighter.ApplyFilter(Graphics.FromImage(Picture), Picture))
        Brighter.SetSettings(New ArrayList(New Object() {100}))
        Brighter.ApplyFilter(Graphics.FromImage(Picture), Picture)
        ' With 100 added, red 200 would be 300 and stops at 255, green becomes 200 and blue 150;
        ' (6,4) is the far corner.
        Assert.Equal(Color.FromArgb(255, 200, 150).ToArgb, Picture.GetPixel(6, 4).ToArgb)
        Dim Colours As New AdjustRGB
        ' From (255, 200, 150), red -255 gives 0, green +10 gives 210, and blue is unchanged,
        ' checked at both corners.
        Colours.SetSettings(New ArrayList(New Object() {-255, 10, 0}))
        Colours.ApplyFilter(Graphics.FromImage(Picture), Picture)
        Assert.Equal(Color.FromArgb(0, 210, 150).ToArgb, Picture.GetPixel(0, 0).ToArgb)
        Assert.Equal(Color.FromArgb(0, 210, 150).ToArgb, Picture.GetPixel(6, 4).ToArgb)
    End Sub

    <Fact>
    Public Sub FilterSettingsApplyOnlyWhatTheUserGave()
        Dim Text As New DrawText
        Dim TextSettings As Form = SettingsOf(Text)
        ' The X text is not a number, so the expected intX is 10 while intY takes 20.
        TextSettings.Controls("txtX").Text = "left"
        TextSettings.Controls("txtY").Text = "20"
        TextSettings.Controls("cmdFontColor").ForeColor = Color.Red
        CType(TextSettings.Controls("cmdApply"), Button).PerformClick()
        Assert.Equal(New Integer() {10, 20}, New Integer() {Text.intX, Text.intY})
        Assert.Equal(Color.Red, Text.FontColor)
        Assert.True(TextSettings.IsDisposed)

        ' A cancelled file dialog keeps the watermark that was chosen before.
        Dim Mark As New Watermark
        Dim Chosen As String = MakeImage(NewFolder(), "mark.png", 4, 4, Color.Blue, ImageFormat.Png)
        Mark.strWatermarkPath = Chosen
        Using Closer As New DialogCloser
            Dim MarkSettings As Form = SettingsOf(Mark)
            CType(MarkSettings.Controls("cmdChooseWatermark"), Button).PerformClick()
            ' Exactly one form was seen while the choose button ran.
            Assert.Single(Closer.Seen)
            CType(MarkSettings.Controls("cmdApply"), Button).PerformClick()
        End Using
        Assert.Equal(Chosen, Mark.strWatermarkPath)
    End Sub

    ''' <summary>
    ''' The filter's settings dialog, as DisplaySettings makes it, shown without waiting on it.
    ''' </summary>
    Private Function SettingsOf(ByVal Filter As IFilter) As Form
        ' The settings form is a private nested type, built by reflection with the filter as its
        ' only constructor argument.
        Dim Dialog As Form = Activator.CreateInstance(Filter.GetType.GetNestedType("SettingsDialog", Reflection.BindingFlags.NonPublic), Filter)
        ' Show, unlike ShowDialog, returns at once, so the test can fill in and click the controls
        ' itself.
        Dialog.Show()
        Return Dialog
    End Function

    Private Function Fill(ByVal Width As Integer, ByVal Height As Integer, ByVal Colour As Color) As Bitmap
        ' Clear paints every pixel of the 24-bit bitmap with the colour.
        Dim Picture As New Bitmap(Width, Height, PixelFormat.Format24bppRgb)
        Using Painter As Graphics = Graphics.FromImage(Picture)
            Painter.Clear(Colour)
        End Using
        Return Picture
    End Function

End Class
