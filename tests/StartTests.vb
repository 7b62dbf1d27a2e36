''' <summary>
''' The mode chooser, the three filters that Profile adds and the GIF stand-in, each through the
''' program's own code.
''' </summary>
Public Class StartTests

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
    Public Sub InvertColorsInvertsEachChannel()
        Dim Picture As Bitmap = Fill(5, 3, Color.FromArgb(10, 20, 30))
        Dim Filter As New InvertColors
        Filter.ApplyFilter(Graphics.FromImage(Picture), Picture)
        Assert.Equal(Color.FromArgb(245, 235, 225).ToArgb, Picture.GetPixel(4, 2).ToArgb)
        Assert.Equal(Color.FromArgb(245, 235, 225).ToArgb, Picture.GetPixel(0, 0).ToArgb)
    End Sub

    <Fact>
    Public Sub RotateAndFlipTurnsTheImageAndHandsBackItsGraphics()
        Dim Picture As Bitmap = Fill(4, 2, Color.White)
        Picture.SetPixel(0, 0, Color.Red)
        Dim OldGraphics As Graphics = Graphics.FromImage(Picture)
        Dim NewGraphics As Graphics = OldGraphics
        Dim Filter As New RotateAndFlip
        Filter.SetSettings(New ArrayList(New Object() {CInt(RotateFlipType.Rotate90FlipNone)}))
        Filter.ApplyFilter(NewGraphics, Picture)
        Assert.Equal(New Size(2, 4), Picture.Size)
        Assert.Equal(Color.Red.ToArgb, Picture.GetPixel(1, 0).ToArgb)
        Assert.NotSame(OldGraphics, NewGraphics)
        NewGraphics.FillRectangle(Brushes.Blue, 0, 3, 1, 1)
        NewGraphics.Flush()
        Assert.Equal(Color.Blue.ToArgb, Picture.GetPixel(0, 3).ToArgb)
    End Sub

    <Fact>
    Public Sub GifIsSavedIndexedWithAtMost255Colours()
        Dim Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Folder)
        Dim Source As New Bitmap(64, 64)
        For x As Integer = 0 To 63
            For y As Integer = 0 To 63
                Source.SetPixel(x, y, Color.FromArgb(x * 4, y * 4, (x + y) * 2))
            Next
        Next
        Source.Save(Path.Combine(Folder, "colours.png"), ImageFormat.Png)

        Dim Processor As New ImageFunctions
        Processor.OpenImage(Path.Combine(Folder, "colours.png"), False)
        Processor.SaveImage(Folder, "colours.gif", True, 2)
        Processor.Cleanup()

        Using Saved As New Bitmap(Path.Combine(Folder, "colours.gif"))
            Assert.True(ImageFormat.Gif.Equals(Saved.RawFormat))
            Assert.Equal(PixelFormat.Indexed, Saved.PixelFormat And PixelFormat.Indexed)
            Dim Colours As New Hashtable
            For x As Integer = 0 To 63
                For y As Integer = 0 To 63
                    Colours(Saved.GetPixel(x, y).ToArgb) = True
                Next
            Next
            Assert.InRange(Colours.Count, 2, 255)
        End Using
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
