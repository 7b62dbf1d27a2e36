Imports GIFConversion
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.IO

''' <summary>
''' Holds one image's state between calls, so the steps must run in order: OpenImage,
''' ResizeImage if needed, filters and nags, SaveImage, then Cleanup. Only one image can be in
''' progress per instance.
''' </summary>
Public Class ImageFunctions
    'Common class-level variables for all image functions
    Dim InputImage As Image = Nothing
    Dim OutputImage As Bitmap = Nothing
    Dim GraphicsObject As Graphics = Nothing

    Public Function RetrieveProfileSettings(ByVal objProfile As Profile) As Profile
        Try
            ' A default profile is returned as is. For a custom profile, each section
            ' (convert, resize, rename, filter) is taken either from the defaults or from the
            ' profile, independently of the others.
            If TypeOf objProfile Is DefaultProfile Then 'Return the settings from the passed profile
                Return objProfile
            Else
                ' Any profile that is neither type fails this cast, and the caller sees only
                ' the generic message below.
                Dim objCustomProfile As CustomProfile = CType(objProfile, CustomProfile) 'Cast the object on to the CustomProfile class so we can access its properties
                Dim ReturnProfile As New CustomProfile 'Create a new object to hold all the settings (taken from both those in the passed profile & default settings)
                If objCustomProfile.Convert_ObtainFromDefaults = True Then
                    'Converting
                    ReturnProfile.Convert_ConvertImage = DefaultProfile.GetInstance.Convert_ConvertImage
                    ReturnProfile.Convert_OutputFormat = DefaultProfile.GetInstance.Convert_OutputFormat
                    ReturnProfile.Convert_JPGSettings = DefaultProfile.GetInstance.Convert_JPGSettings
                Else
                    'Converting
                    ReturnProfile.Convert_ConvertImage = objCustomProfile.Convert_ConvertImage
                    ReturnProfile.Convert_OutputFormat = objCustomProfile.Convert_OutputFormat
                    ReturnProfile.Convert_JPGSettings = objCustomProfile.Convert_JPGSettings
                End If

                If objCustomProfile.Resize_ObtainFromDefaults = True Then
                    'Resizing
                    ReturnProfile.Resize_ResizeImage = DefaultProfile.GetInstance.Resize_ResizeImage
                    ReturnProfile.Resize_ImageWidth = DefaultProfile.GetInstance.Resize_ImageWidth
                    ReturnProfile.Resize_DefineImageWidthOnly = DefaultProfile.GetInstance.Resize_DefineImageWidthOnly
                    ReturnProfile.Resize_ImageHeight = DefaultProfile.GetInstance.Resize_ImageHeight
                    ReturnProfile.Resize_DefineImageHeightOnly = DefaultProfile.GetInstance.Resize_DefineImageHeightOnly
                    ReturnProfile.Resize_Units = DefaultProfile.GetInstance.Resize_Units
                    ReturnProfile.Resize_Settings = DefaultProfile.GetInstance.Resize_Settings
                Else
                    'Resizing
                    ReturnProfile.Resize_ResizeImage = objCustomProfile.Resize_ResizeImage
                    ReturnProfile.Resize_ImageWidth = objCustomProfile.Resize_ImageWidth
                    ReturnProfile.Resize_DefineImageWidthOnly = objCustomProfile.Resize_DefineImageWidthOnly
                    ReturnProfile.Resize_ImageHeight = objCustomProfile.Resize_ImageHeight
                    ReturnProfile.Resize_DefineImageHeightOnly = objCustomProfile.Resize_DefineImageHeightOnly
                    ReturnProfile.Resize_Units = objCustomProfile.Resize_Units
                    ReturnProfile.Resize_Settings = objCustomProfile.Resize_Settings
                End If

                If objCustomProfile.Rename_ObtainFromDefaults = True Then
                    'Renaming
                    ReturnProfile.Rename_OverwriteExistingImage = DefaultProfile.GetInstance.Rename_OverwriteExistingImage
                    ReturnProfile.Rename_Location = DefaultProfile.GetInstance.Rename_Location
                    ReturnProfile.Rename_Filename = DefaultProfile.GetInstance.Rename_Filename
                Else
                    'Renaming
                    ReturnProfile.Rename_OverwriteExistingImage = objCustomProfile.Rename_OverwriteExistingImage
                    ReturnProfile.Rename_Location = objCustomProfile.Rename_Location
                    ReturnProfile.Rename_Filename = objCustomProfile.Rename_Filename
                End If

                If objCustomProfile.Filter_ObtainFromDefaults = True Then
                    'Filtering
                    ReturnProfile.Filter_FilterList = DefaultProfile.GetInstance.Filter_FilterList
                Else
                    'Filtering
                    ReturnProfile.Filter_FilterList = objCustomProfile.Filter_FilterList
                End If

                Return ReturnProfile 'Return the new profile
            End If
        Catch
            Throw New Exception("Unable to retrieve settings for image.")
        End Try
    End Function

    Public Sub OpenImage(ByVal InputFile As String, ByVal ResizeImage As Boolean)
        Try
            ' Image.FromFile keeps the source file locked until the image is disposed, which
            ' happens in Cleanup.
            InputImage = Image.FromFile(InputFile) 'Create a new Bitmap object from the input file

            ' When resizing is requested, OutputImage and GraphicsObject are not created here.
            ' ResizeImage creates them, so it must be called before anything draws or saves.
            If ResizeImage = False Then
                'Resizing has not been specified in this image's profile so the output image is just a copy of the original

                OutputImage = New Bitmap(InputImage) 'Create a new Bitmap object from the original (so we can use this to modify the image)
                ' Graphics.FromImage throws for indexed pixel formats, so these are redrawn
                ' into an RGB bitmap first.
                If (OutputImage.PixelFormat And PixelFormat.Indexed) = PixelFormat.Indexed Then
                    'The image is indexed... so convert to RGB values for the resize process
                    OutputImage = ConvertToRGB(OutputImage)
                End If

                GraphicsObject = Graphics.FromImage(OutputImage) 'Create a new Graphics object from the Output BItmap (so we can use this to modify the image)
            End If
        Catch
            Throw New Exception("Unable to open image.")
        End Try
    End Sub

    Public Function ConvertToRGB(ByVal OriginalImage As Bitmap) As Bitmap
        Dim NewBitmap As System.Drawing.Bitmap
        Dim TempGraphicsObject As Graphics
        Try
            ' The 24bpp RGB target has no alpha channel, so any transparency in the original
            ' is lost.
            NewBitmap = New System.Drawing.Bitmap(OriginalImage.Width, OriginalImage.Height, System.Drawing.Imaging.PixelFormat.Format24bppRgb)
            TempGraphicsObject = Graphics.FromImage(NewBitmap)
            TempGraphicsObject.DrawImageUnscaled(OriginalImage, 0, 0) 'Draw original image onto new bitmap
            TempGraphicsObject.Dispose()

            Return NewBitmap
        Catch
            Throw New Exception("Unable to convert image to RGB values.")
        End Try
    End Function

    Public Function ResizeImage(ByVal Units As Integer, ByVal Width As Double, ByVal Height As Double, ByVal ConstrainProportions As Boolean, ByVal ResampleImage As Boolean, Optional ByVal DefineImageWidthOnly As Boolean = False, Optional ByVal ResampleSetting As Integer = 1) As Boolean
        Dim IntHeight, IntWidth As Integer
        Dim ConversionOutcome As Boolean
        Try
            ' libgdiplus reports no resolution for images saved without one, where GDI+ reports 96 dpi.
            If InputImage.HorizontalResolution = 0 Or InputImage.VerticalResolution = 0 Then CType(InputImage, Bitmap).SetResolution(96, 96)
            'Check the units selected, if needed convert to pixel counts
            If Units = 0 Then
                'Pixels - no conversion needed
                If Not Width = 0 Then
                    IntWidth = CInt(Width)
                End If
                If Not Height = 0 Then
                    IntHeight = CInt(Height)
                End If

            ElseIf Units = 1 Then
                'Percentages
                If Not Width = 0 Then 'Calculate percentile width
                    ' For example, 50 percent of a 1200 px wide image gives 600 px. CInt
                    ' rounds halves to the nearest even number.
                    IntWidth = CInt(InputImage.Width / 100 * Width)
                End If
                If Not Height = 0 Then
                    IntHeight = CInt(InputImage.Height / 100 * Height)
                End If

            ElseIf Units = 2 Then
                If Not Width = 0 Then
                    ' Centimetres are multiplied by 10 to get millimetres, then by DPI/25.4
                    ' (0.03937... is 1/25.4) to get pixels. For example, 5 cm at 96 DPI gives
                    ' 50 * 3.7795 = 189 px.
                    IntWidth = CInt(Math.Round((Width * 10) * (InputImage.HorizontalResolution * 0.03937007874015748))) 'Calculate centimetre width
                End If
                If Not Height = 0 Then
                    IntHeight = CInt(Math.Round((Height * 10) * (InputImage.VerticalResolution * 0.03937007874015748)))
                End If

            ElseIf Units = 3 Then
                If Not Width = 0 Then
                    IntWidth = CInt(Math.Round(Width * (InputImage.HorizontalResolution * 0.03937007874015748))) 'Calculate millimetre width
                End If
                If Not Height = 0 Then
                    IntHeight = CInt(Math.Round(Height * (InputImage.VerticalResolution * 0.03937007874015748)))
                End If

            ElseIf Units = 4 Then
                If Not Width = 0 Then
                    ' Inches are turned into millimetres (x 2.54 x 10) and then into pixels
                    ' with the same factor. For example, 2 in at 300 DPI gives 50.8 mm *
                    ' 11.811 = 600 px.
                    IntWidth = CInt(Math.Round(((Width * 2.54) * 10) * (InputImage.HorizontalResolution * 0.03937007874015748))) 'Calculate inches width
                End If
                If Not Height = 0 Then
                    IntHeight = CInt(Math.Round(((Height * 2.54) * 10) * (InputImage.VerticalResolution * 0.03937007874015748)))
                End If
            End If

            If ConstrainProportions = True Then 'The image is to be resized proportionately
                'Calculate Aspect Ratio
                Dim ratio As Decimal = New Decimal(InputImage.Width / InputImage.Height)

                ' Only one dimension drives the result. When DefineImageWidthOnly is False,
                ' the height must be given, and any width supplied is replaced.
                If DefineImageWidthOnly = True Then
                    IntHeight = Convert.ToInt32(New Decimal(IntWidth) / ratio) 'Calculate proportional height
                Else
                    IntWidth = Convert.ToInt32(New Decimal(IntHeight) * ratio) 'Calculate proportional width
                End If
            End If

            OutputImage = New Bitmap(IntWidth, IntHeight) 'Create a new Bitmap object from the original (so we can use this to modify the image)
            GraphicsObject = Graphics.FromImage(OutputImage) 'Create a new Graphics object from the Output BItmap (so we can use this to modify the image)
            'Resample image
            If ResampleImage = True Then
                'Select the resampling method to use
                If ResampleSetting = 0 Then
                    GraphicsObject.InterpolationMode = InterpolationMode.Bicubic
                ElseIf ResampleSetting = 1 Then
                    GraphicsObject.InterpolationMode = InterpolationMode.HighQualityBicubic
                ElseIf ResampleSetting = 2 Then
                    GraphicsObject.InterpolationMode = InterpolationMode.Bilinear
                ElseIf ResampleSetting = 3 Then
                    GraphicsObject.InterpolationMode = InterpolationMode.HighQualityBilinear
                ElseIf ResampleSetting = 4 Then
                    GraphicsObject.InterpolationMode = InterpolationMode.NearestNeighbor
                End If

                'Set Graphic's settings so we get better quality images
                GraphicsObject.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
                GraphicsObject.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                GraphicsObject.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
            End If

            'Resize Image
            GraphicsObject.DrawImage(InputImage, 0, 0, IntWidth, IntHeight)
        Catch
            Throw New Exception("Unable to resize image.")
        End Try
        Return ConversionOutcome
    End Function

    ''' <summary>
    ''' Draws through the shared Graphics object, so it is only valid after OpenImage or
    ''' ResizeImage and before Cleanup.
    ''' </summary>
    Public Sub ApplyFilter(ByVal Filter As IFilter)
        Filter.ApplyFilter(GraphicsObject, OutputImage)
    End Sub

    Public Sub DrawNags()
        ' Both boxes are 17 px high to fit one line of text. On images narrower than 215 px
        ' the left box and the right box overlap.
        GraphicsObject.FillRectangle(New SolidBrush(Color.Black), New Rectangle(0, 0, 85, 17))
        GraphicsObject.DrawString("Trial Version!", New Font("verdana", 8, FontStyle.Regular), New SolidBrush(Color.White), 1, 1)
        GraphicsObject.FillRectangle(New SolidBrush(Color.Black), New Rectangle(OutputImage.Width - 130, 0, 130, 17))
        GraphicsObject.DrawString("www.velsator.com", New Font("verdana", 10, FontStyle.Bold), New SolidBrush(Color.White), OutputImage.Width - 130, 0)
    End Sub

    Public Sub SaveImage(ByVal OutputFilePath As String, ByVal OutputFileName As String, ByVal ConvertImage As Boolean, Optional ByVal ImageFormat As Integer = 1, Optional ByVal JPGQuality As Integer = 100)
        ' The suffix counter restarts at 0 on every save, so existing numbered files are
        ' skipped one at a time.
        Dim count As Integer = 0
        Dim AllEncoders() As System.Drawing.Imaging.ImageCodecInfo = System.Drawing.Imaging.ImageCodecInfo.GetImageEncoders()
        Try
            ' GDI+ takes the path as it is, and on Linux "\" is no separator to it.
            OutputFilePath = OutputFilePath.Replace("\"c, Path.DirectorySeparatorChar)
            ' CreateDirectory also creates any missing parent folders.
            If Not Directory.Exists(OutputFilePath) Then
                Directory.CreateDirectory(OutputFilePath)
            End If
            Dim SavePath As String = OutputFilePath & Path.DirectorySeparatorChar & OutputFileName
            Dim FileExtension As String
            ' Picks the first free name. For example, "photo.jpg" becomes "photo (1).jpg",
            ' then "photo (2).jpg". The extension starts at the last dot, so "a.b.jpg"
            ' becomes "a.b (1).jpg".
            While File.Exists(SavePath)
                'A file already exists with this name/location
                'Increment the count by one and try again...
                'Does the passed filename have a file extension specified with it?
                If OutputFileName.IndexOf(".") <> -1 Then
                    FileExtension = OutputFileName.Substring(OutputFileName.LastIndexOf("."))
                Else
                    FileExtension = ""
                End If
                count += 1
                SavePath = OutputFilePath & Path.DirectorySeparatorChar & Replace(OutputFileName, FileExtension, "") & " (" & count & ")" & FileExtension
            End While

            If ConvertImage = False Then
                'We do not want to convert the image so simply save it
                If InputImage.RawFormat.Equals(System.Drawing.Imaging.ImageFormat.Gif) Then 'If the original image was GIF then save as a GIF
                    ' GIF stores a palette of at most 256 colours, so the bitmap is quantized
                    ' to a palette before it is saved.
                    Dim quantizer As OctreeQuantizer = New OctreeQuantizer(255, 8)
                    Dim NewOutputImage As System.Drawing.Bitmap = quantizer.Quantize(OutputImage)
                    NewOutputImage.Save(SavePath, System.Drawing.Imaging.ImageFormat.Gif)
                    NewOutputImage.Dispose()
                Else
                    ' Without conversion, the output keeps the source file's own format.
                    OutputImage.Save(SavePath, InputImage.RawFormat)
                End If
            Else 'Conver the image (if applicable)
                ' GIF is handled here because it needs quantizing. All other formats fall
                ' through to the encoder lookup below.
                If ImageFormat = 2 Then 'GIF
                    Dim quantizer As OctreeQuantizer = New OctreeQuantizer(255, 8)
                    Dim NewOutputImage As System.Drawing.Bitmap = quantizer.Quantize(OutputImage)
                    NewOutputImage.Save(SavePath, System.Drawing.Imaging.ImageFormat.Gif)
                    NewOutputImage.Dispose()
                Else
                    'JPG or BMP or PNG
                    Dim myEncoderParameters As New EncoderParameters(1) 'Save Settings (used for JPEGs)
                    ' Only the JPEG encoder makes use of the quality value. The other encoders
                    ' receive it but ignore it.
                    myEncoderParameters.Param(0) = New EncoderParameter(System.Drawing.Imaging.Encoder.Quality, CLng(JPGQuality))
                    ' ImageFormat is used directly as an index into the installed encoder
                    ' list, so its values must follow that list's order.
                    OutputImage.Save(SavePath, AllEncoders(ImageFormat), myEncoderParameters)
                End If
            End If
        Catch
            Throw New Exception("Unable to save image.")
        End Try
    End Sub

    Public Function GeneratePreview(ByVal MainWindowRef As frmAdvancedMode, ByVal ListIndex As Integer) As Image
        Try
            Dim Profile As Profile = RetrieveProfileSettings(MainWindowRef.ImageProfilesList(ListIndex))
            ' Column 6 holds the full source path. ListIndex must refer to the same entry in
            ' both the profile list and the list view.
            Dim InputFile As String = MainWindowRef.lvwImages.Items(ListIndex).SubItems(6).Text 'This is the original, full path and file name as imported from the user

            OpenImage(InputFile, Profile.Resize_ResizeImage)

            If Profile.Resize_ResizeImage = True Then
                ResizeImage(Profile.Resize_Units, Profile.Resize_ImageWidth, Profile.Resize_ImageHeight, Profile.Resize_Settings.ConstrainProportions, Profile.Resize_Settings.ResampleImage, Profile.Resize_DefineImageWidthOnly, Profile.Resize_Settings.ResampleMethod)
            End If

            'Apply filters
            For i As Integer = 0 To Profile.Filter_FilterList.Count - 1
                Dim Filter As IFilter = Profile.Filter_FilterList(i)
                If Filter.CheckedState = CheckState.Checked Then
                    Filter.ApplyFilter(GraphicsObject, OutputImage)
                End If
            Next

            ' Because SaveImage never overwrites, a previous preview that is still present
            ' makes this save go to "Preview (1).img" and so on.
            Dim PreviewPath As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Image Converter & Resizer"
            Dim FileName As String = "Preview.img"
            SaveImage(PreviewPath, FileName, Profile.Convert_ConvertImage, Profile.Convert_OutputFormat, Profile.Convert_JPGSettings.Quality)
        Catch ex As Exception
            ' Keeps the inner message and adds the stage, so the caller can tell a preview
            ' failure from a batch failure.
            Throw New Exception(ex.Message & " (Preview Image)")
        Finally
            ' Releases the lock on the source file and the bitmaps as soon as the preview has
            ' been written, or has failed.
            Cleanup()
        End Try
        Return Nothing
    End Function

    Public Sub Cleanup()
        ' Disposes the Graphics object before the bitmap it draws on. Each field is checked
        ' because OpenImage may not have created all of them.
        If Not GraphicsObject Is Nothing Then
            GraphicsObject.Dispose()
        End If
        If Not OutputImage Is Nothing Then
            OutputImage.Dispose()
        End If
        If Not InputImage Is Nothing Then
            InputImage.Dispose()
        End If
    End Sub
End Class
