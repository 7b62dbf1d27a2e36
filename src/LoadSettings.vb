''' <summary>
''' Copies the settings of the first selected image's Profile into the main window's controls, with
''' one method per settings panel: convert, resize, rename and filters. Each method lowers the
''' form's AllowChanges flag before writing and raises it again at the end. A CustomProfile shows
''' its "obtain from defaults" checkbox and hides the warning label; any other Profile does the
''' reverse.
''' </summary>
Public Class LoadSettings

    ''' <summary>
    ''' Every Load method reads the profile list from this form and writes into its controls; it is
    ''' set once by the constructor.
    ''' </summary>
    Public MainWindowRef As frmAdvancedMode

    Public Sub New(ByVal objMainWindow As frmAdvancedMode)
        MainWindowRef = objMainWindow
    End Sub
    Public Sub LoadConvertSettings(ByVal SelectedImages As Windows.Forms.ListView.SelectedIndexCollection, Optional ByVal ConvertSettingsRef As frmConvertSettings = Nothing)
        With MainWindowRef
            ' The flag stays False until the last control has been filled, so anything reading it
            ' during these assignments sees False.
            .AllowChanges = False

            ' At least one image must be selected; only index 0 is used, and ImageProfilesList
            ' must follow the same order as the image list for the index to match.
            Dim CurrentProfile As Profile = CType(.ImageProfilesList(SelectedImages(0)), Profile)

            .chkConvertImage.Checked = CurrentProfile.Convert_ConvertImage
            ' The stored format is an index into the combo box, so it must follow the order of the
            ' combo's items.
            .cmbOutputFormat.SelectedIndex = CurrentProfile.Convert_OutputFormat
            ' ChangeViewMode calls this without a dialog, so only the main-window controls are
            ' filled then.
            If Not ConvertSettingsRef Is Nothing Then
                ConvertSettingsRef.JPGSettings = CurrentProfile.Convert_JPGSettings
            End If
            If TypeOf CurrentProfile Is CustomProfile Then 'Profile is custom profile
                Dim CurrentCustomProfile As CustomProfile = CType(CurrentProfile, CustomProfile)
                .chkObtainConvertSettingsFromDefaults.Checked = CurrentCustomProfile.Convert_ObtainFromDefaults
                .chkObtainConvertSettingsFromDefaults.Visible = True
                .lblDefaultConvertSettingsWarning.Visible = False
            Else 'Using default profile
                ' UpdateConvertGUI tests both Visible and Checked, so hiding the checkbox keeps
                ' the convert controls enabled even if it is still checked from an earlier custom
                ' profile.
                .chkObtainConvertSettingsFromDefaults.Visible = False
                .lblDefaultConvertSettingsWarning.Visible = True
            End If

            .AllowChanges = True
        End With
    End Sub
    Public Sub LoadResizeSettings(ByVal SelectedImages As Windows.Forms.ListView.SelectedIndexCollection, Optional ByVal ResizeSettingsRef As frmResizeSettings = Nothing)
        With MainWindowRef
            .AllowChanges = False

            ' Same selection rule as LoadConvertSettings: the first selected index picks the
            ' profile.
            Dim CurrentProfile As Profile = CType(.ImageProfilesList(SelectedImages(0)), Profile)

            .chkResizeImage.Checked = CurrentProfile.Resize_ResizeImage
            .cmbUnits.SelectedIndex = CurrentProfile.Resize_Units
            ' The numeric width and height are placed in text boxes as text.
            .txtWidth.Text = CurrentProfile.Resize_ImageWidth
            .optDefineWidthOnly.Checked = CurrentProfile.Resize_DefineImageWidthOnly
            .txtHeight.Text = CurrentProfile.Resize_ImageHeight
            .optDefineHeightOnly.Checked = CurrentProfile.Resize_DefineImageHeightOnly
            ' The dialog edits its own copy, so that Cancel leaves the profile as it was.
            If Not ResizeSettingsRef Is Nothing Then
                ResizeSettingsRef.ResizeSettings.ConstrainProportions = CurrentProfile.Resize_Settings.ConstrainProportions
                ResizeSettingsRef.ResizeSettings.ResampleImage = CurrentProfile.Resize_Settings.ResampleImage
                ResizeSettingsRef.ResizeSettings.ResampleMethod = CurrentProfile.Resize_Settings.ResampleMethod
            End If
            ' These visibility settings matter later: UpdateResizeGUI lets the two "define only"
            ' options enable or disable the width and height fields only when both options are
            ' visible.
            .optDefineWidthOnly.Visible = CurrentProfile.Resize_Settings.ConstrainProportions
            .optDefineHeightOnly.Visible = CurrentProfile.Resize_Settings.ConstrainProportions
            .lblContrainProportionsNotice.Visible = CurrentProfile.Resize_Settings.ConstrainProportions
            ' Same pattern as the convert panel: a custom profile shows its checkbox, the default
            ' profile shows the warning label instead.
            If TypeOf CurrentProfile Is CustomProfile Then 'Profile is custom profile
                Dim CurrentCustomProfile As CustomProfile = CType(CurrentProfile, CustomProfile)
                .chkObtainResizeSettingsFromDefaults.Checked = CurrentCustomProfile.Resize_ObtainFromDefaults
                .chkObtainResizeSettingsFromDefaults.Visible = True
                .lblDefaultResizeSettingsWarning.Visible = False
            Else 'Using default profile
                .chkObtainResizeSettingsFromDefaults.Visible = False
                .lblDefaultResizeSettingsWarning.Visible = True
            End If

            .AllowChanges = True
        End With
    End Sub
    ''' <summary>
    ''' Takes no dialog reference; only the overwrite flag, location and file name are loaded.
    ''' </summary>
    Public Sub LoadRenameSettings(ByVal SelectedImages As Windows.Forms.ListView.SelectedIndexCollection)
        With MainWindowRef
            .AllowChanges = False

            Dim CurrentProfile As Profile = CType(.ImageProfilesList(SelectedImages(0)), Profile)

            ' UpdateRenameGUI disables the location and file name controls while this box is
            ' checked.
            .chkOverwriteExistingImage.Checked = CurrentProfile.Rename_OverwriteExistingImage
            .txtLocation.Text = CurrentProfile.Rename_Location
            .txtFilename.Text = CurrentProfile.Rename_Filename
            ' Hiding the checkbox for the default profile means UpdateRenameGUI always leaves the
            ' rename controls editable.
            If TypeOf CurrentProfile Is CustomProfile Then 'Profile is custom profile
                Dim CurrentCustomProfile As CustomProfile = CType(CurrentProfile, CustomProfile)
                .chkObtainRenameSettingsFromDefaults.Checked = CurrentCustomProfile.Rename_ObtainFromDefaults
                .chkObtainRenameSettingsFromDefaults.Visible = True
                .lblDefaultRenameSettingsWarning.Visible = False
            Else 'Using default profile
                .chkObtainRenameSettingsFromDefaults.Visible = False
                .lblDefaultRenameSettingsWarning.Visible = True
            End If

            .AllowChanges = True
        End With
    End Sub
    ''' <summary>
    ''' Rebuilds the filter list from the profile's Filter_FilterList.
    ''' </summary>
    Public Sub LoadFilterSettings(ByVal SelectedImages As Windows.Forms.ListView.SelectedIndexCollection)
        With MainWindowRef
            .AllowChanges = False

            Dim CurrentProfile As Profile = CType(.ImageProfilesList(SelectedImages(0)), Profile)
            Dim i As Integer
            Dim CurrentFilter As IFilter

            ' Clearing first keeps entries from a previously shown profile out of the list; an
            ' empty filter list leaves an empty control.
            .lstFilters.Items.Clear()
            ' Items are added in list order, so position i in lstFilters matches position i in
            ' Filter_FilterList.
            For i = 0 To CurrentProfile.Filter_FilterList.Count - 1
                CurrentFilter = CType(CurrentProfile.Filter_FilterList(i), IFilter)
                ' GetName supplies the shown text and CheckedState the item's initial check mark.
                .lstFilters.Items.Add(CurrentFilter.GetName, CurrentFilter.CheckedState)
            Next
            If TypeOf CurrentProfile Is CustomProfile Then 'Profile is custom profile
                Dim CurrentCustomProfile As CustomProfile = CType(CurrentProfile, CustomProfile)
                .chkObtainFilterSettingsFromDefaults.Checked = CurrentCustomProfile.Filter_ObtainFromDefaults
                .chkObtainFilterSettingsFromDefaults.Visible = True
                .lblDefaultFilterSettingsWarning.Visible = False
            Else 'Using default profile
                .chkObtainFilterSettingsFromDefaults.Visible = False
                .lblDefaultFilterSettingsWarning.Visible = True
            End If

            .AllowChanges = True
        End With
    End Sub

End Class
