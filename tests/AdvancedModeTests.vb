''' <summary>
''' The jobs of the Advanced mode window, driven through its own menus, buttons and helpers, below
''' their dialogs.
''' </summary>
Public Class AdvancedModeTests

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
        File.WriteAllText(Path.Combine(Folder, "notes.png"), "no image")
        Using Closer As New DialogCloser
            Dim Window As frmAdvancedMode = OpenWindow(Closer, Picture, Path.Combine(Folder, "notes.png"))
            Assert.Equal(1, Window.lvwImages.Items.Count)
            Dim Row As ListViewItem = Window.lvwImages.Items(0)
            Assert.Equal(New String() {"photo.png", "Default", "120x80", "PNG", Picture}, New String() {Row.Text, Row.SubItems(1).Text, Row.SubItems(2).Text, Row.SubItems(4).Text, Row.SubItems(6).Text})
            Assert.Equal(1, Window.ImageList.Images.Count)
            Assert.Same(DefaultProfile.GetInstance, Window.ImageProfilesList(0))
            Assert.Equal(" Items in list: 1", Window.StatusBar.Panels(1).Text)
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
            Window.ListviewFunctions.AddDirectory(Window.lvwImages, Window.ImageList, Window.ImageProfilesList, Window.StatusBar, Window.CustomStatusBarPanel, Folder)
            Assert.Equal("one.jpg", Window.lvwImages.Items(0).Text)

            Dim Data As New DataObject(DataFormats.FileDrop, New String() {Dropped})
            GetType(Control).GetMethod("OnDragDrop", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Window.lvwImages, New Object() {New DragEventArgs(Data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)})
            Assert.Equal("two.bmp", Window.lvwImages.Items(1).Text)

            ' Mono reads no image from the clipboard, so the program's own refusal is what shows here.
            Clipboard.SetImage(New Bitmap(12, 8))
            Window.mnuFile_AddFiles_FromClipboard.PerformClick()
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
            Window.lvwImages.Items(2).Selected = True
            Window.optCustom.PerformClick()
            Dim Custom As Object = Window.ImageProfilesList(2)

            Window.mnuEdit_InvertSelection.PerformClick()
            Assert.Equal(New Integer() {0, 1}, Window.lvwImages.SelectedIndices.Cast(Of Integer).ToArray)
            Window.lvwImages.Items(0).Selected = False
            Window.mnuEdit_RemoveItems_RemoveItems.PerformClick()
            Assert.Equal(New String() {"a.png", "c.png"}, Window.lvwImages.Items.Cast(Of ListViewItem).Select(Function(Row) Row.Text).ToArray)
            Assert.Same(Custom, Window.ImageProfilesList(1))
            Assert.Equal(2, Window.ImageList.Images.Count)
            Assert.Equal(1, Window.lvwImages.Items(1).ImageIndex)

            Window.mnuEdit_SelectAll.PerformClick()
            Assert.Equal(2, Window.lvwImages.SelectedItems.Count)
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
            Window.ImageProfilesList(1) = Custom
            Window.lvwImages.Items(1).SubItems(1).Text = "Custom"

            Closer.FileName = ListFile
            Window.mnuFile_SaveListAs.PerformClick()
            Assert.Equal(ListFile, Window.CurrentList)
            Assert.Equal("Image Converter & Resizer - " & ListFile, Window.Text)

            Window.ListviewFunctions.ClearList(False)
            Window.mnuFile_OpenList.PerformClick()
            Assert.Equal(New String() {"first.png", "second.gif"}, Window.lvwImages.Items.Cast(Of ListViewItem).Select(Function(Row) Row.Text).ToArray)
            Assert.Equal(2, Window.ImageList.Images.Count)
            Assert.IsType(Of DefaultProfile)(Window.ImageProfilesList(0))
            Dim Opened As CustomProfile = Window.ImageProfilesList(1)
            Assert.False(Opened.Resize_ObtainFromDefaults)
            Assert.Equal(640L, Opened.Resize_ImageWidth)
            Assert.Equal(7, Opened.Filter_FilterList.Count)
            Assert.Equal(" Items in list: 2", Window.StatusBar.Panels(1).Text)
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
            Window.mnuListContextMenu_UseSetting_Custom.PerformClick()
            Assert.IsType(Of CustomProfile)(Window.ImageProfilesList(0))
            Assert.Equal("Custom", Window.lvwImages.Items(0).SubItems(1).Text)
            Assert.Equal("Configure Custom Settings", Window.lblConfigureSettings.Text)
            Assert.True(Window.chkObtainConvertSettingsFromDefaults.Visible)
            Assert.False(Window.chkConvertImage.Enabled)

            ' A selection mixing both settings shows neither, and no settings panel.
            Window.lvwImages.Items(1).Selected = True
            Assert.False(Window.optDefault.Checked Or Window.optCustom.Checked)
            Assert.True(Window.pnlError.Visible)
            Assert.False(Window.pnlConvert.Visible)

            Window.optDefault.PerformClick()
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
            Assert.False(Window.txtWidth.Enabled)
            Window.chkObtainResizeSettingsFromDefaults.Checked = False
            Window.chkResizeImage.Checked = True
            Assert.True(Window.txtWidth.Enabled)
            Window.txtWidth.Text = "640"
            Assert.False(Custom.Resize_ObtainFromDefaults)
            Assert.True(Custom.Resize_ResizeImage)
            Assert.Equal(640L, Custom.Resize_ImageWidth)

            Dim Resampling As New frmResizeSettings(Window)
            Resampling.Show()
            Resampling.chkConstrainProportions.Checked = True
            Resampling.cmbResampleMethod.SelectedIndex = 4
            Resampling.cmdOk.PerformClick()
            Assert.True(Custom.Resize_Settings.ConstrainProportions)
            Assert.Equal(4, Custom.Resize_Settings.ResampleMethod)
            Assert.True(Window.optDefineWidthOnly.Visible)

            Dim Sizes As New frmPredefinedSize(Window)
            Sizes.Show()
            Sizes.lstSizes.SelectedItem = "800x600"
            Sizes.cmdOk.PerformClick()
            Assert.Equal(New Long() {800, 600}, New Long() {Custom.Resize_ImageWidth, Custom.Resize_ImageHeight})
            Assert.Equal(0, Custom.Resize_Units)

            ClickOn(Window.cmdConvert)
            Window.chkObtainConvertSettingsFromDefaults.Checked = False
            Window.chkConvertImage.Checked = True
            Window.cmbOutputFormat.SelectedIndex = 1
            Assert.True(Window.cmdConvertSettings.Enabled)
            Dim Quality As New frmConvertSettings(Window)
            Quality.Show()
            Quality.cmbQualityLevel.SelectedIndex = 0
            Quality.cmdOk.PerformClick()
            Assert.Equal(20, Custom.Convert_JPGSettings.Quality)

            ClickOn(Window.cmdRename)
            Window.chkObtainRenameSettingsFromDefaults.Checked = False
            Window.mnuChooseLocationContextMenu_OriginalImageLocation.PerformClick()
            Window.chkOverwriteExistingImage.Checked = True
            Assert.False(Window.txtLocation.Enabled)
            Assert.True(Custom.Rename_OverwriteExistingImage)
            Assert.Equal("%OriginalLocation%", Custom.Rename_Location)

            ClickOn(Window.cmdFilters)
            Window.chkObtainFilterSettingsFromDefaults.Checked = False
            Window.lstFilters.SetItemChecked(2, True)
            Window.lstFilters.SelectedIndex = 2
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
        Dim Settings As Profile = New ImageFunctions().RetrieveProfileSettings(Custom)
        Assert.True(Settings.Convert_ConvertImage)
        Assert.Equal(4, Settings.Convert_OutputFormat)
        Assert.Same(Custom.Filter_FilterList, Settings.Filter_FilterList)
        Assert.Equal(DefaultProfile.GetInstance.Rename_Filename, Settings.Rename_Filename)
        Assert.Same(DefaultProfile.GetInstance.Resize_Settings, Settings.Resize_Settings)
        Assert.Same(DefaultProfile.GetInstance, New ImageFunctions().RetrieveProfileSettings(DefaultProfile.GetInstance))
        Assert.Throws(Of Exception)(Function() New ImageFunctions().RetrieveProfileSettings(New Profile))
    End Sub

    <Fact>
    Public Sub PreviewShowsTheOriginalBesideTheProcessedImage()
        Dim Folder As String = NewFolder()
        Using Closer As New DialogCloser
            Dim Window As frmAdvancedMode = OpenWindow(Closer, MakeImage(Folder, "a.png", 40, 30, Color.FromArgb(10, 20, 30), ImageFormat.Png))
            Dim Custom As New CustomProfile
            Custom.Convert_ObtainFromDefaults = False
            Custom.Resize_ObtainFromDefaults = False
            Custom.Filter_ObtainFromDefaults = False
            CType(Custom.Filter_FilterList(2), IFilter).CheckedState = CheckState.Checked
            Window.ImageProfilesList(0) = Custom
            Dim Preview As New frmPreview(Window, 0)
            Preview.Show()
            Dim Shown As PictureBox = Preview.Controls.Find("imgPreview", True).OfType(Of PictureBox).Single
            Dim Waited As Integer = 0
            While Shown.Image Is Nothing And Waited < 100
                Application.DoEvents()
                Threading.Thread.Sleep(50)
                Waited += 1
            End While
            Assert.Equal(Color.FromArgb(245, 235, 225).ToArgb, CType(Shown.Image, Bitmap).GetPixel(5, 5).ToArgb)
            Assert.Equal(Color.FromArgb(10, 20, 30).ToArgb, CType(Preview.Controls.Find("imgOriginal", True).OfType(Of PictureBox).Single.Image, Bitmap).GetPixel(5, 5).ToArgb)
            Preview.Close()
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
            Assert.Equal(Application.StartupPath & "\Content\CommandLine.htm", GetType(frmHelp).GetField("Address", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Help))
            Assert.StartsWith("Unable to find Help Manual!", Closer.Messages.Last)
            Assert.Single(Closer.Seen.OfType(Of frmTipsAndTricks))
            Assert.Equal("Version: 1.2", Closer.Seen.OfType(Of frmAbout).Single.lblVersion.Text)
            Window.Close()
        End Using
    End Sub

    <Fact>
    Public Sub RegisterRefusesAWrongCode()
        Using Closer As New DialogCloser
            Dim Register As New frmRegister
            Register.Show()
            Register.txtLicenseName.Text = "Jane Doe"
            Register.txtLicenseCode.Text = "0000-0000"
            Register.cmdRegister.PerformClick()
            Assert.StartsWith("Invalid License Information!", Closer.Messages.Single)
            Assert.Equal("", RegistryFunctions.LoadSetting("LicenseCode", ""))
            Assert.True(Register.cmdRegister.Enabled)
            Register.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ClosingRemovesTemporaryFilesButKeepsTheTrialCounter()
        Dim DataFolder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Image Converter & Resizer")
        Directory.CreateDirectory(DataFolder)
        Dim Counter As String = Path.Combine(DataFolder, "icr.conf")
        Dim CounterExisted As Boolean = File.Exists(Counter)
        If Not CounterExisted Then File.WriteAllText(Counter, "")
        File.WriteAllText(Path.Combine(DataFolder, "Preview.img"), "")
        Using Closer As New DialogCloser
            OpenWindow(Closer).Close()
        End Using
        Assert.Equal(New String() {Counter}, Directory.GetFiles(DataFolder))
        If Not CounterExisted Then File.Delete(Counter)
    End Sub

End Class
