Partial Public Class frmEasyMode

    ''' <summary>
    ''' Set by Loader.Main to the command line's image files and folders before the form loads.
    ''' </summary>
    Public CmdArgs() As String

    ''' <summary>
    ''' One entry a row, as in Advanced mode. Every row uses DefaultProfile.GetInstance, which the
    ''' wizard's controls write to.
    ''' </summary>
    Public ImageProfilesList As New ArrayList
    ''' <summary>
    ''' Created in Load and put into the status bar's third panel. It is passed to every
    ''' ListviewFunctions call in this form, together with lvwImages, ImageList and
    ''' ImageProfilesList.
    ''' </summary>
    Public CustomStatusBarPanel As CustomStatusBarPanel
    ''' <summary>
    ''' The single instance through which every add, remove and clear in this form runs. Each call
    ''' passes the list view, the image list and ImageProfilesList together.
    ''' </summary>
    Public ListviewFunctions As New ListviewFunctions
    ''' <summary>
    ''' The 1-based number of the visible panel, from 1 to 7. Only ShowStep sets it; cmdNext_Click
    ''' and cmdPrevious_Click read it to choose the next panel.
    ''' </summary>
    Public CurrentStep As Integer = 1

    ' JPEG quality of the Low, Average, High and Maximum entries, as frmConvertSettings' presets.
    Private JPEGQualities() As Integer = {20, 50, 80, 100}

#Region " On Window Load "
    Private Sub frmEasyMode_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The resource name is the root namespace followed by the icon's file name, so renaming
        ' either means changing this string.
        Me.Icon = New Icon(System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream("Image_Converter_and_Resizer.Program Icon.ico"))
        CustomStatusBarPanel = New CustomStatusBarPanel(StatusBar)
        ' Index 2 is the third panel, so the designer must already have given the status bar at
        ' least three panels.
        StatusBar.Panels(2) = CustomStatusBarPanel

        ' Each control change saves all controls, so the option buttons, which the combo boxes'
        ' saves read, are set first.
        With DefaultProfile.GetInstance
            optSpecifyHeight.Checked = .Resize_DefineImageHeightOnly
            optSpecifyWidth.Checked = .Resize_DefineImageWidthOnly
            lstOutputFormat.SelectedIndex = .Convert_OutputFormat
            ' Array.IndexOf gives -1 for a quality that is not one of the four entries, and
            ' Math.Max turns that into 0. For example, a stored 75 selects Low, and the save that
            ' follows writes 20 back.
            cmbJPEGQuality.SelectedIndex = Math.Max(0, Array.IndexOf(JPEGQualities, .Convert_JPGSettings.Quality))
            cmbUnits.SelectedIndex = .Resize_Units
            ' The filters are added in profile order, so row i of lstFilters is
            ' Filter_FilterList(i). SaveWizardSettings and cmdFilterSettings_Click rely on that.
            For Each Filter As IFilter In .Filter_FilterList
                lstFilters.Items.Add(Filter.GetName, Filter.CheckedState)
            Next
        End With
        ' Assigning a value a control already holds raises no event, so this call makes sure the
        ' GUI states and a save happen at least once. The check boxes and text boxes not set above
        ' keep their designer values, and this save copies them into the profile.
        Settings_Changed(Nothing, EventArgs.Empty)

        If Not CmdArgs Is Nothing Then
            Dim Files As New ArrayList
            ' Folders are added at once while files are only collected. With the arguments "a.jpg"
            ' and a folder, the folder's rows therefore come before a.jpg, whatever order they
            ' were given in.
            For Each Argument As String In CmdArgs
                If IO.Directory.Exists(Argument) Then
                    ListviewFunctions.AddDirectory(lvwImages, ImageList, ImageProfilesList, StatusBar, CustomStatusBarPanel, Argument)
                Else
                    Files.Add(Argument)
                End If
            Next
            ' ToArray with a type gives a String() rather than an Object() for AddFiles.
            If Files.Count > 0 Then ListviewFunctions.AddFiles(lvwImages, ImageList, ImageProfilesList, StatusBar, CustomStatusBarPanel, Files.ToArray(GetType(String)))
        End If
    End Sub
