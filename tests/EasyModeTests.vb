''' <summary>
''' The Easy mode wizard, created as Loader creates it, driven through its own buttons below their
''' dialogs. Its settings go to DefaultProfile.GetInstance, so each test sets all that it reads.
''' </summary>
Public Class EasyModeTests
    Inherits WindowTest

    ''' <summary>
    ''' CmdArgs is set only when arguments are given, and before Show, so they are already in place
    ''' when the form is first shown.
    ''' </summary>
    Private Function OpenWizard(ByVal ParamArray Arguments() As String) As frmEasyMode
        Dim Wizard As New frmEasyMode
        If Arguments.Length > 0 Then Wizard.CmdArgs = Arguments
        Wizard.Show()
        Return Wizard
    End Function

    <Fact>
    Public Sub CommandLineListsTheFilesAndTheFoldersImages()
        ' The folder holds two images and a text file. The list then holds three names, with the
        ' separate JPEG added, so a folder argument adds only the folder's images.
        Dim Folder As String = NewFolder()
        MakeImage(Folder, "one.png", 10, 10, Color.Red, ImageFormat.Png)
        MakeImage(Folder, "two.gif", 10, 10, Color.Red, ImageFormat.Gif)
        File.WriteAllText(Path.Combine(Folder, "notes.txt"), "text")
        Dim Alone As String = MakeImage(NewFolder(), "three.jpg", 20, 10, Color.Blue, ImageFormat.Jpeg)
        Using Closer As New DialogCloser
            Dim Wizard As frmEasyMode = OpenWizard(Folder, Alone)
            ' The names are sorted before the comparison, so the order in which the wizard adds
            ' the rows is not checked.
            Assert.Equal(New String() {"one.png", "three.jpg", "two.gif"}, Wizard.lvwImages.Items.Cast(Of ListViewItem).Select(Function(Row) Row.Text).OrderBy(Function(Name) Name).ToArray)
            ' Every row's setting is the one shared default profile instance, not a copy of it.
            Assert.All(Wizard.ImageProfilesList.Cast(Of Object), Sub(Setting) Assert.Same(DefaultProfile.GetInstance, Setting))
            Assert.Equal(3, Wizard.ImageList.Images.Count)
            Assert.Equal(" Items in list: 3", Wizard.StatusBar.Panels(1).Text)
            ' Seven filters; the processing test below sets each of the indexes 0 to 6 by this
            ' count.
            Assert.Equal(7, Wizard.lstFilters.Items.Count)
            ' Loading from the command line opens no dialog or message box.
            Assert.Empty(Closer.Seen)
            Wizard.Close()
        End Using
    End Sub

    <Fact>
    Public Sub EachStepEnablesItsControlsAndWritesTheDefaultProfile()
        Dim Picture As String = MakeImage(NewFolder(), "a.png", 10, 10, Color.Red, ImageFormat.Png)
        Using Closer As New DialogCloser
            Dim Wizard As frmEasyMode = OpenWizard()
            ' Next with an empty list opens exactly one message box. The closer shuts it, and the
            ' wizard stays on step 1 with Previous still disabled.
            Wizard.cmdNext.PerformClick()
            Assert.Equal("Please, add some images to your list first!", Closer.Messages.Single)
            Assert.True(Wizard.pnlStep1.Visible)
            Assert.False(Wizard.cmdPrevious.Enabled)
            ' The file is added directly, bypassing the open dialog, through the same lists and
            ' status bar that the wizard's own add uses.
            Wizard.ListviewFunctions.AddFiles(Wizard.lvwImages, Wizard.ImageList, Wizard.ImageProfilesList, Wizard.StatusBar, Wizard.CustomStatusBarPanel, New String() {Picture})

            Wizard.cmdNext.PerformClick()
            Assert.True(Wizard.pnlStep2.Visible And Not Wizard.pnlStep1.Visible)
            Assert.Equal("Step 2: Converting your images...", Wizard.lblWizardSubtext.Text)
            Assert.True(Wizard.cmdPrevious.Enabled)
            ' Unchecking Convert disables the format list; it is checked again before a format is
            ' chosen.
            Wizard.chkConvertImages.Checked = False
            Assert.False(Wizard.lstOutputFormat.Enabled)
            Wizard.chkConvertImages.Checked = True
            ' Index 1 is the JPEG entry, by the format table in
            ' EachFormatIsWrittenWithItsExtension, so the quality box appears.
            Wizard.lstOutputFormat.SelectedIndex = 1
            Assert.True(Wizard.cmbJPEGQuality.Visible)
            ' Quality index 0 is written to the shared profile as quality 20.
            Wizard.cmbJPEGQuality.SelectedIndex = 0
            Assert.Equal(20, DefaultProfile.GetInstance.Convert_JPGSettings.Quality)
            ' Format 3 (TIFF by that same table) hides the quality box. The list index is stored
            ' unchanged as Convert_OutputFormat, so 3 reads back as 3.
            Wizard.lstOutputFormat.SelectedIndex = 3
            Assert.False(Wizard.cmbJPEGQuality.Visible)
            Assert.True(DefaultProfile.GetInstance.Convert_ConvertImage)
            Assert.Equal(3, DefaultProfile.GetInstance.Convert_OutputFormat)

            Wizard.cmdNext.PerformClick()
            Wizard.chkResizeImages.Checked = False
            Assert.False(Wizard.txtWidth.Enabled Or Wizard.cmbUnits.Enabled)
            Wizard.chkResizeImages.Checked = True
            Wizard.chkConstrainProportions.Checked = True
            ' With Height only chosen, the width box is disabled and the height box enabled, while
            ' both options stay visible.
            Wizard.optSpecifyHeight.Checked = True
            Assert.True(Wizard.optSpecifyWidth.Visible)
            Assert.False(Wizard.txtWidth.Enabled)
            Assert.True(Wizard.txtHeight.Enabled)
            Wizard.txtHeight.Text = "120"
            Wizard.cmbUnits.SelectedIndex = 1
            ' The resize values read back from the shared profile after leaving step 3: the text
            ' "120" as the Long 120, and units index 1.
            Wizard.cmdNext.PerformClick()
            With DefaultProfile.GetInstance
                Assert.True(.Resize_ResizeImage And .Resize_Settings.ConstrainProportions And .Resize_DefineImageHeightOnly)
                Assert.False(.Resize_DefineImageWidthOnly)
                Assert.Equal(120L, .Resize_ImageHeight)
                Assert.Equal(1, .Resize_Units)
            End With

            Assert.True(Wizard.pnlStep4.Visible)
            ' Checking filter 0 and then selecting it leaves Checked on entry 0 of the shared
            ' profile's filter list.
            Wizard.lstFilters.SetItemChecked(0, True)
            Wizard.lstFilters.SelectedIndex = 0
            Assert.Equal(CheckState.Checked, CType(DefaultProfile.GetInstance.Filter_FilterList(0), IFilter).CheckedState)
            ' Filter 0 is unchecked again and the selection moved on, so the shared default
            ' profile is not left with that filter on.
            Wizard.lstFilters.SetItemChecked(0, False)
            Wizard.lstFilters.SelectedIndex = 1

            ' On the last step, Next turns into Process.
            Wizard.cmdNext.PerformClick()
            Assert.Equal("&Process", Wizard.cmdNext.Text)
            Wizard.chkUseOriginalLocation.Checked = False
            Assert.True(Wizard.cmdChooseOutputLocation.Enabled)
            ' Using the original location puts the placeholder text in the box and disables the
            ' folder button.
            Wizard.chkUseOriginalLocation.Checked = True
            Assert.Equal("%OriginalLocation%", Wizard.txtOutputLocation.Text)
            Assert.False(Wizard.cmdChooseOutputLocation.Enabled)
            ' Overwriting disables both the file name box and the location check, and is written
            ' to the profile.
            Wizard.chkOverwriteExistingImage.Checked = True
            Assert.False(Wizard.txtOutputFilename.Enabled Or Wizard.chkUseOriginalLocation.Enabled)
            Assert.True(DefaultProfile.GetInstance.Rename_OverwriteExistingImage)
            ' Overwriting is turned off again, so the shared profile is not left replacing
            ' originals.
            Wizard.chkOverwriteExistingImage.Checked = False

            ' Previous from the last step returns to step 4 and restores the Next caption.
            Wizard.cmdPrevious.PerformClick()
            Assert.True(Wizard.pnlStep4.Visible)
            Assert.Equal("&Next", Wizard.cmdNext.Text)
            Wizard.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ProcessingWritesEachImageAndOffersItsFolders()
        ' The dotted name shows that only the last extension is dropped: "first.one.png" is
        ' written as "first.one done.png".
        Dim First As String = MakeImage(NewFolder(), "first.one.png", 400, 200, Color.FromArgb(200, 100, 50), ImageFormat.Png)
        Dim SecondFolder As String = NewFolder()
        Dim Second As String = MakeImage(SecondFolder, "second.bmp", 60, 180, Color.FromArgb(200, 100, 50), ImageFormat.Bmp)
        ' The missing image exists when the wizard lists it, and is deleted afterwards, so
        ' processing fails when it opens it.
        Dim Missing As String = MakeImage(SecondFolder, "missing.png", 10, 10, Color.Red, ImageFormat.Png)
        Using Closer As New DialogCloser
            Dim Wizard As frmEasyMode = OpenWizard(First, Second, Missing)
            File.Delete(Missing)
            Wizard.chkConvertImages.Checked = True
            ' Format 4 is PNG, so the BMP source is written as a PNG too.
            Wizard.lstOutputFormat.SelectedIndex = 4
            Wizard.chkResizeImages.Checked = True
            Wizard.chkConstrainProportions.Checked = False
            ' Units index 1 is percent, and proportions are off, so each side is scaled alone:
            ' 400x200 gives 200x100, and 60x180 gives 30x90.
            Wizard.cmbUnits.SelectedIndex = 1
            Wizard.txtWidth.Text = "50"
            Wizard.txtHeight.Text = "50"
            ' Only filter 0 is left checked; the pixel check below finds the result grey.
            For i As Integer = 0 To 6
                Wizard.lstFilters.SetItemChecked(i, i = 0)
            Next
            Wizard.chkUseOriginalLocation.Checked = True
            Wizard.chkOverwriteExistingImage.Checked = False
            Wizard.txtOutputFilename.Text = "%OriginalFilename% done"

            ' Through the wizard's steps to Process, behind the trial check, which counts this run.
            Dim Before As Integer, After As Integer, Trial As Boolean, Refused As Boolean
            ' Each CheckTrial call counts one use, including this pair. After is therefore Before
            ' + 2: one for the wizard's Process and one for the second call.
            frmAdvancedMode.CheckTrial(Before, Trial, Refused)
            ' Four clicks walk from step 1 to step 5, and the fifth click presses Process.
            For i As Integer = 1 To 5
                Wizard.cmdNext.PerformClick()
            Next
            frmAdvancedMode.CheckTrial(After, Trial, Refused)
            Assert.Equal(Before + 2, After)
            ' The progress bar reaches 3, so the failed image counts as done too.
            Assert.Equal(3, Wizard.prbTotalProgress.Value)
            ' The error window is closed by the closer, and its first line names the missing file.
            Assert.Equal("Unable to open image. (missing.png)", Closer.Seen.OfType(Of frmError).Single.lstErrors.Items(0))
            Using Saved As New Bitmap(Path.Combine(Path.GetDirectoryName(First), "first.one done.png"))
                Assert.True(ImageFormat.Png.Equals(Saved.RawFormat))
                Assert.Equal(New Size(200, 100), Saved.Size)
                Dim Pixel As Color = Saved.GetPixel(150, 80)
                Assert.True(Pixel.R = Pixel.G And Pixel.G = Pixel.B)
                ' The trial notice's black box at the top left.
                Assert.InRange(CInt(Saved.GetPixel(2, 16).R), 0, 40)
            End Using
            ' The BMP source is saved under the PNG extension of the chosen format, 50% of 60x180.
            Using Saved As New Bitmap(Path.Combine(SecondFolder, "second done.png"))
                Assert.Equal(New Size(30, 90), Saved.Size)
            End Using
            ' Each output folder appears once, in the order of the images.
            Assert.Equal(New String() {Path.GetDirectoryName(First), SecondFolder}, Wizard.lstOutputLocations.Items.Cast(Of String).ToArray)

            Assert.True(Wizard.pnlOperationComplete.Visible And Not Wizard.cmdNext.Enabled)
            LinkClicked(Wizard.lnkOpenOutputFolder)
            Assert.True(Wizard.lstOutputLocations.Visible And Wizard.cmdOpenFolder.Visible)
            ' Starting a new list empties both the rows and their profiles, and returns to step 1.
            LinkClicked(Wizard.lnkCreateNewList)
            Assert.Equal(0, Wizard.lvwImages.Items.Count)
            Assert.Equal(0, Wizard.ImageProfilesList.Count)
            Assert.True(Wizard.pnlStep1.Visible And Not Wizard.lstOutputLocations.Visible)
            Wizard.Close()
        End Using
    End Sub

    <Fact>
    Public Sub HelpMenuOffersWhatAdvancedModesDoes()
        Using Closer As New DialogCloser
            Dim Wizard As frmEasyMode = OpenWizard()
            ' Each menu item opens a window or a message box, which the closer shuts in turn.
            Wizard.mnuHelpContextMenu_HowToUseCommandLine.PerformClick()
            Wizard.mnuHelpContextMenu_HelpManual.PerformClick()
            Wizard.mnuHelpContextMenu_TipsandTricks.PerformClick()
            Wizard.mnuHelpContextMenu_Register.PerformClick()
            Wizard.mnuHelpContextMenu_About.PerformClick()
            ' The private Address field is read by reflection: the command-line page lies under
            ' the startup path.
            Assert.Equal(Application.StartupPath & "\Content\CommandLine.htm", GetType(frmHelp).GetField("Address", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Closer.Seen.OfType(Of frmHelp).Single))
            ' The manual is not found, which gives the single message box of the whole test.
            Assert.StartsWith("Unable to find Help Manual!", Closer.Messages.Single)
            Assert.Single(Closer.Seen.OfType(Of frmTipsAndTricks))
            Assert.Single(Closer.Seen.OfType(Of frmRegister))
            Assert.Single(Closer.Seen.OfType(Of frmAbout))
            Wizard.Close()
        End Using
    End Sub

End Class
