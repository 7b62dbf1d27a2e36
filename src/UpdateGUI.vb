''' <summary>
''' Shows, hides and enables the main window's setting panels based on the chosen profile option and
''' the selected image.
''' </summary>
Public Class UpdateGUI

    Public MainWindowRef As frmAdvancedMode

    Public Sub New(ByVal objMainWindow As frmAdvancedMode)
        MainWindowRef = objMainWindow
    End Sub
    ''' <summary>
    ''' If neither profile option is checked, every panel is hidden and the error panel is shown.
    ''' The method then returns without restoring PreviousViewMode.
    ''' </summary>
    Public Sub UpdateProfileGUI()
        With MainWindowRef
            If .lvwImages.Items.Count = 0 Then
                .lblEmptyListWarning.Visible = True
                .lblErrorText.Visible = False
            Else
                .lblErrorText.Visible = True
                .lblEmptyListWarning.Visible = False
            End If
            If .optDefault.Checked Then
                .lblConfigureSettings.Text = "Configure Default Settings"
            ElseIf .optCustom.Checked Then
                .lblConfigureSettings.Text = "Configure Custom Settings"
            Else
                .lblConfigureSettings.Text = "Unable to display settings!"
                ' "HideAllPanels" matches no view mode, so ChangeViewMode only hides the panels
                ' and leaves PreviousViewMode unchanged.
                ChangeViewMode("HideAllPanels")
                .pnlError.Visible = True
                Exit Sub
            End If

            ChangeViewMode(.PreviousViewMode)
        End With
    End Sub
    ''' <summary>
    ''' Refreshes the whole settings area for the current selection.
    ''' </summary>
    Public Sub UpdateAll()
        UpdateProfileGUI()
    End Sub
    ''' <summary>
    ''' All four panels are hidden first, so at most one is visible afterwards. An unrecognised
    ''' ViewMode leaves them all hidden.
    ''' </summary>
    Public Sub ChangeViewMode(ByVal ViewMode As String)
        With MainWindowRef
            .pnlConvert.Visible = False
            .pnlResize.Visible = False
            .pnlRename.Visible = False
            .pnlFilters.Visible = False
            .pnlModusIndicator.BackColor = Color.LightGray
            ' Returns with every panel hidden and pnlError left as it was.
            If (Not .optDefault.Checked) And (Not .optCustom.Checked) Then Exit Sub
            .pnlError.Visible = False

            If ViewMode = "Convert" Then
                .pnlConvert.Visible = True
                .pnlModusIndicator.BackColor = Color.Wheat
                ' Settings must load before UpdateConvertGUI, because it reads the
                ' obtain-from-defaults checkbox that the load has just set.
                .LoadSettings.LoadConvertSettings(.lvwImages.SelectedIndices)
                UpdateConvertGUI()
            ElseIf ViewMode = "Resize" Then
                .pnlResize.Visible = True
                .pnlModusIndicator.BackColor = Color.LightCoral
                .LoadSettings.LoadResizeSettings(.lvwImages.SelectedIndices)
                UpdateResizeGUI("ChangeViewMode")
            ElseIf ViewMode = "Rename" Then
                .pnlRename.Visible = True
                .pnlModusIndicator.BackColor = Color.LightSkyBlue
                .LoadSettings.LoadRenameSettings(.lvwImages.SelectedIndices)
                UpdateRenameGUI("ChangeViewMode")
            ElseIf ViewMode = "Filters" Then
                .pnlFilters.Visible = True
                .pnlModusIndicator.BackColor = Color.Aquamarine
                .LoadSettings.LoadFilterSettings(.lvwImages.SelectedIndices)
                UpdateFilterGUI("ChangeViewMode")
            End If

            ' Stores the panel just shown. When none is visible, the last stored mode is kept.
            SaveCurrentViewMode()
        End With
    End Sub
    ''' <summary>
    ''' Checks the panels in the order Convert, Resize, Rename, Filters and stores the first visible
    ''' one.
    ''' </summary>
    Public Sub SaveCurrentViewMode()
        With MainWindowRef
            If .pnlConvert.Visible Then
                .PreviousViewMode = "Convert"
            ElseIf .pnlResize.Visible Then
                .PreviousViewMode = "Resize"
            ElseIf .pnlRename.Visible Then
                .PreviousViewMode = "Rename"
            ElseIf .pnlFilters.Visible Then
                .PreviousViewMode = "Filters"
            End If
        End With
    End Sub
    Public Sub UpdateConvertGUI()
        With MainWindowRef
            ' The checkbox only counts while it is visible, which happens only for a custom
            ' profile. Under the default profile the controls stay editable.
            If .chkObtainConvertSettingsFromDefaults.Visible And .chkObtainConvertSettingsFromDefaults.Checked Then
                .chkConvertImage.Enabled = False '"Convert Image" Checkbox
                .lblOutputFormat.Enabled = False '"Output Format" label
                .cmbOutputFormat.Enabled = False '"Output Format" dropdownbox
                .cmdConvertSettings.Enabled = False '"..." button
            Else
                .chkConvertImage.Enabled = True '"Convert Image" Checkbox
                .lblOutputFormat.Enabled = .chkConvertImage.Checked '"Output Format" label
                .cmbOutputFormat.Enabled = .chkConvertImage.Checked '"Output Format" dropdownbox
                ' The settings button is enabled only when conversion is on and output format
                ' index 1 is selected.
                If .chkConvertImage.Checked And .cmbOutputFormat.SelectedIndex = 1 Then
                    .cmdConvertSettings.Enabled = True '"..." button
                Else
                    .cmdConvertSettings.Enabled = False '"..." button
                End If
            End If
        End With
    End Sub
    Public Sub UpdateResizeGUI(ByVal Caller As String)
        With MainWindowRef
            If .chkObtainResizeSettingsFromDefaults.Visible And .chkObtainResizeSettingsFromDefaults.Checked Then
                .chkResizeImage.Enabled = False '"Resize Image" Checkbox
                .lblWidth.Enabled = False '"Width" label
                .txtWidth.Enabled = False '"Resize to" textbox
                .optDefineWidthOnly.Enabled = False '"Define width only" RadioButton
                .lblHeight.Enabled = False '"Height" label
                .txtHeight.Enabled = False '"Resize to" textbox
                .optDefineHeightOnly.Enabled = False '"Define height only" RadioButton
                .lblContrainProportionsNotice.Enabled = False '"Using the Contrain proportions option, resizing the width of the image will change the height, too.)" label
                .lblUnits.Enabled = False '"Units" label
                .cmbUnits.Enabled = False '"Units" dropdownbox
                .lnkSelectPredefinedSize.Enabled = False '"Select Width and Height from a list of predefined Images Sizes" linkbutton
                .cmdResizeSettings.Enabled = False '"..." button
            Else
                .chkResizeImage.Enabled = True '"Resize Image" Checkbox
                .lblWidth.Enabled = .chkResizeImage.Checked '"Width" label
                .txtWidth.Enabled = .chkResizeImage.Checked '"Resize to" textbox
                .optDefineWidthOnly.Enabled = .chkResizeImage.Checked '"Define width only" RadioButton
                .lblHeight.Enabled = .chkResizeImage.Checked '"Height" label
                .txtHeight.Enabled = .chkResizeImage.Checked '"Resize to" textbox
                .optDefineHeightOnly.Enabled = .chkResizeImage.Checked '"Define height only" RadioButton
                .lblContrainProportionsNotice.Enabled = .chkResizeImage.Checked '"Using the Contrain proportions option, resizing the width of the image will change the height, too.)" label
                .lblUnits.Enabled = .chkResizeImage.Checked '"Units" label
                .cmbUnits.Enabled = .chkResizeImage.Checked '"Units" dropdownbox
                .lnkSelectPredefinedSize.Enabled = .chkResizeImage.Checked '"Select Width and Height from a list of predefined Images Sizes" linkbutton
                .cmdResizeSettings.Enabled = .chkResizeImage.Checked '"..." button

                ' With constrained proportions, only the side picked by the define-width or
                ' define-height option stays editable. This overrides the enable states set just
                ' above.
                If .chkResizeImage.Checked And .optDefineWidthOnly.Visible And .optDefineHeightOnly.Visible Then
                    .lblWidth.Enabled = .optDefineWidthOnly.Checked '"Width" label
                    .txtWidth.Enabled = .optDefineWidthOnly.Checked '"Resize to" textbox
                    .lblHeight.Enabled = .optDefineHeightOnly.Checked '"Height" label
                    .txtHeight.Enabled = .optDefineHeightOnly.Checked '"Resize to" textbox
                End If
            End If
        End With
    End Sub
    Public Sub UpdateRenameGUI(ByVal Caller As String)
        With MainWindowRef
            If .chkObtainRenameSettingsFromDefaults.Visible And .chkObtainRenameSettingsFromDefaults.Checked Then
                .chkOverwriteExistingImage.Enabled = False '"Overwrite Existing Image" Checkbox
                .lblLocation.Enabled = False '"Change Location To" label
                .txtLocation.Enabled = False '"Change Location To" textbox
                .cmdChooseLocation.Enabled = False '"..." button
                .lblFilename.Enabled = False '"Rename File To" label
                .txtFilename.Enabled = False '"Rename File To" textbox
            Else
                .chkOverwriteExistingImage.Enabled = True '"Overwrite Existing Image" Checkbox
                ' Overwriting the existing image disables both the location and the filename
                ' inputs.
                .lblLocation.Enabled = Not .chkOverwriteExistingImage.Checked '"Change Location To" label
                .txtLocation.Enabled = Not .chkOverwriteExistingImage.Checked '"Change Location To" textbox
                .cmdChooseLocation.Enabled = Not .chkOverwriteExistingImage.Checked '"..." button
                .lblFilename.Enabled = Not .chkOverwriteExistingImage.Checked '"Rename File To" label
                .txtFilename.Enabled = Not .chkOverwriteExistingImage.Checked '"Rename File To" textbox
            End If
        End With
    End Sub
    Public Sub UpdateFilterGUI(ByVal Caller As String)
        With MainWindowRef
            ' All filter controls are enabled or disabled together, with no dependence on the
            ' individual filters.
            If .chkObtainFilterSettingsFromDefaults.Visible And .chkObtainFilterSettingsFromDefaults.Checked Then
                .lblFiltersHelp.Enabled = False '"(Check filters ..." label
                .lstFilters.Enabled = False '"Filters based on order the order in which they are checked." listbox
                .cmdFilterInfo.Enabled = False
                .cmdFilterSettings.Enabled = False
            Else
                .lblFiltersHelp.Enabled = True '"(Check filters ..." label
                .lstFilters.Enabled = True '"Filters based on order the order in which they are checked." listbox
                .cmdFilterInfo.Enabled = True
                .cmdFilterSettings.Enabled = True
            End If
        End With
    End Sub
    
End Class