#End Region

#Region " Wizard Steps "
    ''' <summary>
    ''' Shows pnlStep1 to pnlStep6, or pnlOperationComplete as step 7.
    ''' </summary>
    Public Sub ShowStep(ByVal StepNumber As Integer)
        ' Step n is shown by Steps(n - 1) with Subtexts(n - 1), so StepNumber must lie from 1 to
        ' 7. Any other value hides every panel and then fails on the Subtexts index.
        Dim Steps() As Panel = {pnlStep1, pnlStep2, pnlStep3, pnlStep4, pnlStep5, pnlStep6, pnlOperationComplete}
        Dim Subtexts() As String = {"Step 1: Adding one or more image files...", "Step 2: Converting your images...", "Step 3: Resizing your images...", _
            "Step 4: Modifying your images...", "Step 5: Saving your images...", "Step 6: Processing your images...", "Your images have been processed."}
        CurrentStep = StepNumber
        For i As Integer = 0 To Steps.Length - 1
            ' Exactly one panel is visible after this loop.
            Steps(i).Visible = (i = StepNumber - 1)
        Next
        lblWizardSubtext.Text = Subtexts(StepNumber - 1)
        ' Previous works only on steps 2 to 5. On step 6 (processing) and step 7 both buttons are
        ' disabled, so step 7 is left only through its links or Exit.
        cmdPrevious.Enabled = StepNumber > 1 And StepNumber < 6
        cmdNext.Enabled = StepNumber < 6
        ' On step 5 the Next button starts processing, so its caption says so.
        If StepNumber = 5 Then cmdNext.Text = "&Process" Else cmdNext.Text = "&Next"
    End Sub

    Private Sub cmdPrevious_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrevious.Click
        ShowStep(CurrentStep - 1)
    End Sub

    Private Sub cmdNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        ' Step 1 cannot be left with an empty list.
        If CurrentStep = 1 And lvwImages.Items.Count = 0 Then
            MsgBox("Please, add some images to your list first!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Steps 1 to 4 only advance. Because Next is disabled from step 6 on, only step 5 reaches
        ' the processing below.
        If CurrentStep < 5 Then
            ShowStep(CurrentStep + 1)
            Exit Sub
        End If

        ' Processing runs behind the same licence and trial check as in Advanced mode.
        Dim UsesCount As Integer, TrialChecked As Boolean, TrialExpired As Boolean
        frmAdvancedMode.CheckTrial(UsesCount, TrialChecked, TrialExpired)
        ' Processing is refused only when the check both ran and reported the trial as expired.
        If TrialChecked And TrialExpired Then
            Dim wndExpired As New frmHelp(Application.StartupPath & "\Content\TrialExpired.htm")
            wndExpired.ShowDialog(Me)
            wndExpired.Dispose()
            Exit Sub
        End If
        ' ProcessImages runs on the UI thread, so step 6 is shown first for its progress bars.
        ' Step 7 follows even when some images failed; their errors appear in a dialog before it.
        ShowStep(6)
        ProcessImages()
        ShowStep(7)
    End Sub

    Private Sub cmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.Click, lnkCloseApplication.LinkClicked
        Application.Exit()
    End Sub
#End Region

#Region " Settings "
    ''' <summary>
    ''' Every option control lands here. A click on chkResizeImages raises both its Click and its
    ''' CheckedChanged, so it runs twice.
    ''' </summary>
    Private Sub Settings_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkConvertImages.CheckedChanged, lstOutputFormat.SelectedIndexChanged, _
    cmbJPEGQuality.SelectedIndexChanged, chkResizeImages.CheckedChanged, chkResizeImages.Click, cmbUnits.SelectedIndexChanged, chkConstrainProportions.CheckedChanged, _
    optSpecifyWidth.CheckedChanged, optSpecifyHeight.CheckedChanged, lstFilters.SelectedIndexChanged, chkUseOriginalLocation.CheckedChanged, chkOverwriteExistingImage.CheckedChanged, _
    txtWidth.TextChanged, txtHeight.TextChanged, txtOutputLocation.TextChanged, txtOutputFilename.TextChanged
        ' InitializeComponent's settings raise these too; the profile is left alone until Load.
        If Not IsHandleCreated Then Exit Sub
        ' The GUI is updated before the save because UpdateWizardGUI may write
        ' "%OriginalLocation%" into txtOutputLocation, and the save must read it. That write
        ' raises TextChanged, which re-enters this handler once; the repeated write there raises
        ' nothing.
        UpdateWizardGUI()
        SaveWizardSettings()
    End Sub

    ''' <summary>
    ''' Enables and shows the controls of steps 2, 3 and 5 for the options chosen.
    ''' </summary>
    Public Sub UpdateWizardGUI()
        lstOutputFormat.Enabled = chkConvertImages.Checked
        ' Index 1 is "jpg" in ProcessImages' Extensions array, so the quality is offered only when
        ' converting to JPEG.
        lblJPEGQuality.Visible = chkConvertImages.Checked And lstOutputFormat.SelectedIndex = 1
        cmbJPEGQuality.Visible = lblJPEGQuality.Visible

        ' The loop first ties every resize control to chkResizeImages. The block below then
        ' narrows the size boxes when proportions are constrained.
        For Each ResizeControl As Control In New Control() {lblWidth, txtWidth, lblHeight, txtHeight, lblUnits, cmbUnits, chkConstrainProportions, lblConstrainProportions, optSpecifyWidth, optSpecifyHeight}
            ResizeControl.Enabled = chkResizeImages.Checked
        Next
        ' With constrained proportions only the side that is given can be entered.
        optSpecifyWidth.Visible = chkConstrainProportions.Checked
        optSpecifyHeight.Visible = chkConstrainProportions.Checked
        ' For example, with Resize and Constrain checked and "width" chosen, txtWidth is enabled
        ' and txtHeight is disabled. Without Constrain, both stay as the loop set them.
        If chkConstrainProportions.Checked Then
            lblWidth.Enabled = chkResizeImages.Checked And optSpecifyWidth.Checked
            txtWidth.Enabled = lblWidth.Enabled
            lblHeight.Enabled = chkResizeImages.Checked And optSpecifyHeight.Checked
            txtHeight.Enabled = lblHeight.Enabled
        End If

        ' ProcessImages replaces this placeholder with each image's own folder. Unchecking the box
        ' leaves the placeholder text in place.
        If chkUseOriginalLocation.Checked Then txtOutputLocation.Text = "%OriginalLocation%"
        ' With overwrite on, these controls are disabled but still saved. ProcessImages then
        ' ignores them and writes to a temporary file instead.
        chkUseOriginalLocation.Enabled = Not chkOverwriteExistingImage.Checked
        txtOutputLocation.Enabled = Not chkOverwriteExistingImage.Checked
        cmdChooseOutputLocation.Enabled = Not chkOverwriteExistingImage.Checked And Not chkUseOriginalLocation.Checked
        txtOutputFilename.Enabled = Not chkOverwriteExistingImage.Checked
    End Sub

    ''' <summary>
    ''' Copies the wizard's controls into the default profile, which every row uses.
    ''' </summary>
    Public Sub SaveWizardSettings()
        With DefaultProfile.GetInstance
            .Convert_ConvertImage = chkConvertImages.Checked
            ' An index of -1 leaves the profile's value unchanged. That happens during Load,
            ' before cmbJPEGQuality has been set.
            If lstOutputFormat.SelectedIndex <> -1 Then .Convert_OutputFormat = lstOutputFormat.SelectedIndex
            If cmbJPEGQuality.SelectedIndex <> -1 Then .Convert_JPGSettings.Quality = JPEGQualities(cmbJPEGQuality.SelectedIndex)
            .Resize_ResizeImage = chkResizeImages.Checked
            If cmbUnits.SelectedIndex <> -1 Then .Resize_Units = cmbUnits.SelectedIndex
            ' Text that is not numeric, such as "" or "abc", keeps the previous size. CLng rounds,
            ' so "640.6" gives 641. Numeric text beyond the Long range passes IsNumeric, and CLng
            ' then raises an OverflowException.
            If IsNumeric(txtWidth.Text) Then .Resize_ImageWidth = CLng(txtWidth.Text)
            If IsNumeric(txtHeight.Text) Then .Resize_ImageHeight = CLng(txtHeight.Text)
            .Resize_Settings.ConstrainProportions = chkConstrainProportions.Checked
            .Resize_DefineImageWidthOnly = optSpecifyWidth.Checked
            .Resize_DefineImageHeightOnly = optSpecifyHeight.Checked
            .Rename_OverwriteExistingImage = chkOverwriteExistingImage.Checked
            .Rename_Location = txtOutputLocation.Text
            .Rename_Filename = txtOutputFilename.Text
            ' Row i is written back to Filter_FilterList(i). Indeterminate is stored as well,
            ' although ProcessImages applies only Checked filters.
            For i As Integer = 0 To lstFilters.Items.Count - 1
                CType(.Filter_FilterList(i), IFilter).CheckedState = lstFilters.GetItemCheckState(i)
            Next
        End With
    End Sub

    Private Sub cmdFilterSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFilterSettings.Click
        If lstFilters.SelectedIndex = -1 Then MsgBox("There is no filter selected.", MsgBoxStyle.Exclamation) : Exit Sub
        ' The filter object inside the default profile is edited directly, so no save is needed
        ' afterwards.
        CType(DefaultProfile.GetInstance.Filter_FilterList(lstFilters.SelectedIndex), IFilter).DisplaySettings()
    End Sub

    Private Sub cmdChooseOutputLocation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdChooseOutputLocation.Click
        Using FolderBrowserDialog As New FolderBrowserDialog
            FolderBrowserDialog.Description = "Choose Output Directory"
            ' Cancelling leaves the current location untouched.
            If Not FolderBrowserDialog.ShowDialog = Windows.Forms.DialogResult.OK Then Exit Sub
            ' Setting the text raises TextChanged, which already saves through Settings_Changed;
            ' the call below saves again.
            txtOutputLocation.Text = FolderBrowserDialog.SelectedPath
        End Using
        SaveWizardSettings()
    End Sub

    Private Sub lnkOutputFilenameHelp_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkOutputFilenameHelp.LinkClicked
        ' The address is the mk:@MSITStore: protocol, then the .chm path, "::" and the page inside
        ' it. %20 stands for the space in the page name.
        Dim wndHelp As New frmHelp("mk:@MSITStore:" & Application.StartupPath & "\Image Converter & Resizer.chm::/Pages/Output%20Files.htm")
        wndHelp.ShowDialog(Me)
        wndHelp.Dispose()
    End Sub
#End Region

#Region " Processing "
    ''' <summary>
    ''' Processes every image of the list as frmProgressWindow.ProcessImages does, with the same
    ''' output names, on step 6's progress bars. lstOutputLocations gets each output folder.
    ''' </summary>
    Public Sub ProcessImages()
        Dim ImageProcessor As New ImageFunctions
        Dim ErrorList As New ArrayList
        ' Indexed by Convert_OutputFormat: 0 bmp, 1 jpg, 2 gif, 3 tiff, 4 png. An index above 4
        ' fails inside the Try and is reported for that image.
        Dim Extensions() As String = {"bmp", "jpg", "gif", "tiff", "png"}
        Dim strFilename As String = "", strExtension As String = ""
        ' Saving first makes every row's profile match the controls as they are now.
        SaveWizardSettings()
        lstOutputLocations.Items.Clear()
        ' The total bar counts images; its value is advanced in Finally.
        prbTotalProgress.Maximum = lvwImages.Items.Count
        prbTotalProgress.Value = 0
        For intCurrentImage As Integer = 0 To lvwImages.Items.Count - 1
            Try
                lblCurrentImage.Text = lvwImages.Items(intCurrentImage).Text
                prbCurrentImage.Value = 0
                ' DoEvents repaints the label and bars during the loop, and it also lets other
                ' queued events run.
                Application.DoEvents()
                ' ImageProfilesList holds one entry per row, at the row's index.
                Dim objProfile As Profile = ImageProcessor.RetrieveProfileSettings(ImageProfilesList(intCurrentImage))
                ' Sub-item 6 holds the image's full path.
                Dim strImagePath As String = lvwImages.Items(intCurrentImage).SubItems(6).Text

                ' The name is split at its last dot, as in Advanced mode: "a.b.jpg" gives "a.b" and ".jpg".
                strFilename = IO.Path.GetFileName(strImagePath)
                strExtension = ""
                ' A name without a dot keeps the whole name, and the extension stays empty:
                ' "README" gives "README" and "".
                If strFilename.IndexOf(".") <> -1 Then
                    strExtension = strFilename.Substring(strFilename.LastIndexOf("."))
                    strFilename = strFilename.Substring(0, strFilename.LastIndexOf("."))
                End If
                prbCurrentImage.Value = 20

                ImageProcessor.OpenImage(strImagePath, objProfile.Resize_ResizeImage)
                If objProfile.Resize_ResizeImage = True Then
                    ImageProcessor.ResizeImage(objProfile.Resize_Units, objProfile.Resize_ImageWidth, objProfile.Resize_ImageHeight, objProfile.Resize_Settings.ConstrainProportions, _
                    objProfile.Resize_Settings.ResampleImage, objProfile.Resize_DefineImageWidthOnly, objProfile.Resize_Settings.ResampleMethod)
                End If
                prbCurrentImage.Value = 40

                For Each currentFilter As IFilter In objProfile.Filter_FilterList
                    ' Only Checked filters are applied, in list order; Indeterminate ones are
                    ' skipped.
                    If currentFilter.CheckedState = CheckState.Checked Then ImageProcessor.ApplyFilter(currentFilter)
                Next
                ' The registry is read for every image. When EncryptText of the stored name
                ' differs from the stored code, DrawNags marks the image before it is saved.
                If Registration.EncryptText(RegistryFunctions.LoadSetting("LicenseName", "", "Software\Image Converter & Resizer\Settings", False)) <> RegistryFunctions.LoadSetting("LicenseCode", "", "Software\Image Converter & Resizer\Settings", False) Then
                    ImageProcessor.DrawNags()
                End If
                prbCurrentImage.Value = 60

                ' For example, "%OriginalLocation%" with the image "C:\Pics\a.jpg" gives
                ' "C:\Pics". String.Replace is case-sensitive, so the placeholder must match
                ' exactly.
                Dim strOutputLocation As String = objProfile.Rename_Location.Replace("%OriginalLocation%", IO.Path.GetDirectoryName(strImagePath))
                Dim strOutputFilename As String = objProfile.Rename_Filename
                ' For example, an empty name with "a.b.jpg" gives "a.b (Modified).jpg", or "a.b
                ' (Modified).png" when converting with format 4.
                If strOutputFilename = "" Then strOutputFilename = "%OriginalFilename% (Modified)"
                strOutputFilename = strOutputFilename.Replace("%OriginalFilename%", strFilename)
                If objProfile.Convert_ConvertImage = False Then
                    strOutputFilename = strOutputFilename & strExtension
                Else
                    strOutputFilename = strOutputFilename & "." & Extensions(objProfile.Convert_OutputFormat)
                End If
                If objProfile.Rename_OverwriteExistingImage = True Then
                    ' Saved to a temporary file first; the original is replaced once that worked.
                    strOutputLocation = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Image Converter & Resizer"
                    strOutputFilename = "Image.tmp"
                End If
                ImageProcessor.SaveImage(strOutputLocation, strOutputFilename, objProfile.Convert_ConvertImage, objProfile.Convert_OutputFormat, objProfile.Convert_JPGSettings.Quality)
                ' Cleanup runs before the original file is deleted and replaced below.
                ImageProcessor.Cleanup()
                If objProfile.Rename_OverwriteExistingImage = True Then
                    ' The temporary file is moved onto the original path, so the result keeps the
                    ' original's file name.
                    IO.File.Delete(strImagePath)
                    IO.File.Move(strOutputLocation & "\" & strOutputFilename, strImagePath)
                    ' The listed folder is the image's own, not the temporary one.
                    strOutputLocation = IO.Path.GetDirectoryName(strImagePath)
                End If
                ' Each folder is listed once, however many images went there.
                If Not lstOutputLocations.Items.Contains(strOutputLocation) Then lstOutputLocations.Items.Add(strOutputLocation)
            Catch ex As Exception
                ErrorList.Add(ex.Message & " (" & strFilename & strExtension & ")")
            Finally
                ' Finally runs for successes and failures alike, so the total bar always advances
                ' by one per image.
                prbCurrentImage.Value = 80
                prbTotalProgress.Value = intCurrentImage + 1
                Application.DoEvents()
            End Try
        Next

        ' All errors are shown together after the loop rather than stopping it.
        If ErrorList.Count > 0 Then
            Dim ErrorDialog As New frmError
            For Each ErrorText As String In ErrorList
                ErrorDialog.lstErrors.Items.Add(ErrorText)
            Next
            ErrorDialog.ShowDialog(Me)
            ErrorDialog.Dispose()
        End If
    End Sub
#End Region

#Region " Operation Complete "
    Private Sub lnkOpenOutputFolder_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkOpenOutputFolder.LinkClicked
        ' One output folder opens at once; several are listed to choose from. As in frmWelcome, a
        ' failure to start the file manager is ignored.
        On Error Resume Next
        ' A single folder opens directly. Zero or several folders show the list instead, where
        ' cmdOpenFolder opens the selected one.
        If lstOutputLocations.Items.Count = 1 Then
            Process.Start(lstOutputLocations.Items(0))
        Else
            lstOutputLocations.Visible = True
            cmdOpenFolder.Visible = True
        End If
    End Sub

    Private Sub cmdOpenFolder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOpenFolder.Click
        If lstOutputLocations.SelectedIndex = -1 Then MsgBox("Please, select a folder first.", MsgBoxStyle.Exclamation) : Exit Sub
        On Error Resume Next
        Process.Start(lstOutputLocations.SelectedItem)
    End Sub

    Private Sub lnkCreateNewList_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCreateNewList.LinkClicked
        ' The rows are removed and the panels shown by lnkOpenOutputFolder are hidden again. The
        ' folder list keeps its items until the next ProcessImages clears them.
        ListviewFunctions.ClearList(lvwImages, ImageList, ImageProfilesList, StatusBar, CustomStatusBarPanel, False)
        lstOutputLocations.Visible = False
        cmdOpenFolder.Visible = False
        ShowStep(1)
    End Sub
#End Region

#Region " List "
    Private Sub cmdAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        ' The menu opens at the button's top-left corner.
        AddFilesContextMenu.Show(cmdAdd, New Point(0, 0))
    End Sub

    Private Sub cmdRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRemove.Click
        RemoveContextMenu.Show(cmdRemove, New Point(0, 0))
    End Sub

    Private Sub mnuAddFilesContextMenu_AddFiles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAddFilesContextMenu_AddFiles.Click
        ListviewFunctions.AddFiles(lvwImages, ImageList, ImageProfilesList, StatusBar, CustomStatusBarPanel)
    End Sub

    Private Sub mnuAddFilesContextMenu_AddDirectory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAddFilesContextMenu_AddDirectory.Click
        ListviewFunctions.AddDirectory(lvwImages, ImageList, ImageProfilesList, StatusBar, CustomStatusBarPanel)
    End Sub

    Private Sub mnuAddFilesContextMenu_ImageFromClipboard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAddFilesContextMenu_ImageFromClipboard.Click
        ListviewFunctions.FromClipboard(lvwImages, ImageList, ImageProfilesList, StatusBar, CustomStatusBarPanel)
    End Sub

    Private Sub mnuRemoveContextMenu_RemoveItems_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRemoveContextMenu_RemoveItems.Click
        ListviewFunctions.RemoveItems(lvwImages, ImageList, ImageProfilesList, StatusBar, CustomStatusBarPanel)
    End Sub

    Private Sub mnuRemoveContextMenu_ClearList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRemoveContextMenu_ClearList.Click
        ListviewFunctions.ClearList(lvwImages, ImageList, ImageProfilesList, StatusBar, CustomStatusBarPanel, True)
    End Sub

    Private Sub lvwImages_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lvwImages.DragEnter
        ' Only file drops get the Copy effect. Any other data keeps the effect None, and the drop
        ' is refused.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then e.Effect = DragDropEffects.Copy
    End Sub

    Private Sub lvwImages_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lvwImages.DragDrop
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            ' Dropped paths, folders included, all go through AddFiles; on the command line,
            ' folders go through AddDirectory instead.
            ListviewFunctions.AddFiles(lvwImages, ImageList, ImageProfilesList, StatusBar, CustomStatusBarPanel, e.Data.GetData(DataFormats.FileDrop))
        End If
    End Sub
#End Region

#Region " Help Menu "
    Private Sub cmdHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        HelpContextMenu.Show(cmdHelp, New Point(0, 0))
    End Sub

    Private Sub mnuHelpContextMenu_HelpManual_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHelpContextMenu_HelpManual.Click
        ' The help manual is shown through frmAdvancedMode, as in Advanced mode.
        frmAdvancedMode.ShowHelpManual()
    End Sub

    Private Sub mnuHelpContextMenu_TipsandTricks_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHelpContextMenu_TipsandTricks.Click
        Dim wndTipsAndTricks As New frmTipsAndTricks
        wndTipsAndTricks.ShowDialog(Me)
        wndTipsAndTricks.Dispose()
    End Sub

    Private Sub mnuHelpContextMenu_HowToUseCommandLine_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHelpContextMenu_HowToUseCommandLine.Click
        Dim wndHelp As New frmHelp(Application.StartupPath & "\Content\CommandLine.htm")
        wndHelp.ShowDialog(Me)
        wndHelp.Dispose()
    End Sub

    Private Sub mnuHelpContextMenu_Register_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHelpContextMenu_Register.Click
        Dim wndRegister As New frmRegister
        wndRegister.ShowDialog()
        wndRegister.Dispose()
    End Sub

    Private Sub mnuHelpContextMenu_CheckForUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHelpContextMenu_CheckForUpdate.Click
        ' The update check is also delegated to frmAdvancedMode.
        frmAdvancedMode.CheckForUpdate()
    End Sub

    Private Sub mnuHelpContextMenu_About_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHelpContextMenu_About.Click
        Dim wndAbout As New frmAbout
        wndAbout.ShowDialog()
        wndAbout.Dispose()
    End Sub
#End Region

End Class
