<Assembly: TestCollectionOrderer("Image_Converter_and_Resizer.Tests.TrialRunsLast", "ImageConverterandResizer.Tests")>

''' <summary>
''' Processing, through frmProgressWindow.ProcessImages as the window runs it, reading back the
''' files it writes.
''' </summary>
Public Class ProcessingTests
    Inherits WindowTest

    ''' <summary>
    ''' Runs the progress window's own processing on the images, each with its profile.
    ''' </summary>
    Private Function Process(ByVal Images() As String, ByVal Profiles() As Profile) As String()
        ' The closer is open while processing runs, so any error window or message box is shut and
        ' the call returns.
        Using Closer As New DialogCloser
            Dim Window As New frmAdvancedMode
            Window.Show()
            ' Each added path gets a profile slot, and each slot is then replaced by index.
            ' Profiles must therefore not be longer than Images.
            Window.ListviewFunctions.AddFiles(Images)
            For i As Integer = 0 To Profiles.Length - 1
                Window.ImageProfilesList(i) = Profiles(i)
            Next
            Dim Progress As New frmProgressWindow(Window)
            ' A handle, so that the window takes its progress, without Load starting a second run.
            Dim Handle As IntPtr = Progress.Handle
            ' ProcessImages runs on the test's thread, so it returns only once every image has
            ' been tried.
            Progress.ProcessImages()
            ' The progress value equals the image count, failures included.
            Assert.Equal(Images.Length, Progress.prbTotalProgress.Value)
            ' The private error list is returned for the caller, which asserts that it is empty.
            Dim Errors() As String = GetType(frmProgressWindow).GetField("ErrorList", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Progress)
            Window.Close()
            Return Errors
        End Using
    End Function

    <Fact>
    Public Sub ImagesAreConvertedResizedFilteredAndSavedWithTheTrialNotice()
        Dim Folder As String = NewFolder()
        Dim Source As String = MakeImage(Folder, "photo.png", 300, 200, Color.FromArgb(10, 20, 30), ImageFormat.Png)
        ' The output folder is two levels below Folder, and the file name appends " small" to the
        ' source name without its extension.
        Dim Settings As CustomProfile = NewProfile(Folder & "\out\small", "%OriginalFilename% small")
        Settings.Convert_ConvertImage = True
        ' Format 1 is JPEG, at quality 100 to keep colour error small.
        Settings.Convert_OutputFormat = 1
        Settings.Convert_JPGSettings.Quality = 100
        Settings.Resize_ResizeImage = True
        ' With proportions kept, width 240 scales 300x200 to 240x160. The 90-degree turn below
        ' then gives 160x240.
        Settings.Resize_ImageWidth = 240
        Settings.Resize_Settings.ConstrainProportions = True
        ' Filter 2 is expected to invert: the source blue of 30 becomes 255 − 30 = 225, and the
        ' range allows for JPEG error.
        CType(Settings.Filter_FilterList(2), IFilter).CheckedState = CheckState.Checked
        ' Entry 5 of the filter list is cast to RotateAndFlip, so the turn can be set on it.
        Dim Turn As RotateAndFlip = Settings.Filter_FilterList(5)
        Turn.CheckedState = CheckState.Checked
        Turn.RotateFlip = RotateFlipType.Rotate90FlipNone

        Assert.Empty(Process(New String() {Source}, New Profile() {Settings}))
        Using Saved As New Bitmap(Path.Combine(Folder, "out", "small", "photo small.jpg"))
            Assert.True(ImageFormat.Jpeg.Equals(Saved.RawFormat))
            Assert.Equal(New Size(160, 240), Saved.Size)
            Dim Inverted As Color = Saved.GetPixel(100, 200)
            Assert.InRange(CInt(Inverted.B), 215, 235)
            ' The trial notice's black box, drawn on the turned image.
            Assert.InRange(CInt(Saved.GetPixel(2, 16).R), 0, 40)
            ' Just below the box the inverted image shows: the red of 10 becomes 245, inside 200
            ' to 255.
            Assert.InRange(CInt(Saved.GetPixel(2, 30).R), 200, 255)
        End Using
    End Sub

    <Fact>
    Public Sub EachFormatIsWrittenWithItsExtension()
        Dim Folder As String = NewFolder()
        Dim Sources As New List(Of String)
        Dim Profiles As New List(Of Profile)
        ' Each image gets its own profile, so formats 0 to 4 are each written once.
        For Format As Integer = 0 To 4
            Sources.Add(MakeImage(Folder, "image" & Format & ".png", 30, 20, Color.Orange, ImageFormat.Png))
            Dim Settings As CustomProfile = NewProfile(Folder, "%OriginalFilename% (Modified)")
            Settings.Convert_ConvertImage = True
            Settings.Convert_OutputFormat = Format
            Profiles.Add(Settings)
        Next
        Assert.Empty(Process(Sources.ToArray, Profiles.ToArray))
        ' Both tables are indexed by format number, matching the formats set above.
        Dim Expected() As ImageFormat = {ImageFormat.Bmp, ImageFormat.Jpeg, ImageFormat.Gif, ImageFormat.Tiff, ImageFormat.Png}
        Dim Extensions() As String = {"bmp", "jpg", "gif", "tiff", "png"}
        For Format As Integer = 0 To 4
            Using Saved As New Bitmap(Path.Combine(Folder, "image" & Format & " (Modified)." & Extensions(Format)))
                Assert.True(Expected(Format).Equals(Saved.RawFormat), Extensions(Format))
                ' No resize is set, so every output keeps the 30x20 size.
                Assert.Equal(New Size(30, 20), Saved.Size)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub TakenNamesAreNumberedAndOverwriteReplacesTheOriginal()
        Dim Folder As String = NewFolder()
        Dim Source As String = MakeImage(Folder, "my.pic.gif", 40, 30, Color.Red, ImageFormat.Gif)
        ' An empty file name still yields " (Modified)" after the source name, beside the source.
        Dim Same As CustomProfile = NewProfile("%OriginalLocation%", "")
        ' The same source is listed twice. The second output finds the name taken and gets " (1)"
        ' added before the extension.
        Assert.Empty(Process(New String() {Source, Source}, New Profile() {Same, Same}))
        Assert.True(File.Exists(Path.Combine(Folder, "my.pic (Modified).gif")))
        Using Numbered As New Bitmap(Path.Combine(Folder, "my.pic (Modified) (1).gif"))
            Assert.True(ImageFormat.Gif.Equals(Numbered.RawFormat))
        End Using

        ' The file name "ignored" is never used, because overwriting writes to the source's own
        ' path.
        Dim Overwrite As CustomProfile = NewProfile("%OriginalLocation%", "ignored")
        Overwrite.Rename_OverwriteExistingImage = True
        Overwrite.Resize_ResizeImage = True
        ' Units 1 is percent: 50% of 40x30 is 20x15.
        Overwrite.Resize_Units = 1
        Overwrite.Resize_ImageWidth = 50
        Overwrite.Resize_ImageHeight = 50
        Assert.Empty(Process(New String() {Source}, New Profile() {Overwrite}))
        Using Replaced As New Bitmap(Source)
            Assert.Equal(New Size(20, 15), Replaced.Size)
        End Using
        ' Three files: the replaced original and the two numbered copies. Overwriting added none.
        Assert.Equal(3, Directory.GetFiles(Folder).Length)
    End Sub

    <Fact>
    Public Sub ResizingHonoursUnitsAndProportions()
        Dim Folder As String = NewFolder()
        Dim Source As String = Path.Combine(Folder, "inch.png")
        Using Picture As New Bitmap(200, 100)
            Picture.Save(Source, ImageFormat.Png)
        End Using
        ' Units: pixels, percent, centimetres, millimetres, inches at 96 dpi; then proportions from the
        ' width and from the height.
        Dim Cases As Object()() = {
            New Object() {0, 50.0, 40.0, False, False, New Size(50, 40)},
            New Object() {1, 50.0, 10.0, False, False, New Size(100, 10)},
            New Object() {2, 2.54, 1.27, False, False, New Size(96, 48)},
            New Object() {3, 25.4, 50.8, False, False, New Size(96, 192)},
            New Object() {4, 1.0, 0.5, False, False, New Size(96, 48)},
            New Object() {0, 80.0, 0.0, True, True, New Size(80, 40)},
            New Object() {0, 999.0, 30.0, True, False, New Size(60, 30)}}
        ' A new processor is used for each case, and Cleanup ends it before the next case.
        For Each Item As Object() In Cases
            Dim Processor As New ImageFunctions
            Processor.OpenImage(Source, True)
            ' Each row gives units, width, height, two flags and the expected size. For example,
            ' 2.54 cm at 96 dpi gives 96 pixels, and 1.27 cm gives 48. In the last row, width 999
            ' is ignored and height 30 gives width 60 at the 2:1 ratio.
            Processor.ResizeImage(Item(0), Item(1), Item(2), Item(3), True, Item(4))
            ' Format 4 writes PNG. The file is deleted after each case, so the next check reads
            ' only its own output.
            Processor.SaveImage(Folder, "out.png", True, 4)
            Processor.Cleanup()
            Using Saved As New Bitmap(Path.Combine(Folder, "out.png"))
                Assert.Equal(CType(Item(5), Size), Saved.Size)
            End Using
            File.Delete(Path.Combine(Folder, "out.png"))
        Next
        ' A Custom setting that gives the height alone, processed as the window does.
        Dim ByHeight As CustomProfile = NewProfile(Folder, "by height")
        ByHeight.Resize_ResizeImage = True
        ByHeight.Resize_ImageHeight = 50
        ByHeight.Resize_DefineImageWidthOnly = False
        ByHeight.Resize_DefineImageHeightOnly = True
        ByHeight.Resize_Settings.ConstrainProportions = True
        ' Height 50 with proportions kept turns 200x100 into 100x50.
        Assert.Empty(Process(New String() {Source}, New Profile() {ByHeight}))
        Using Saved As New Bitmap(Path.Combine(Folder, "by height.png"))
            Assert.Equal(New Size(100, 50), Saved.Size)
        End Using
        ' BMPs, and JPEGs saved without a density, report none: 96 dpi is taken for them.
        For Each Source In New String() {MakeImage(Folder, "plain.bmp", 30, 30, Color.Red, ImageFormat.Bmp), MakeImage(Folder, "plain.jpg", 30, 30, Color.Red, ImageFormat.Jpeg)}
            Dim Processor As New ImageFunctions
            Processor.OpenImage(Source, True)
            ' Two by one inches at 96 dpi gives 192x96 for both the BMP and the JPEG.
            Processor.ResizeImage(4, 2.0, 1.0, False, True)
            Processor.SaveImage(Folder, "out.png", True, 4)
            Processor.Cleanup()
            Using Saved As New Bitmap(Path.Combine(Folder, "out.png"))
                Assert.Equal(New Size(192, 96), Saved.Size)
            End Using
            File.Delete(Path.Combine(Folder, "out.png"))
        Next
    End Sub

    <Fact>
    Public Sub AFailingImageIsListedAndTheOthersAreProcessed()
        Dim Folder As String = NewFolder()
        Dim Gone As String = MakeImage(Folder, "gone.png", 10, 10, Color.Red, ImageFormat.Png)
        Dim Kept As String = MakeImage(Folder, "kept.png", 10, 10, Color.Red, ImageFormat.Png)
        Using Closer As New DialogCloser
            Dim Window As New frmAdvancedMode
            Window.Show()
            ' Both rows share one profile object.
            Window.ListviewFunctions.AddFiles(New String() {Gone, Kept})
            Window.ImageProfilesList(0) = NewProfile(Folder, "%OriginalFilename% (Modified)")
            Window.ImageProfilesList(1) = Window.ImageProfilesList(0)
            ' The file is deleted after it is listed, so it fails only when processing opens it.
            File.Delete(Gone)
            Dim Progress As New frmProgressWindow(Window)
            ' The images are processed on a second thread, which must leave the window's controls to it.
            Control.CheckForIllegalCrossThreadCalls = True
            ' Show starts the run through the window's Load, unlike Process above.
            Progress.Show()
            Dim Waited As Integer = 0
            ' The loop waits for the Close caption, at most 1500 × 20 ms, which is 30 seconds.
            ' DoEvents lets the window handle what the processing thread hands it.
            While Progress.cmdCancel.Text <> "&Close" And Waited < 1500
                Application.DoEvents()
                Threading.Thread.Sleep(20)
                Waited += 1
            End While
            ' The cross-thread check is turned off again before the asserts, which can throw, and
            ' it stays on only while the run is in progress.
            Control.CheckForIllegalCrossThreadCalls = False
            Assert.True(Progress.pnlOperationComplete.Visible)
            Assert.Equal("Unable to open image. (gone.png)", Closer.Seen.OfType(Of frmError).Single.lstErrors.Items(0))
            ' The second image is written even though the first failed.
            Assert.True(File.Exists(Path.Combine(Folder, "kept (Modified).png")))
            Progress.Close()
            Window.Close()
        End Using
    End Sub

    <Fact>
    Public Sub TheDoneWindowsCloseLinkEndsTheProgram()
        Dim Folder As String = NewFolder()
        Dim StillRunning As Boolean = False, WindowLeftToTheEnd As Boolean = False
        ' The window's loop on the test's own thread, as Loader.Main runs it. Timers act as the user:
        ' one presses Process, the other clicks the link once processing is done. Mono posts a loop's
        ' quit to its main window, which Application.Exit may have destroyed already: so a loop still
        ' running at the deadline gets a window of its own, closed at once, and the test fails.
        Using Closer As New DialogCloser, Start As New Timer, User As New Timer, Deadline As New Timer
            ' The progress window is left open, because the user timer must click its link.
            Closer.CloseWhen = Function(Shown) Not TypeOf Shown Is frmProgressWindow
            Dim Window As New frmAdvancedMode
            ' The loop ends when the context's main form closes, or when Application.Exit is
            ' called.
            Dim Program As New ApplicationContext(Window)
            Window.Show()
            Window.ListviewFunctions.AddFiles(New String() {MakeImage(Folder, "a.png", 10, 10, Color.Red, ImageFormat.Png)})
            Window.ImageProfilesList(0) = NewProfile(Folder, "%OriginalFilename% (Modified)")
            ' Start fires once, presses Process and stops, so processing begins only after the
            ' loop runs.
            AddHandler Start.Tick, Sub()
                                       Start.Stop()
                                       Window.cmdProcess.PerformClick()
                                   End Sub
            ' User polls until the completion panel shows. It then records whether the main window
            ' is still undisposed when the progress window closes.
            AddHandler User.Tick, Sub()
                                      Dim Progress As frmProgressWindow = Application.OpenForms.OfType(Of frmProgressWindow).FirstOrDefault
                                      If Progress Is Nothing OrElse Not Progress.pnlOperationComplete.Visible Then Exit Sub
                                      User.Stop()
                                      AddHandler Progress.FormClosed, Sub() WindowLeftToTheEnd = Not Window.IsDisposed
                                      LinkClicked(Progress.lnkCloseApplication)
                                  End Sub
            AddHandler Deadline.Tick, Sub()
                                          StillRunning = True
                                          Program.MainForm = New Form
                                          Program.MainForm.Show()
                                          Program.MainForm.Close()
                                      End Sub
            ' The deadline is 30 seconds, after which the loop is forced to end and the test
            ' fails.
            Deadline.Interval = 30000
            Start.Start()
            User.Start()
            Deadline.Start()
            ' Run blocks until the loop quits; the asserts follow.
            Application.Run(Program)
        End Using
        Assert.False(StillRunning, "the program still runs")
        Assert.True(WindowLeftToTheEnd)
        Assert.True(File.Exists(Path.Combine(Folder, "a (Modified).png")))
    End Sub

    <Fact>
    Public Sub CancelStopsAfterTheCurrentImage()
        Dim Folder As String = NewFolder()
        Dim Sources As New List(Of String)
        For i As Integer = 1 To 8
            ' Eight 1600x1200 images, enlarged to 200% below, take long enough that the cancel
            ' lands while the first is being processed.
            Sources.Add(MakeImage(Folder, "big" & i & ".png", 1600, 1200, Color.Teal, ImageFormat.Png))
        Next
        Dim Enlarge As CustomProfile = NewProfile(Folder, "%OriginalFilename% (Modified)")
        Enlarge.Resize_ResizeImage = True
        Enlarge.Resize_Units = 1
        Enlarge.Resize_ImageWidth = 200
        Enlarge.Resize_ImageHeight = 200
        Using Closer As New DialogCloser
            ' The cancel question is answered with its Yes button rather than closed.
            Closer.Answer = "Yes"
            Dim Window As New frmAdvancedMode
            Window.Show()
            Window.ListviewFunctions.AddFiles(Sources.ToArray)
            For i As Integer = 0 To Sources.Count - 1
                Window.ImageProfilesList(i) = Enlarge
            Next
            Dim Progress As New frmProgressWindow(Window)
            ' The cancel click is posted after Shown, so it runs inside the dialog's own loop.
            AddHandler Progress.Shown, Sub() Progress.BeginInvoke(New MethodInvoker(AddressOf Progress.cmdCancel.PerformClick))
            Progress.ShowDialog(Window)
            Assert.Equal("Are you sure you would like to cancel?", Closer.Messages.Last)
            ' The wait is 60 × 50 ms, three seconds, so that the image in progress can finish.
            For Waited As Integer = 1 To 60
                Application.DoEvents()
                Threading.Thread.Sleep(50)
            Next
            ' Exactly one output exists: the image being processed when cancel was answered.
            Assert.Single(Directory.GetFiles(Folder, "*(Modified).png"))
            Window.Close()
        End Using
    End Sub

End Class

''' <summary>
''' The trial check that both modes run before processing. It uses up the trial, so it runs after
''' every other test (TrialRunsLast), and counts on from the uses that they counted.
''' </summary>
Public Class TrialTests
    Inherits WindowTest

    <Fact>
    Public Sub TheTrialCountsEachRunAndRefusesTheTwentySixth()
        Dim Folder As String = NewFolder()
        Using Closer As New DialogCloser
            Closer.CloseWhen = WhenProcessed()
            Dim Window As New frmAdvancedMode
            Window.Show()
            ' With no images, Process gives the empty-list message and starts no run.
            Window.cmdProcess.PerformClick()
            Assert.Equal("Please, add some images to your list first!", Closer.Messages.Last)
            Window.ListviewFunctions.AddFiles(New String() {MakeImage(Folder, "run.png", 10, 10, Color.Red, ImageFormat.Png)})
            Window.ImageProfilesList(0) = NewProfile(Folder, "run")

            Window.cmdProcess.PerformClick()
            Dim FirstRun As frmProgressWindow = Closer.Seen.OfType(Of frmProgressWindow).Single
            ' The source "run.png" already takes the name "run" in the same folder, so the output
            ' gets " (1)".
            Assert.True(File.Exists(Path.Combine(Folder, "run (1).png")))
            ' The third word of the label is the uses left. For example, "You have 20 uses left…"
            ' gives 25 − 20 = 5 uses counted.
            Dim Count As Integer = 25 - CInt(Split(FirstRun.lblUsesLeft.Text)(2))
            ' This run counts at least one, and the earlier tests left at least one use.
            Assert.InRange(Count, 1, 24)
            Assert.Equal("You have " & (25 - Count) & " uses left in your Trial Period.", FirstRun.lblUsesLeft.Text)

            ' The runs after it count up one by one to the 25th; the run after that is refused.
            Dim Trial As Boolean, Refused As Boolean
            ' Each call adds one to the count and stays in trial up to the 25th.
            For Run As Integer = Count + 1 To 25
                frmAdvancedMode.CheckTrial(Count, Trial, Refused)
                Assert.Equal(Run, Count)
                Assert.True(Trial And Not Refused)
            Next
            ' The 26th call is refused.
            frmAdvancedMode.CheckTrial(Count, Trial, Refused)
            Assert.True(Refused)
            ' Process now opens the trial-expired page, the last window the closer saw.
            Window.cmdProcess.PerformClick()
            Dim Expired As frmHelp = Closer.Seen.Last
            Assert.Equal(Application.StartupPath & "\Content\TrialExpired.htm", GetType(frmHelp).GetField("Address", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Expired))
            Window.Close()
        End Using
    End Sub

End Class

''' <summary>
''' Orders the test classes as xunit does, but for TrialTests, which comes last.
''' </summary>
Public Class TrialRunsLast
    Implements ITestCollectionOrderer

    Public Function OrderTestCollections(ByVal Collections As IEnumerable(Of Abstractions.ITestCollection)) As IEnumerable(Of Abstractions.ITestCollection) Implements ITestCollectionOrderer.OrderTestCollections
        ' OrderBy sorts False before True and keeps equal keys in order. Every other collection
        ' therefore keeps its place, and TrialTests, whose display name ends with its full type
        ' name, goes last.
        Return Collections.OrderBy(Function(Collection) Collection.DisplayName.EndsWith(GetType(TrialTests).FullName))
    End Function
End Class
