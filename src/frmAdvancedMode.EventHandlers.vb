' Handles the events of the advanced-mode window, where a list of images is edited and each
' image's conversion, resizing, renaming and filter settings are set. Handlers pass list edits to
' ListviewFunctions, write the current control values into the profiles of the selected images
' through SaveSettings, and redraw the settings panels through UpdateGUI. The list view and
' ImageProfilesList are kept parallel by index, and column 1 of each list item holds the text
' "Default" or "Custom" that matches the kind of profile stored at that index. Handlers that both
' save and redraw call SaveSettings first and UpdateGUI second. One-time dialogs and tips are
' controlled by flags read from and written to the registry.
Imports Microsoft.Win32
Imports System.Drawing.Imaging
Imports System.ComponentModel

Partial Public Class frmAdvancedMode
    Inherits System.Windows.Forms.Form

#Region " On Window Load & Closing"
    Private Sub frmAdvancedMode_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The icon comes from an embedded resource named by the root namespace plus the file name;
        ' if that resource is renamed, GetManifestResourceStream returns Nothing and creating the
        ' Icon throws, so the form fails to load.
        Me.Icon = New Icon(System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream("Image_Converter_and_Resizer.Program Icon.ico"))
        Me.MinimumSize = New System.Drawing.Size(576, 542)
        ' The status bar must already have at least three panels, as index 2 is replaced in place;
        ' with fewer, the assignment throws.
        CustomStatusBarPanel = New CustomStatusBarPanel(StatusBar)
        StatusBar.Panels(2) = CustomStatusBarPanel

        lblErrorText.Text = "Please, select one or more images that use the same setting." & vbCrLf & "You may also choose a new setting for the selected images." & vbCrLf & vbCrLf & "If you have selected multiple images that use the Custom setting," & vbCrLf & "make sure that they contain the exact same settings..."
        lblEmptyListWarning.Text = "Your list is empty." & vbCrLf & vbCrLf & "Please, add one or more images to your list first." & vbCrLf & "Click on the ""Add File(s)"" button beside the list, use the ""File"" menu," & vbCrLf & "or drag and drop your images onto the list..."

        ' The default True applies when the value is absent, so a first run shows the welcome
        ' dialog; afterwards the value is stored as "False" and later loads skip it.
        If RegistryFunctions.LoadSetting("FirstTime", True, "Software\Image Converter & Resizer\Settings", False) = True Then
            Dim wndWelcome As New frmWelcome
            ' A form shown with ShowDialog is not disposed when it closes, which is why each modal
            ' dialog in this class is disposed right after ShowDialog returns.
            wndWelcome.ShowDialog(Me)
            wndWelcome.Dispose()
            ' The flag is written only after the welcome dialog has closed, so if the program ends
            ' while the dialog is open, it shows again on the next start.
            RegistryFunctions.SaveSetting("FirstTime", "False", 0, "", "Software\Image Converter & Resizer\Settings", False, False)
        End If
    End Sub

    ''' <summary>
    ''' Deletes every file in the per-user data folder except icr.conf, which holds the trial
    ''' counter. Deleting it would block processing: with the file gone and pSize already in the
    ''' registry, CheckTrial treats the trial as expired. Errors are swallowed, such as a
    ''' missing folder or a locked file, so the window still closes. A failure part-way through the
    ''' loop leaves the remaining files in place.
    ''' </summary>
    Private Sub frmAdvancedMode_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.Closing
        Try
            Dim TempFileDir As New IO.DirectoryInfo(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Image Converter & Resizer")
            ' GetFiles returns only the files at the top of the folder, so subfolders and their
            ' contents are left in place.
            Dim TempFiles() As IO.FileInfo = TempFileDir.GetFiles
            Dim i As Integer
            For i = 0 To TempFiles.Length - 1
                If TempFiles(i).Name <> "icr.conf" Then TempFiles(i).Delete()
            Next
        Catch
            'Do Nothing
        End Try
    End Sub
#End Region

#Region "Menu Functions"
#Region "File Menu"
    Private Sub mnuFile_Popup(ByVal sender As Object, ByVal e As EventArgs) Handles mnuFile.Popup
        ' "<Untitled List>" is the marker for a list that has no file yet; Save is disabled for
        ' it, so a first save has to go through Save As. The marker must match the one set in
        ' mnuFile_NewList_Click exactly.
        If CurrentList = "<Untitled List>" Then
            mnuFile_SaveList.Enabled = False
        Else
            mnuFile_SaveList.Enabled = True
        End If
    End Sub

    Public Sub mnuFile_NewList_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuFile_NewList.Click
        ' Answering No leaves the list and its title unchanged.
        If MsgBox("Are you sure you would like to create a new list?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' Passes False, while the Clear List command passes True; confirmation has already been
        ' asked for just above.
        ListviewFunctions.ClearList(False)
        ' Setting this marker is what disables Save in mnuFile_Popup until the list is saved under
        ' a name.
        CurrentList = "<Untitled List>"
        Me.Text = "Image Converter & Resizer - " & CurrentList
    End Sub

    Private Sub mnuFile_OpenList_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuFile_OpenList.Click
        ListviewFunctions.OpenList()
    End Sub

    Private Sub mnuFile_SaveList_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuFile_SaveList.Click
        ' Save and Save As share one routine and differ only in this flag.
        ListviewFunctions.SaveList(False)
    End Sub

    Private Sub mnuFile_SaveListAs_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuFile_SaveListAs.Click
        ListviewFunctions.SaveList(True)
    End Sub
#End Region

#Region "Edit Menu"
    Private Sub mnuEdit_SelectAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuEdit_SelectAll.Click
        Dim i As Integer
        ' Each change of Selected can raise SelectedIndexChanged, so
        ' lvwImages_SelectedIndexChanged and its UpdateAll may run once per item; on a list of 200
        ' images, that means up to 200 redraws.
        For i = 0 To lvwImages.Items.Count - 1
            lvwImages.Items(i).Selected = True
        Next
    End Sub

    Private Sub mnuEdit_InvertSelection_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuEdit_InvertSelection.Click
        Dim i As Integer
        For i = 0 To lvwImages.Items.Count - 1
            ' Flips every item, so the same per-item SelectedIndexChanged events as Select All may
            ' run.
            If lvwImages.Items(i).Selected Then lvwImages.Items(i).Selected = False Else lvwImages.Items(i).Selected = True
        Next
    End Sub
#End Region

#Region "Help Menu"
    Private Sub mnuHelp_TipsAndTricks_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuHelp_TipsAndTricks.Click
        Dim wndTipsAndTricks As New frmTipsAndTricks
        wndTipsAndTricks.ShowDialog(Me)
        wndTipsAndTricks.Dispose()
    End Sub

    Private Sub mnuHelp_HowToUseCommandLine_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuHelp_HowToUseCommandLine.Click
        ' The page is found relative to the program's own folder, not the current working
        ' directory.
        Dim wndHelp As New frmHelp(Application.StartupPath & "\Content\CommandLine.htm")
        wndHelp.ShowDialog(Me)
        wndHelp.Dispose()
    End Sub

    Private Sub mnuHelp_Register_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuHelp_Register.Click
        Dim wndRegister As New frmRegister
        wndRegister.ShowDialog()
        wndRegister.Dispose()
    End Sub

    Private Sub mnuHelp_CheckForUpdate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuHelp_CheckForUpdate.Click
        CheckForUpdate()
    End Sub

    ' Shared, as Easy mode's Help menu offers the same.
    Public Shared Sub CheckForUpdate()
        ' A failure to start the browser is ignored, as in frmWelcome.
        On Error Resume Next
        ' Only OK opens the browser; Cancel closes the box and does nothing else.
        If MsgBox("You will be directed to our website, where you can find the latest version information." & vbCrLf & "Please, make sure that you are connected to the internet." & vbCrLf & vbCrLf & "Click the ""Ok"" button to visit our website, or click the ""Cancel"" button to close this dialog.", MsgBoxStyle.Question + MsgBoxStyle.OkCancel, "Check for Update") = MsgBoxResult.Ok Then
            'Load website here!
            Process.Start("http://www.velsator.example/?page=icr.update&version=1.2")
        End If
    End Sub

    Private Sub mnuHelp_About_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHelp_About.Click
        Dim wndAbout As New frmAbout
        wndAbout.ShowDialog()
        wndAbout.Dispose()
    End Sub
#End Region
#End Region

#Region "Default/Custom Options"
    Private Sub optDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDefault.Click, mnuListContextMenu_UseSetting_Default.Click
        ' With nothing selected, the radio button that the click just checked is unchecked again,
        ' so it does not look applied to anything.
        If lvwImages.SelectedIndices.Count = 0 Then MsgBox("Please, select one or more images first.", MsgBoxStyle.Exclamation) : optDefault.Checked = False : Exit Sub
        optDefault.Checked = True
        Dim i As Integer
        For i = 0 To lvwImages.SelectedItems.Count - 1
            ' The text in column 1 and the profile in ImageProfilesList at the same index are
            ' changed together; lvwImages_SelectedIndexChanged later reads the text to decide
            ' which option to check, so the two must stay in step.
            lvwImages.Items.Item(lvwImages.SelectedItems(i).Index).SubItems(1).Text = "Default"
            ImageProfilesList.Item(lvwImages.SelectedItems(i).Index) = DefaultProfile.GetInstance
        Next
        ' Redraws after both the list text and the profiles have changed, so the panels show the
        ' newly assigned profile.
        UpdateGUI.UpdateAll()
    End Sub

    Public Sub optCustom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCustom.Click, mnuListContextMenu_UseSetting_Custom.Click
        ' Same guard as optDefault_Click: with no selection, the option is unchecked and nothing
        ' changes.
        If lvwImages.SelectedIndices.Count = 0 Then MsgBox("Please, select one or more images first.", MsgBoxStyle.Exclamation) : optCustom.Checked = False : Exit Sub

        optCustom.Checked = True
        Dim i As Integer
        For i = 0 To lvwImages.SelectedItems.Count - 1
            lvwImages.Items.Item(lvwImages.SelectedItems(i).Index).SubItems(1).Text = "Custom"
            ' An image that uses Custom already keeps its settings; each other one gets its own new
            ' CustomProfile, and the images do not share settings afterwards.
            If Not TypeOf ImageProfilesList.Item(lvwImages.SelectedItems(i).Index) Is CustomProfile Then ImageProfilesList.Item(lvwImages.SelectedItems(i).Index) = New CustomProfile()
        Next
        ' Redraws so that the panels show the settings of the Custom profiles now assigned.
        UpdateGUI.UpdateAll()
    End Sub
#End Region

#Region "lvwImages"
    Public Sub lvwImages_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwImages.SelectedIndexChanged
        Dim i As Integer
        Dim lviEachItem As String = ""
        Dim lviDifferentSettings As Boolean = False

        ' Also reached when items are removed or the list is cleared; both options are cleared and
        ' the panels are redrawn for an empty selection.
        If lvwImages.SelectedIndices.Count = 0 Then
            optDefault.Checked = False
            optCustom.Checked = False
            UpdateGUI.UpdateAll()
            Exit Sub
        End If

        'Load Profile Settings
        For i = 0 To lvwImages.SelectedItems.Count - 1
            ' Takes the first non-empty setting text as the reference; any later selected item
            ' whose text differs marks the selection as mixed. For example, Default, Custom,
            ' Default gives a mixed selection, while Custom, Custom gives Custom.
            If lviEachItem = "" Then lviEachItem = lvwImages.SelectedItems(i).SubItems(1).Text
            If lvwImages.SelectedItems(i).SubItems(1).Text <> lviEachItem Then
                lviDifferentSettings = True
            End If
        Next

        ' A mixed selection checks neither option, so the panels show no single profile; choosing
        ' Default or Custom then makes every selected image use that setting.
        If lviDifferentSettings = True Then
            optDefault.Checked = False
            optCustom.Checked = False
        ElseIf lviDifferentSettings = False And lviEachItem = "Custom" Then
            optDefault.Checked = False
            optCustom.Checked = True
        ElseIf lviDifferentSettings = False And lviEachItem = "Default" Then
            optDefault.Checked = True
            optCustom.Checked = False
        End If
        UpdateGUI.UpdateAll()
    End Sub

    Private Sub lvwImages_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwImages.DoubleClick
        ' Reuses the preview handler, which ignores its arguments and works only from the current
        ' selection.
        cmdPreview_Click(Nothing, EventArgs.Empty)
    End Sub

    Private Sub lvwImages_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvwImages.KeyDown
        ' The Delete key does the same as the remove button and the Remove Items menu entries.
        If e.KeyCode = Keys.Delete Then ListviewFunctions.RemoveItems()
    End Sub

    Private Sub lvwImages_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lvwImages.DragEnter
        ' Only file drops get the Copy effect; for any other data the effect stays None, so
        ' DragDrop is not raised for it.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    Private Sub lvwImages_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lvwImages.DragDrop
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            ' For FileDrop, the data is an array of file paths. It goes to the same AddFiles
            ' routine that the Add Files menu calls with Nothing.
            ListviewFunctions.AddFiles(e.Data.GetData(DataFormats.FileDrop))
        End If
    End Sub
#End Region

#Region "lvwImages - Context Menu"
    Private Sub mnuListContextMenu_UseSetting_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuListContextMenu_UseSetting.Popup
        ' The entry for the setting already in use is disabled. A mixed or empty selection leaves
        ' both options unchecked, so both entries are enabled.
        mnuListContextMenu_UseSetting_Default.Enabled = Not optDefault.Checked
        mnuListContextMenu_UseSetting_Custom.Enabled = Not optCustom.Checked
    End Sub
#End Region

#Region "cmdAdd - Context Menu"
    Private Sub cmdAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        ' The menu opens at the button's top-left corner, because the point is relative to cmdAdd.
        AddContextMenu.Show(cmdAdd, New Point(0, 0))
    End Sub

    Private Sub cmdAdd_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmdAdd.MouseDown
        ' Shows the pressed image while the button is held; MouseLeave puts back the normal image.
        cmdAdd.Image = New Bitmap(System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream("Image_Converter_and_Resizer.AddButton.Pressed.bmp"))
    End Sub
    Private Sub cmdAdd_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAdd.MouseLeave
        cmdAdd.Image = New Bitmap(System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream("Image_Converter_and_Resizer.AddButton.bmp"))
    End Sub

    Private Sub AddContextMenu_AddFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddContextMenu_AddFiles.Click, mnuFile_AddFiles_AddFiles.Click
        ListviewFunctions.AddFiles(Nothing)
    End Sub

    Private Sub AddContextMenu_AddDirectory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddContextMenu_AddDirectory.Click, mnuFile_AddFiles_AddDirectory.Click
        ListviewFunctions.AddDirectory()
    End Sub

    Private Sub AddContextMenu_FromClipboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddContextMenu_FromClipboard.Click, mnuFile_AddFiles_FromClipboard.Click
        ListviewFunctions.FromClipboard()
    End Sub
#End Region

#Region "cmdDel - Context Menu"
    Private Sub cmdDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDel.Click
        ' A left click removes the selected items at once; the right button opens the remove menu
        ' from MouseDown below.
        ListviewFunctions.RemoveItems()
    End Sub

    Private Sub cmdDel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmdDel.MouseDown
        cmdDel.Image = New Bitmap(System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream("Image_Converter_and_Resizer.DelButton.Pressed.bmp"))
        ' Only the right button opens the menu with Remove Items and Clear List, anchored at the
        ' button's top-left corner.
        If e.Button = MouseButtons.Right Then
            RemoveContextMenu.Show(cmdDel, New Point(0, 0))
        End If
    End Sub
    Private Sub cmdDel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDel.MouseLeave
        cmdDel.Image = New Bitmap(System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream("Image_Converter_and_Resizer.DelButton.bmp"))
    End Sub
    Private Sub cmdDel_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmdDel.MouseUp
        ' Restores the normal image on release, as well as on MouseLeave.
        cmdDel.Image = New Bitmap(System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream("Image_Converter_and_Resizer.DelButton.bmp"))
    End Sub

    Private Sub RemoveContextMenu_RemoveItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveContextMenu_RemoveItems.Click, mnuEdit_RemoveItems_RemoveItems.Click, mnuListContextMenu_RemoveItems.Click
        ListviewFunctions.RemoveItems()
    End Sub

    Private Sub RemoveContextMenu_ClearList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveContextMenu_ClearList.Click, mnuEdit_RemoveItems_ClearList.Click
        ' The Clear List commands pass True, unlike the New List command, which passes False after
        ' asking its own question.
        ListviewFunctions.ClearList(True)
    End Sub
#End Region

#Region "Preview"
    Private Sub cmdPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPreview.Click, mnuView_Preview.Click, mnuListContextMenu_Preview.Click
        ' Any error while building or showing the preview is ignored, so a failed preview only
        ' means no window appears.
        On Error Resume Next
        If lvwImages.SelectedIndices.Count = 0 Then Exit Sub
        ' SelectedIndices lists indices in ascending order, so with several images selected, only
        ' the one highest in the list is previewed. The preview gets this form and that index.
        Dim wndPreview As New frmPreview(Me, lvwImages.Items.Item(lvwImages.SelectedIndices(0)).Index)

        wndPreview.ShowDialog()
        wndPreview.Dispose()
    End Sub

    Private Sub cmdPreview_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmdPreview.MouseDown
        cmdPreview.Image = New Bitmap(System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream("Image_Converter_and_Resizer.PreviewButton.Pressed.bmp"))
    End Sub
    Private Sub cmdPreview_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPreview.MouseLeave
        cmdPreview.Image = New Bitmap(System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream("Image_Converter_and_Resizer.PreviewButton.bmp"))
    End Sub
    Private Sub cmdPreview_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmdPreview.MouseUp
        cmdPreview.Image = New Bitmap(System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream("Image_Converter_and_Resizer.PreviewButton.bmp"))
    End Sub
#End Region

#Region "Image Properties"
    Private Sub cmdInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdInfo.Click, mnuView_FileProperties.Click, mnuListContextMenu_FileProperties.Click
        ' The button, the View menu and the list's context menu all run the same routine.
        ListviewFunctions.ShowFileProperties()
    End Sub

    Private Sub cmdInfo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmdInfo.MouseDown
        cmdInfo.Image = New Bitmap(System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream("Image_Converter_and_Resizer.PropertiesButton.Pressed.bmp"))
    End Sub
    Private Sub cmdInfo_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdInfo.MouseLeave
        cmdInfo.Image = New Bitmap(System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream("Image_Converter_and_Resizer.PropertiesButton.bmp"))
    End Sub
    Private Sub cmdInfo_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmdInfo.MouseUp
        cmdInfo.Image = New Bitmap(System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream("Image_Converter_and_Resizer.PropertiesButton.bmp"))
    End Sub
#End Region

#Region "Convert"
    Private Sub cmdConvert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdConvert.Click
        ' The panel is chosen by passing its name as a string.
        UpdateGUI.ChangeViewMode("Convert")
    End Sub
#End Region

#Region "Resize"
    Private Sub cmdResize_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdResize.Click
        UpdateGUI.ChangeViewMode("Resize")

        ' Both conditions are checked with a non-short-circuit And. The tip appears only while the
        ' flag is still True, which is its default when absent, and only if the resize panel is
        ' visible after the mode change.
        If RegistryFunctions.LoadSetting("TIP_Resize", True, "Software\Image Converter & Resizer\Settings", False) = True And pnlResize.Visible = True Then
            MsgBox("To retain the proportions of your image, you can enable the ""Constrain Proportions"" option." & vbCrLf & "You can enable this option by clicking on the ""Settings"" button." & vbCrLf & vbCrLf & "With this feature you can either specify the height or width of your image." & vbCrLf & "The other one will be calculated automatically.", MsgBoxStyle.Information, "TIP: Constrain Proportions")
            ' Stored as "False" once the tip has been shown, so it appears at most once per user.
            RegistryFunctions.SaveSetting("TIP_Resize", "False", 0, "", "Software\Image Converter & Resizer\Settings", False, False)
        End If
    End Sub

#End Region

#Region "Rename"
    Private Sub cmdRename_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRename.Click
        UpdateGUI.ChangeViewMode("Rename")
    End Sub
#End Region

#Region "Filters"
    Private Sub cmdFilters_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFilters.Click
        UpdateGUI.ChangeViewMode("Filters")
    End Sub
#End Region

#Region "Convert Image"
#Region "Convert Image - Settings"
    Private Sub chkConvertImage_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkConvertImage.CheckedChanged
        ' The change is written into the profiles of every selected image before the convert panel
        ' is redrawn.
        SaveSettings.SaveConvertSettings(lvwImages.SelectedIndices, Nothing)
        UpdateGUI.UpdateConvertGUI()
    End Sub

    Private Sub cmbOutputFormat_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOutputFormat.SelectedIndexChanged
        SaveSettings.SaveConvertSettings(lvwImages.SelectedIndices, Nothing)
        UpdateGUI.UpdateConvertGUI()
    End Sub
#End Region

#Region "Convert Image - Rest"

#Region "Use Default Settings"
    Private Sub chkObtainConvertSettingsFromDefaults_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkObtainConvertSettingsFromDefaults.CheckedChanged
        ' Switching between the defaults and the image's own values is saved first, then the panel
        ' is redrawn to match.
        SaveSettings.SaveConvertSettings(lvwImages.SelectedIndices, Nothing)
        UpdateGUI.UpdateConvertGUI()
    End Sub
#End Region

#Region "cmdConvertSettings"
    Private Sub cmdConvertSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdConvertSettings.Click
        ' No redraw follows this dialog, unlike the resize settings dialog below.
        Dim wndConvertSettings As New frmConvertSettings(Me)
        wndConvertSettings.ShowDialog()
        wndConvertSettings.Dispose()
    End Sub
#End Region

#End Region
#End Region

#Region "Resize Image"
#Region "Resize Image - Settings"
    Private Sub chkResizeImage_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkResizeImage.CheckedChanged
        ' Each resize handler passes its own name to UpdateResizeGUI as a string.
        SaveSettings.SaveResizeSettings(lvwImages.SelectedIndices, Nothing)
        UpdateGUI.UpdateResizeGUI("chkResizeImage_CheckedChanged")
    End Sub

    Private Sub cmbUnits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbUnits.SelectedIndexChanged
        ' Saves without a redraw; the unit choice is stored for all selected images.
        SaveSettings.SaveResizeSettings(lvwImages.SelectedIndices, Nothing)
    End Sub

#Region "lnkSelectPredefinedSize"
    Private Sub lnkSelectPredefinedSize_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSelectPredefinedSize.LinkClicked
        Dim wndPredefinedSize As New frmPredefinedSize(Me)
        wndPredefinedSize.ShowDialog()
        wndPredefinedSize.Dispose()
    End Sub
#End Region

#Region "txtWidth/txtHeight"
    Private Sub txtWidth_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWidth.TextChanged
        ' TextChanged fires on every edit, so each keystroke writes the width into the profiles of
        ' all selected images; the same holds for the height.
        SaveSettings.SaveResizeSettings(lvwImages.SelectedIndices, Nothing)
    End Sub

    Private Sub txtHeight_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHeight.TextChanged
        SaveSettings.SaveResizeSettings(lvwImages.SelectedIndices, Nothing)
    End Sub
#End Region

#Region "Constrain Proportions"
    Private Sub optDefineWidthOnly_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optDefineWidthOnly.CheckedChanged
        SaveSettings.SaveResizeSettings(lvwImages.SelectedIndices, Nothing)
        ' Saves and redraws first, then sets the notice text and its vertical position, which are
        ' handled here rather than by UpdateResizeGUI.
        UpdateGUI.UpdateResizeGUI("optDefineWidthOnly_CheckedChanged")
        lblContrainProportionsNotice.Text = "The height will be determined automatically."
        lblContrainProportionsNotice.Top = 87
    End Sub

    Private Sub optDefineHeightOnly_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optDefineHeightOnly.CheckedChanged
        SaveSettings.SaveResizeSettings(lvwImages.SelectedIndices, Nothing)
        ' Same order as the width option, with the other notice text and position.
        UpdateGUI.UpdateResizeGUI("optDefineHeightOnly_CheckedChanged")
        lblContrainProportionsNotice.Text = "The width will be determined automatically."
        lblContrainProportionsNotice.Top = 60
    End Sub
#End Region

#End Region

#Region "Resize Image - Rest"
#Region "Use Default Settings"
    Private Sub chkObtainResizeSettingsFromDefaults_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkObtainResizeSettingsFromDefaults.CheckedChanged
        'When a setting has been changed, a rechecking of ALL settings MUST be performed.
        SaveSettings.SaveResizeSettings(lvwImages.SelectedIndices, Nothing)
        ' The same save-then-redraw order as the other settings handlers.
        UpdateGUI.UpdateResizeGUI("chkObtainResizeSettingsFromDefaults_CheckedChanged")
    End Sub
#End Region

#Region "cmdResizeSettings"
    Private Sub cmdResizeSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdResizeSettings.Click
        Dim wndResizeSettings As New frmResizeSettings(Me)
        wndResizeSettings.ShowDialog()
        wndResizeSettings.Dispose()

        ' Redraws after the dialog has closed and been disposed, so the panel shows whatever the
        ' dialog changed.
        UpdateGUI.UpdateResizeGUI("cmdResizeSettings_Click")
    End Sub
#End Region

#End Region
#End Region

#Region "Rename Image"
#Region "Output Filename"
    Private Sub chkOverwriteExistingImage_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkOverwriteExistingImage.CheckedChanged
        ' Rename settings take only the selected indices; the write still happens before the
        ' redraw.
        SaveSettings.SaveRenameSettings(lvwImages.SelectedIndices)
        UpdateGUI.UpdateRenameGUI("chkOverwriteExistingImage_CheckedChanged")
    End Sub

    Private Sub hlpRename_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles hlpRename.LinkClicked
        ' Opens one page inside the compiled help file beside the program, using the mk:@MSITStore
        ' form to address a page within a .chm file.
        Dim wndHelp As New frmHelp("mk:@MSITStore:" & Application.StartupPath & "\Image Converter & Resizer.chm::/Pages/Output%20Files.htm")
        wndHelp.ShowDialog(Me)
        wndHelp.Dispose()
    End Sub
#End Region

#Region "Location"
    Private Sub txtLocation_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLocation.TextChanged
        ' Saves on every keystroke, like the width and height boxes.
        SaveSettings.SaveRenameSettings(lvwImages.SelectedIndices)
    End Sub
#Region "cmdChooseLocation"
    Private Sub cmdChooseLocation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdChooseLocation.Click
        ChooseLocationContextMenu.Show(cmdChooseLocation, New Point(0, 0))
    End Sub

    Private Sub mnuChooseLocationContextMenu_OriginalImageLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuChooseLocationContextMenu_OriginalImageLocation.Click
        ' Setting the text raises txtLocation_TextChanged, which is what stores this placeholder
        ' in the selected profiles.
        txtLocation.Text = "%OriginalLocation%"
    End Sub
#End Region

    Private Sub mnuChooseLocationContextMenu_ChooseDirectory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuChooseLocationContextMenu_ChooseDirectory.Click
        FolderBrowserDialog.Description = "Choose Output Directory"
        ' Cancel leaves the location unchanged; on OK, the new text is saved through
        ' txtLocation_TextChanged.
        If Not FolderBrowserDialog.ShowDialog = Windows.Forms.DialogResult.OK Then Exit Sub
        txtLocation.Text = FolderBrowserDialog.SelectedPath
    End Sub
#End Region

#Region "Filename"
    Private Sub txtFilename_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFilename.TextChanged
        ' Saves on every edit into the profiles of all selected images.
        SaveSettings.SaveRenameSettings(lvwImages.SelectedIndices)
    End Sub
#End Region

#Region "Use Default Settings"
    Private Sub chkObtainRenameSettingsFromDefaults_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkObtainRenameSettingsFromDefaults.CheckedChanged
        SaveSettings.SaveRenameSettings(lvwImages.SelectedIndices)
        UpdateGUI.UpdateRenameGUI("chkObtainRenameSettingsFromDefaults_CheckedChanged")
    End Sub
#End Region

#End Region

#Region "Filters"
#Region "Apply Filters"
    Private Sub hlpFilters_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles hlpFilters.LinkClicked
        Dim wndHelp As New frmHelp("mk:@MSITStore:" & Application.StartupPath & "\Image Converter & Resizer.chm::/Pages/Apply%20Filters.htm")
        wndHelp.ShowDialog(Me)
        wndHelp.Dispose()
    End Sub
#End Region

#Region "LstFilters"
    Private Sub lstFilters_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstFilters.SelectedValueChanged
        ' Any change in the filter list's selection is written into the filter settings of all
        ' selected images.
        SaveSettings.SaveFilterSettings(lvwImages.SelectedIndices)
    End Sub

    Private Sub lstFilters_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstFilters.DoubleClick
    End Sub
#End Region

#Region "Use Default Settings"
    Private Sub chkObtainFilterSettingsFromDefaults_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkObtainFilterSettingsFromDefaults.CheckedChanged
        ' Saves, then redraws the filter panel, in the same order as the other settings panels.
        SaveSettings.SaveFilterSettings(lvwImages.SelectedIndices)
        UpdateGUI.UpdateFilterGUI("chkObtainFilterSettingsFromDefaults_CheckedChanged")
    End Sub
#End Region

#Region "cmdFilterInfo"
    Private Sub cmdFilterInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFilterInfo.Click
        Dim currentFilter As IFilter
        ' A filter must be selected in the list box; its index also picks the filter from the
        ' profile's filter list, so both must keep the same order.
        If lstFilters.SelectedIndex = -1 Then MsgBox("There is no filter selected.", MsgBoxStyle.Exclamation) : Exit Sub
        ' Reads the profile of the image at SelectedIndices(0), the one highest in the list, so at
        ' least one image must be selected.
        Dim imgProfile As Profile = ImageProfilesList.Item(lvwImages.SelectedIndices(0))
        currentFilter = imgProfile.Filter_FilterList(lstFilters.SelectedIndex)

        currentFilter.DisplayInfo()
    End Sub
#End Region

#Region "cmdFilterSettings"
    Private Sub cmdFilterSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFilterSettings.Click
        Dim currentFilter As IFilter
        If lstFilters.SelectedIndex = -1 Then MsgBox("There is no filter selected.", MsgBoxStyle.Exclamation) : Exit Sub

        Dim imgProfile As Profile = ImageProfilesList.Item(lvwImages.SelectedIndices(0))
        currentFilter = imgProfile.Filter_FilterList(lstFilters.SelectedIndex)

        ' The dialog edits the settings of the first selected image's filter. Its resulting
        ' settings are then copied to the filter at the same index for every selected image: with
        ' three images selected and filter index 2, all three get the settings at index 2.
        currentFilter.DisplaySettings()
        SaveSettings.SetFilterSettings(lvwImages.SelectedIndices, lstFilters.SelectedIndex, currentFilter.GetSettings)
    End Sub
#End Region

#End Region

#Region "Help Manual"
    Private Sub cmdHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHelp.Click, mnuHelp_HelpManual.Click
        ShowHelpManual()
    End Sub

    ' Shared, as Easy mode's Help menu offers the same.
    Public Shared Sub ShowHelpManual()
        Dim chmFilePath As String = Application.StartupPath & "\Image Converter & Resizer.chm"

        ' Checks that the help file exists before starting it, so a missing file gives a message
        ' rather than an exception from Process.Start.
        If (New IO.FileInfo(chmFilePath)).Exists Then
            Dim diaHelp As New ProcessStartInfo(chmFilePath)
            diaHelp.WindowStyle = ProcessWindowStyle.Maximized
            ' Starts the .chm file by its path, so it opens in the program the system associates
            ' with that file type, in a maximized window.
            Process.Start(diaHelp)
        Else
            MsgBox("Unable to find Help Manual!" & ControlChars.NewLine & "Please, re-install Image Converter & Resizer.", MsgBoxStyle.Critical)
        End If
    End Sub
#End Region


End Class
