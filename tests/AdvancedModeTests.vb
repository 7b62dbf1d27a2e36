''' <summary>
''' The jobs of the Advanced mode window, driven through its own menus, buttons and helpers, below
''' their dialogs.
''' </summary>
Public Class AdvancedModeTests
    Inherits WindowTest

    ''' <summary>
    ''' Creates and shows a new Advanced mode window, then passes any given paths to its
    ''' ListviewFunctions.AddFiles. With no paths, the list starts empty.
    ''' </summary>
    Private Function OpenWindow(ByVal Closer As DialogCloser, ByVal ParamArray Files() As String) As frmAdvancedMode
        Dim Window As New frmAdvancedMode
        Window.Show()
        If Files.Length > 0 Then Window.ListviewFunctions.AddFiles(Files)
        Return Window
    End Function

    <Fact>
    Public Sub AddingFilesListsImagesAndReportsTheOthers()
        Dim Folder As String = NewFolder()
        Dim Picture As String = MakeImage(Folder, "photo.png", 120, 80, Color.Red, ImageFormat.Png)
        ' This is a text file with an image extension, so the extension alone must not be enough
        ' to list it.
        File.WriteAllText(Path.Combine(Folder, "notes.png"), "no image")
        Using Closer As New DialogCloser
            ' Both paths go to one AddFiles call. Only the real picture may become a row.
            Dim Window As frmAdvancedMode = OpenWindow(Closer, Picture, Path.Combine(Folder, "notes.png"))
            Assert.Equal(1, Window.lvwImages.Items.Count)
            Dim Row As ListViewItem = Window.lvwImages.Items(0)
            ' Checks the name, setting, size, format and full path in sub-items 0, 1, 2, 4 and 6.
            ' Sub-items 3 and 5 are not checked. Comparing arrays shows all five values when one
            ' differs.
            Assert.Equal(New String() {"photo.png", "Default", "120x80", "PNG", Picture}, New String() {Row.Text, Row.SubItems(1).Text, Row.SubItems(2).Text, Row.SubItems(4).Text, Row.SubItems(6).Text})
            Assert.Equal(1, Window.ImageList.Images.Count)
            ' Assert.Same checks by reference: a new row is tied to the shared DefaultProfile
            ' instance itself, not to a copy.
            Assert.Same(DefaultProfile.GetInstance, Window.ImageProfilesList(0))
            Assert.Equal(" Items in list: 1", Window.StatusBar.Panels(1).Text)
            ' Single fails unless the closer saw exactly one error window for the rejected file.
            Dim Errors As frmError = Closer.Seen.OfType(Of frmError).Single
            Assert.Equal("Unable to add file. (notes.png)", Errors.lstErrors.Items(0))
            Window.Close()
        End Using
    End Sub

    <Fact>
    Public Sub DirectoryAndDropAddImagesAndAnEmptyClipboardIsRefused()
        Dim Folder As String = NewFolder()
        MakeImage(Folder, "one.jpg", 30, 20, Color.Green, ImageFormat.Jpeg)
        File.WriteAllText(Path.Combine(Folder, "readme.txt"), "text")
        Dim Dropped As String = MakeImage(NewFolder(), "two.bmp", 10, 10, Color.Blue, ImageFormat.Bmp)
        Using Closer As New DialogCloser
            Dim Window As frmAdvancedMode = OpenWindow(Closer)
            ' The folder holds one picture and one text file. The picture must be the first row.
            Window.ListviewFunctions.AddDirectory(Window.lvwImages, Window.ImageList, Window.ImageProfilesList, Window.StatusBar, Window.CustomStatusBarPanel, Folder)
            Assert.Equal("one.jpg", Window.lvwImages.Items(0).Text)

            Dim Data As New DataObject(DataFormats.FileDrop, New String() {Dropped})
            ' OnDragDrop is protected, so it is called by reflection. This raises the list's
            ' DragDrop event with FileDrop data, as a real drop of one file would.
            GetType(Control).GetMethod("OnDragDrop", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Window.lvwImages, New Object() {New DragEventArgs(Data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)})
            ' The dropped file is appended after the folder's picture, at index 1.
            Assert.Equal("two.bmp", Window.lvwImages.Items(1).Text)

            ' Mono gives no data object for a clipboard that nothing owns.
            Clipboard.Clear()
            ' Checks the precondition. If the clipboard still gave data, the refusal below would
            ' not be tested.
            Assert.Null(Clipboard.GetDataObject)
            Window.mnuFile_AddFiles_FromClipboard.PerformClick()
            ' Single requires exactly one message box, and the refused paste leaves the two
            ' earlier rows as they were.
            Assert.Equal("Your Clipboard does not contain a valid image file!", Closer.Messages.Single)
            Assert.Equal(2, Window.lvwImages.Items.Count)
            Window.Close()
        End Using
    End Sub

    <Fact>
    Public Sub RemovingKeepsRowsImagesAndProfilesInStep()
        Dim Folder As String = NewFolder()
        Dim Files As New List(Of String)
        For Each Name As String In New String() {"a.png", "b.png", "c.png"}
            Files.Add(MakeImage(Folder, Name, 8, 8, Color.White, ImageFormat.Png))
        Next
        Using Closer As New DialogCloser
            Dim Window As frmAdvancedMode = OpenWindow(Closer, Files.ToArray)
            ' Only c.png is selected, so clicking Custom gives just that row its own profile. That
            ' profile is kept to follow it by reference after the removal.
            Window.lvwImages.Items(2).Selected = True
            Window.optCustom.PerformClick()
            Dim Custom As Object = Window.ImageProfilesList(2)

            ' Inverting the selection of {2} over three rows gives {0, 1}.
            Window.mnuEdit_InvertSelection.PerformClick()
            Assert.Equal(New Integer() {0, 1}, Window.lvwImages.SelectedIndices.Cast(Of Integer).ToArray)
            ' Deselecting a.png leaves b.png as the only row removed.
            Window.lvwImages.Items(0).Selected = False
            Window.mnuEdit_RemoveItems_RemoveItems.PerformClick()
            Assert.Equal(New String() {"a.png", "c.png"}, Window.lvwImages.Items.Cast(Of ListViewItem).Select(Function(Row) Row.Text).ToArray)
            ' The profile list shifts with the rows. c.png's custom profile moves from index 2 to
            ' index 1.
            Assert.Same(Custom, Window.ImageProfilesList(1))
            Assert.Equal(2, Window.ImageList.Images.Count)
            ' The thumbnail is removed too, and c.png's ImageIndex is renumbered from 2 to 1. Row,
            ' thumbnail and profile of each image therefore share one index.
            Assert.Equal(1, Window.lvwImages.Items(1).ImageIndex)

            Window.mnuEdit_SelectAll.PerformClick()
            Assert.Equal(2, Window.lvwImages.SelectedItems.Count)
            ' ClearList empties the profile list and updates the status panel, not just the rows.
            Window.ListviewFunctions.ClearList(False)
            Assert.Equal(0, Window.ImageProfilesList.Count)
            Assert.Equal(" Items in list: 0", Window.StatusBar.Panels(1).Text)
            Window.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ListIsSavedAndOpenedWithEachImagesSettings()
        Dim Folder As String = NewFolder()
        Dim First As String = MakeImage(Folder, "first.png", 20, 10, Color.Red, ImageFormat.Png)
        Dim Second As String = MakeImage(Folder, "second.gif", 10, 20, Color.Blue, ImageFormat.Gif)
        Dim ListFile As String = Path.Combine(Folder, "pictures.icr")
        Using Closer As New DialogCloser
            Dim Window As frmAdvancedMode = OpenWindow(Closer, First, Second)
            Dim Custom As New CustomProfile
            Custom.Resize_ObtainFromDefaults = False
            Custom.Resize_ImageWidth = 640
            ' The profile is set directly, so the Custom column text is set by hand to match.
            Window.ImageProfilesList(1) = Custom
            Window.lvwImages.Items(1).SubItems(1).Text = "Custom"
            ' Default's output format is 2 when the list is saved. It is changed to 3 afterwards,
            ' and must come back as 2 after opening.
            DefaultProfile.GetInstance.Convert_OutputFormat = 2

            ' The closer supplies this path to the file dialog. The save below and the open after
            ' it both use it.
            Closer.FileName = ListFile
            Window.mnuFile_SaveListAs.PerformClick()
            Assert.Equal(ListFile, Window.CurrentList)
            ' After saving, the window records the list's path and shows it in its title.
            Assert.Equal("Image Converter & Resizer - " & ListFile, Window.Text)

            ' The Default setting changed after the list was saved; the list brings its own back.
            DefaultProfile.GetInstance.Convert_OutputFormat = 3
            Window.ListviewFunctions.ClearList(False)
            Window.mnuFile_OpenList.PerformClick()
            Assert.Equal(New String() {"first.png", "second.gif"}, Window.lvwImages.Items.Cast(Of ListViewItem).Select(Function(Row) Row.Text).ToArray)
            Assert.Equal(2, Window.ImageList.Images.Count)
            ' The first row is tied to the shared Default instance again. Opening a list restores
            ' Default's settings into that singleton rather than replacing it.
            Assert.Same(DefaultProfile.GetInstance, Window.ImageProfilesList(0))
            Assert.Equal(2, DefaultProfile.GetInstance.Convert_OutputFormat)
            Dim Opened As CustomProfile = Window.ImageProfilesList(1)
            Assert.False(Opened.Resize_ObtainFromDefaults)
            ' Resize_ImageWidth is compared as a Long, 640L.
            Assert.Equal(640L, Opened.Resize_ImageWidth)
            ' The opened custom profile must hold seven filters.
            Assert.Equal(7, Opened.Filter_FilterList.Count)
            Assert.Equal(" Items in list: 2", Window.StatusBar.Panels(1).Text)
            Window.ListviewFunctions.AddFiles(New String() {First})
            ' A file added after opening still gets the same singleton.
            Assert.Same(DefaultProfile.GetInstance, Window.ImageProfilesList(2))

            ' A file that holds objects of another kind is refused before any of them is made.
            Dim Foreign As String = Path.Combine(Folder, "foreign.icr")
            Using Writer As New FileStream(Foreign, FileMode.Create)
                ' BinaryFormatter writes an ArrayList holding an ArrayList and a NotInAList
                ' object. This shape could pass for a list, but it contains a type of its own.
                Call New Runtime.Serialization.Formatters.Binary.BinaryFormatter().Serialize(Writer, New ArrayList(New Object() {New ArrayList, New NotInAList}))
            End Using
            Closer.FileName = Foreign
            Window.mnuFile_OpenList.PerformClick()
            ' Made turns True when a NotInAList is deserialized. Staying False shows the open
            ' stopped before building any object from the file.
            Assert.False(NotInAList.Made)
            Assert.Equal("Invalid File Format. Unable to open list!", Closer.Messages.Last)
            Assert.Equal(3, Window.lvwImages.Items.Count)
            ' The failed open changes neither the three rows nor the recorded list path.
            Assert.Equal(ListFile, Window.CurrentList)
            Window.Close()
        End Using
    End Sub

    <Fact>
    Public Sub AnEmptyListOrOneWithNoSelectionShowsNoImagesSettings()
        Dim Folder As String = NewFolder()
        Using Closer As New DialogCloser
            ' Question boxes are answered Yes, so the clear command below empties the list.
            Closer.Answer = "Yes"
            Dim Window As frmAdvancedMode = OpenWindow(Closer, MakeImage(Folder, "a.png", 8, 8, Color.White, ImageFormat.Png))
            Assert.True(Window.pnlConvert.Visible)
            Window.mnuEdit_RemoveItems_ClearList.PerformClick()
            ' With nothing in the list, the error panel shows the empty-list warning, and neither
            ' setting option is checked.
            Assert.True(Window.pnlError.Visible And Window.lblEmptyListWarning.Visible)
            Assert.StartsWith("Your list is empty.", Window.lblEmptyListWarning.Text)
            Assert.False(Window.optDefault.Checked Or Window.optCustom.Checked)
            ClickOn(Window.cmdConvert)
            ' Clicking Convert then does not open its panel.
            Assert.False(Window.pnlConvert.Visible)

            Window.ListviewFunctions.AddFiles(New String() {MakeImage(Folder, "b.png", 8, 8, Color.White, ImageFormat.Png)})
            Closer.FileName = Path.Combine(Folder, "one.icr")
            Window.mnuFile_SaveListAs.PerformClick()
            ' The one-row list is saved and opened again. The row comes back with nothing
            ' selected.
            Window.mnuFile_OpenList.PerformClick()
            Assert.Equal(1, Window.lvwImages.Items.Count)
            ' With rows but no selection, the error panel shows lblErrorText instead of the
            ' empty-list warning.
            Assert.True(Window.pnlError.Visible And Window.lblErrorText.Visible)
            ClickOn(Window.cmdRename)
            ' The Rename panel stays hidden as well.
            Assert.False(Window.pnlRename.Visible)
            Window.Close()
        End Using
    End Sub

    <Fact>
    Public Sub FilePropertiesShowsTheSelectedImagesFile()
        Dim Picture As String = MakeImage(NewFolder(), "photo.png", 20, 10, Color.Red, ImageFormat.Png)
        Using Closer As New DialogCloser
            Dim Window As frmAdvancedMode = OpenWindow(Closer, Picture)
            Window.mnuView_FileProperties.PerformClick()
            ' This text is what ShellExec.ShellExecuteEx builds for the properties verb. It
            ' includes the name, then the folder, each ending in vbCrLf.
            Dim Shown As String = Closer.Messages.Last
            Assert.StartsWith("Name: photo.png" & vbCrLf & "Folder: " & Path.GetDirectoryName(Picture) & vbCrLf, Shown)
            ' The size is formatted with "#,##0", so for example 1234 bytes reads 1,234. The type
            ' is the upper-cased extension without its dot: ".png" gives "PNG File".
            Assert.Contains("Size: " & Format(New FileInfo(Picture).Length, "#,##0") & " bytes" & vbCrLf & "Type: PNG File", Shown)
            Window.Close()
        End Using
    End Sub

    <Fact>
    Public Sub DefaultAndCustomSwitchTheSelectionsProfileAndPanels()
        Dim Folder As String = NewFolder()
        Dim Files() As String = {MakeImage(Folder, "a.png", 8, 8, Color.White, ImageFormat.Png), MakeImage(Folder, "b.png", 8, 8, Color.White, ImageFormat.Png)}
        Using Closer As New DialogCloser
            Dim Window As frmAdvancedMode = OpenWindow(Closer, Files)
            Window.lvwImages.Items(0).Selected = True
            Window.lvwImages.Items(1).Selected = False
            ' Only a.png is selected, so the context menu's Custom item changes just that row. It
            ' gets a CustomProfile and its column reads Custom.
            Window.mnuListContextMenu_UseSetting_Custom.PerformClick()
            Assert.IsType(Of CustomProfile)(Window.ImageProfilesList(0))
            Assert.Equal("Custom", Window.lvwImages.Items(0).SubItems(1).Text)
            Assert.Equal("Configure Custom Settings", Window.lblConfigureSettings.Text)
            Assert.True(Window.chkObtainConvertSettingsFromDefaults.Visible)
            ' The custom panels offer the obtain-from-defaults check. The convert check starts
            ' disabled for a fresh custom profile.
            Assert.False(Window.chkConvertImage.Enabled)
            ' Choosing Custom again keeps the image's own settings.
            Dim Custom As Object = Window.ImageProfilesList(0)
            Window.optCustom.PerformClick()
            Assert.Same(Custom, Window.ImageProfilesList(0))

            ' A selection mixing both settings shows neither, and no settings panel.
            Window.lvwImages.Items(1).Selected = True
            ' a.png is Custom and b.png Default, so neither option is checked. The error panel
            ' replaces the Convert panel.
            Assert.False(Window.optDefault.Checked Or Window.optCustom.Checked)
            Assert.True(Window.pnlError.Visible)
            Assert.False(Window.pnlConvert.Visible)

            Window.optDefault.PerformClick()
            ' Default applies to the whole selection. a.png goes back to the singleton, and the
            ' Convert panel shows again.
            Assert.Same(DefaultProfile.GetInstance, Window.ImageProfilesList(0))
            Assert.Equal("Configure Default Settings", Window.lblConfigureSettings.Text)
            Assert.True(Window.pnlConvert.Visible)
            Window.Close()
        End Using
    End Sub

    <Fact>
    Public Sub SettingsPanelsSaveToTheSelectedCustomImages()
        Dim Folder As String = NewFolder()
        Using Closer As New DialogCloser
            Dim Window As frmAdvancedMode = OpenWindow(Closer, MakeImage(Folder, "a.png", 8, 8, Color.White, ImageFormat.Png))
            Window.lvwImages.Items(0).Selected = True
            Window.optCustom.PerformClick()
            Dim Custom As CustomProfile = Window.ImageProfilesList(0)

            ClickOn(Window.cmdResize)
            Assert.True(Window.pnlResize.Visible)
            ' The width box is disabled while resize settings still come from the defaults.
            Assert.False(Window.txtWidth.Enabled)
            Window.chkObtainResizeSettingsFromDefaults.Checked = False
            Window.chkResizeImage.Checked = True
            Assert.True(Window.txtWidth.Enabled)
            Window.txtWidth.Text = "640"
            ' Each control writes straight into the custom profile as it changes; no save step is
            ' needed.
            Assert.False(Custom.Resize_ObtainFromDefaults)
            Assert.True(Custom.Resize_ResizeImage)
            Assert.Equal(640L, Custom.Resize_ImageWidth)

            Dim Cancelled As New frmResizeSettings(Window)
            Cancelled.Show()
            Cancelled.chkConstrainProportions.Checked = True
            Cancelled.chkResampleImage.Checked = False
            ' Cancel throws away both changed checks. ConstrainProportions stays False and
            ' ResampleImage stays True.
            Cancelled.cmdCancel.PerformClick()
            Assert.False(Custom.Resize_Settings.ConstrainProportions)
            Assert.True(Custom.Resize_Settings.ResampleImage)

            Dim Resampling As New frmResizeSettings(Window)
            Resampling.Show()
            Resampling.chkConstrainProportions.Checked = True
            Resampling.cmbResampleMethod.SelectedIndex = 4
            ' OK stores both changes in the custom profile, including resample method 4.
            Resampling.cmdOk.PerformClick()
            Assert.True(Custom.Resize_Settings.ConstrainProportions)
            Assert.Equal(4, Custom.Resize_Settings.ResampleMethod)
            ' After OK turns on ConstrainProportions, the width-only option becomes visible in the
            ' window.
            Assert.True(Window.optDefineWidthOnly.Visible)

            Dim Sizes As New frmPredefinedSize(Window)
            Sizes.Show()
            Sizes.lstSizes.SelectedItem = "800x600"
            Sizes.cmdOk.PerformClick()
            ' The entry "800x600" is split into width 800 and height 600, and Resize_Units is set
            ' to 0.
            Assert.Equal(New Long() {800, 600}, New Long() {Custom.Resize_ImageWidth, Custom.Resize_ImageHeight})
            Assert.Equal(0, Custom.Resize_Units)

            ClickOn(Window.cmdConvert)
            Window.chkObtainConvertSettingsFromDefaults.Checked = False
            Window.chkConvertImage.Checked = True
            Window.cmbOutputFormat.SelectedIndex = 1
            ' Once the output format is set to index 1, the convert settings button is enabled.
            Assert.True(Window.cmdConvertSettings.Enabled)
            Dim Quality As New frmConvertSettings(Window)
            Quality.Show()
            Quality.cmbQualityLevel.SelectedIndex = 0
            Quality.cmdOk.PerformClick()
            ' Quality level index 0 is stored as quality 20.
            Assert.Equal(20, Custom.Convert_JPGSettings.Quality)

            ClickOn(Window.cmdRename)
            Window.chkObtainRenameSettingsFromDefaults.Checked = False
            Window.mnuChooseLocationContextMenu_OriginalImageLocation.PerformClick()
            Window.chkOverwriteExistingImage.Checked = True
            Assert.False(Window.txtLocation.Enabled)
            Assert.True(Custom.Rename_OverwriteExistingImage)
            ' Choosing the original location stores the token %OriginalLocation% and disables the
            ' location box.
            Assert.Equal("%OriginalLocation%", Custom.Rename_Location)

            ClickOn(Window.cmdFilters)
            Window.chkObtainFilterSettingsFromDefaults.Checked = False
            Window.lstFilters.SetItemChecked(2, True)
            Window.lstFilters.SelectedIndex = 2
            ' Checking filter 2 marks it in the custom profile's own filter list, while Default's
            ' filter 2 stays unchecked. The two lists are separate once obtain-from-defaults is
            ' off.
            Assert.Equal(CheckState.Checked, CType(Custom.Filter_FilterList(2), IFilter).CheckedState)
            Assert.Equal(CheckState.Unchecked, CType(DefaultProfile.GetInstance.Filter_FilterList(2), IFilter).CheckedState)
            Window.Close()
        End Using
    End Sub

    <Fact>
    Public Sub CustomProfileTakesEachSectionFromDefaultsOnlyWhenAsked()
        Dim Custom As New CustomProfile
        Custom.Convert_ObtainFromDefaults = False
        Custom.Convert_ConvertImage = True
        Custom.Convert_OutputFormat = 4
        Custom.Rename_Filename = "own name"
        Custom.Filter_ObtainFromDefaults = False
        ' Each section is taken on its own. Convert and Filter have ObtainFromDefaults False, so
        ' they come from Custom. Rename and Resize come from Default, which is why "own name" is
        ' ignored.
        Dim Settings As Profile = New ImageFunctions().RetrieveProfileSettings(Custom)
        Assert.True(Settings.Convert_ConvertImage)
        Assert.Equal(4, Settings.Convert_OutputFormat)
        ' Assert.Same shows the filter list is handed over by reference, not copied.
        Assert.Same(Custom.Filter_FilterList, Settings.Filter_FilterList)
        Assert.Equal(DefaultProfile.GetInstance.Rename_Filename, Settings.Rename_Filename)
        Assert.Same(DefaultProfile.GetInstance.Resize_Settings, Settings.Resize_Settings)
        Assert.Same(DefaultProfile.GetInstance, New ImageFunctions().RetrieveProfileSettings(DefaultProfile.GetInstance))
        ' xUnit's Assert.Throws(Of Exception) needs exactly Exception, not a derived type. A plain
        ' Profile, neither Custom nor Default, must raise that.
        Assert.Throws(Of Exception)(Function() New ImageFunctions().RetrieveProfileSettings(New Profile))
    End Sub

    <Fact>
    Public Sub PreviewShowsTheOriginalBesideTheProcessedImage()
        Dim Folder As String = NewFolder()
        Using Closer As New DialogCloser
            Dim Window As frmAdvancedMode = OpenWindow(Closer, MakeImage(Folder, "a.jpg", 40, 30, Color.FromArgb(10, 20, 30), ImageFormat.Jpeg))
            Dim Custom As CustomProfile = NewProfile(Folder, "unused")
            ' Filter 2 is checked on the profile that row 0 uses, so the preview shows filtered
            ' colours.
            CType(Custom.Filter_FilterList(2), IFilter).CheckedState = CheckState.Checked
            Window.ImageProfilesList(0) = Custom
            Dim Preview As New frmPreview(Window, 0)
            ' The preview is made on a second thread, which must leave the window's controls to it.
            Control.CheckForIllegalCrossThreadCalls = True
            Preview.Show()
            Dim Original As PictureBox = Preview.Controls.Find("imgOriginal", True).OfType(Of PictureBox).Single
            Dim Shown As PictureBox = Preview.Controls.Find("imgPreview", True).OfType(Of PictureBox).Single
            For Waited As Integer = 1 To 100
                Application.DoEvents()
                Threading.Thread.Sleep(50)
                ' Polls up to 100 times at 50 ms each, about 5 seconds, pumping messages so the
                ' worker's marshalled calls run. It leaves only after the image is set and more
                ' than 10 rounds have passed (at least 550 ms), so the pane has painted.
                If Shown.Image IsNot Nothing And Waited > 10 Then Exit For
            Next
            ' The flag is shared by all controls, so it is switched off again before the screen
            ' checks.
            Control.CheckForIllegalCrossThreadCalls = False
            ' What the panes paint on the screen, a JPEG's colours give or take a few.
            For Each Pane As KeyValuePair(Of PictureBox, Color) In New Dictionary(Of PictureBox, Color) From {{Original, Color.FromArgb(10, 20, 30)}, {Shown, Color.FromArgb(245, 235, 225)}}
                Using Screen As New Bitmap(1, 1)
                    Using Painter As Graphics = Graphics.FromImage(Screen)
                        ' Copies the screen pixel at (5, 5) inside each pane. This checks what was
                        ' actually painted, not the Image property, so the pane must be on screen
                        ' and uncovered.
                        Painter.CopyFromScreen(Pane.Key.PointToScreen(New Point(5, 5)), Point.Empty, New Size(1, 1))
                    End Using
                    Dim Painted As Color = Screen.GetPixel(0, 0)
                    ' The channel differences added up must stay under 20. A painted (12, 19, 33)
                    ' gives 2 + 1 + 3 = 6 and passes. On failure, the message names the pane and
                    ' its colour.
                    Assert.True(Math.Abs(CInt(Painted.R) - Pane.Value.R) + Math.Abs(CInt(Painted.G) - Pane.Value.G) + Math.Abs(CInt(Painted.B) - Pane.Value.B) < 20, Pane.Key.Name & ": " & Painted.ToString)
                End Using
            Next
            Preview.Close()

            ' A preview that fails says why and closes its window.
            File.Delete(Path.Combine(Folder, "a.jpg"))
            Control.CheckForIllegalCrossThreadCalls = True
            Dim Failed As New frmPreview(Window, 0)
            Failed.Show()
            For Waited As Integer = 1 To 100
                Application.DoEvents()
                Threading.Thread.Sleep(50)
                ' Waits up to about 5 seconds for the failed preview to hide itself.
                If Not Failed.Visible Then Exit For
            Next
            Control.CheckForIllegalCrossThreadCalls = False
            Assert.False(Failed.Visible)
            ' The failure message must start with "Error Occured!" spelled as in the code.
            Assert.StartsWith("Error Occured!", Closer.Messages.Last)
            Window.Close()
        End Using
    End Sub

    <Fact>
    Public Sub HelpMenuOpensItsWindows()
        Using Closer As New DialogCloser
            Dim Window As frmAdvancedMode = OpenWindow(Closer)
            Window.mnuHelp_HowToUseCommandLine.PerformClick()
            Window.mnuHelp_HelpManual.PerformClick()
            Window.mnuHelp_TipsAndTricks.PerformClick()
            Window.mnuHelp_About.PerformClick()
            Dim Help As frmHelp = Closer.Seen.OfType(Of frmHelp).Single
            ' Address is a private field, so reflection reads it. It must be the CommandLine page
            ' under the startup path, joined with a backslash.
            Assert.Equal(Application.StartupPath & "\Content\CommandLine.htm", GetType(frmHelp).GetField("Address", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Help))
            ' The Help Manual item gives a message rather than a window.
            Assert.StartsWith("Unable to find Help Manual!", Closer.Messages.Last)
            Assert.Single(Closer.Seen.OfType(Of frmTipsAndTricks))
            Assert.Equal("Version: 1.2", Closer.Seen.OfType(Of frmAbout).Single.lblVersion.Text)
            Window.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ClosedWindowsAreDisposedSoThatTheirFinalizersLeaveTheProgramRunning()
        ' The windows are opened and closed in another method, so no local here still refers to
        ' the closed dialogs when the collector runs.
        Dim Windows() As Form = ShowAndCloseWindows()
        GC.Collect()
        ' Collecting and then waiting runs the finalizers of every unreachable closed window.
        GC.WaitForPendingFinalizers()
        Application.DoEvents()
        ' DoEvents lets messages caused by those finalizers run. OpenForms must then hold exactly
        ' the two main windows, in order, so no finalizer has closed them or ended the program.
        Assert.Equal(Windows, Application.OpenForms.Cast(Of Form).ToArray)
        For Each Window As Form In Windows
            Window.Close()
        Next
    End Sub

    ''' <summary>
    ''' Opens and closes each window of both modes as the user does, and leaves their main
    ''' windows open; nothing else keeps the closed windows.
    ''' </summary>
    Private Function ShowAndCloseWindows() As Form()
        Dim Folder As String = NewFolder()
        Using Closer As New DialogCloser
            Closer.CloseWhen = WhenProcessed()
            ' The missing path makes adding fail, so an error window is among the dialogs shown.
            Dim Window As frmAdvancedMode = OpenWindow(Closer, MakeImage(Folder, "a.png", 40, 30, Color.Red, ImageFormat.Png), Path.Combine(Folder, "missing.png"))
            Window.ImageProfilesList(0) = NewProfile(Folder, "%OriginalFilename% (Modified)")
            Window.mnuHelp_HowToUseCommandLine.PerformClick()
            Window.mnuHelp_TipsAndTricks.PerformClick()
            Window.mnuHelp_About.PerformClick()
            Window.mnuHelp_Register.PerformClick()
            Window.mnuFile_OpenList.PerformClick()
            ClickOn(Window.cmdResize)
            Window.chkResizeImage.Checked = True
            Window.cmdResizeSettings.PerformClick()
            Window.chkResizeImage.Checked = False
            Window.cmdProcess.PerformClick()
            Dim Wizard As New frmEasyMode
            Wizard.Show()
            Wizard.mnuHelpContextMenu_HowToUseCommandLine.PerformClick()
            Wizard.mnuHelpContextMenu_About.PerformClick()
            ' Mono's own message boxes and file dialogs keep their forms; the program's are disposed.
            Assert.Empty(Closer.Seen.Where(Function(Shown) Shown.GetType.Assembly Is GetType(frmHelp).Assembly AndAlso Not Shown.IsDisposed))
            ' Clearing the closer's record drops its references to the closed forms, so only the
            ' returned main windows stay reachable.
            Closer.Seen.Clear()
            Return New Form() {Window, Wizard}
        End Using
    End Function

    <Fact>
    Public Sub RegisterRefusesAWrongCode()
        Using Closer As New DialogCloser
            Dim Register As New frmRegister
            Register.Show()
            Register.txtLicenseName.Text = "Jane Doe"
            Register.txtLicenseCode.Text = "0000-0000"
            Register.cmdRegister.PerformClick()
            ' A wrong code gives one message whose text starts this way.
            Assert.StartsWith("Invalid License Information!", Closer.Messages.Single)
            Assert.Equal("", RegistryFunctions.LoadSetting("LicenseCode", ""))
            ' Nothing is stored under LicenseCode, and the button stays enabled for another try.
            Assert.True(Register.cmdRegister.Enabled)
            Register.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ClosingRemovesTemporaryFilesButKeepsTheTrialCounter()
        Dim DataFolder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Image Converter & Resizer")
        Dim Folder As String = NewFolder()
        Using Closer As New DialogCloser
            Closer.CloseWhen = WhenProcessed()
            Dim Window As frmAdvancedMode = OpenWindow(Closer, MakeImage(Folder, "a.png", 8, 8, Color.Red, ImageFormat.Png))
            Window.ImageProfilesList(0) = NewProfile(Folder, "%OriginalFilename% (Modified)")
            Window.cmdProcess.PerformClick()
            ' The data folder must already exist here, or WriteAllText throws
            ' DirectoryNotFoundException.
            File.WriteAllText(Path.Combine(DataFolder, "Preview.img"), "")
            Window.Close()
        End Using
        ' After the window closes, icr.conf must be the only file left in the data folder.
        ' Preview.img and anything processing left there are removed.
        Assert.Equal(New String() {Path.Combine(DataFolder, "icr.conf")}, Directory.GetFiles(DataFolder))
    End Sub

End Class

''' <summary>
''' An object that no list holds; Made tells whether a formatter made one.
''' </summary>
<Serializable()> Public Class NotInAList
    ''' <summary>
    ''' Made is shared and never reset in this file, so it records a deserialization anywhere in the
    ''' process.
    ''' </summary>
    Public Shared Made As Boolean

    ''' <summary>
    ''' OnDeserialized makes the formatter call this method right after it builds an instance, which
    ''' is how Made learns an object was made.
    ''' </summary>
    <Runtime.Serialization.OnDeserialized()> _
    Private Sub OnDeserialized(ByVal context As Runtime.Serialization.StreamingContext)
        Made = True
    End Sub
End Class
