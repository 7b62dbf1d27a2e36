''' <summary>
''' The mode chooser, and the filters that change each pixel, through the program's own code.
''' </summary>
Public Class StartTests
    Inherits WindowTest

    <Fact>
    Public Sub ModeChooserButtonsSelectEasyAndAdvanced()
        For Each Mode As String In New String() {"Easy", "Advanced"}
            Dim Chooser As New frmChooseMode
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
        Assert.Equal(150, CInt(Picture.GetPixel(1, 1).R))
        Assert.Equal(CInt(0.299 * 200 + 0.587 * 100 + 0.114 * 50), CInt(Picture.GetPixel(0, 0).R))
    End Sub

    <Fact>
    Public Sub BrightnessAndAdjustRGBShiftTheChannelsOfEveryPixelWithinRange()
        Dim Picture As Bitmap = Fill(7, 5, Color.FromArgb(200, 100, 50))
        Dim Brighter As New Brightness
        Brighter.SetSettings(New ArrayList(New Object() {100}))
        Brighter.ApplyFilter(Graphics.FromImage(Picture), Picture)
        Assert.Equal(Color.FromArgb(255, 200, 150).ToArgb, Picture.GetPixel(6, 4).ToArgb)
        Dim Colours As New AdjustRGB
        Colours.SetSettings(New ArrayList(New Object() {-255, 10, 0}))
        Colours.ApplyFilter(Graphics.FromImage(Picture), Picture)
        Assert.Equal(Color.FromArgb(0, 210, 150).ToArgb, Picture.GetPixel(0, 0).ToArgb)
        Assert.Equal(Color.FromArgb(0, 210, 150).ToArgb, Picture.GetPixel(6, 4).ToArgb)
    End Sub

    Private Function Fill(ByVal Width As Integer, ByVal Height As Integer, ByVal Colour As Color) As Bitmap
        Dim Picture As New Bitmap(Width, Height, PixelFormat.Format24bppRgb)
        Using Painter As Graphics = Graphics.FromImage(Picture)
            Painter.Clear(Colour)
        End Using
        Return Picture
    End Function

End Class
