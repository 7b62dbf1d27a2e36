' Copies control values from the advanced-mode window into the Profile objects of the selected
' list rows, with one method for each section: convert, resize, rename and filters. Each method
' returns at once when the window's AllowChanges is False or nothing is selected. Each then looks
' up ImageProfilesList by every selected index. For a CustomProfile it also stores that section's
' ObtainFromDefaults checkbox. SetFilterSettings pushes one filter's settings list into the same
' filter slot of each selected profile.
Option Explicit On

Public Class SaveSettings

    ''' <summary>
    ''' Every method reads its controls and the profile list through this window reference.
    ''' </summary>
    Public MainWindowRef As frmAdvancedMode

    Sub New(ByVal objMainWindow As frmAdvancedMode)
        MainWindowRef = objMainWindow
    End Sub

#Region "Save Profile settings"

    Public Sub SaveConvertSettings(ByVal SelectedImages As ListView.SelectedIndexCollection, Optional ByVal JPGSettings As JPGSettings = Nothing)
        With MainWindowRef
            If .AllowChanges = False Then Exit Sub
            If SelectedImages.Count = 0 Then Exit Sub
            Dim X As Int32
            For X = 0 To SelectedImages.Count - 1
                ' Selected indices are list positions, so ImageProfilesList must keep the same
                ' order as the list rows.
                Dim CurrentProfile As Profile = CType(.ImageProfilesList(SelectedImages(X)), Profile)
                CurrentProfile.Convert_ConvertImage = .chkConvertImage.Checked
                CurrentProfile.Convert_OutputFormat = .cmbOutputFormat.SelectedIndex
                ' Only Quality is taken from the passed JPGSettings; when none is passed, the
                ' stored JPG settings stay as they were.
                If Not JPGSettings Is Nothing Then CurrentProfile.Convert_JPGSettings.Quality = JPGSettings.Quality
                ' When a selected profile is not a CustomProfile, it is written and the loop then
                ' stops. With selected indices {1, 4, 6} and a plain Profile at 4, rows 1 and 4
                ' change and row 6 does not.
                If TypeOf CurrentProfile Is CustomProfile Then
                    Dim CustomProfileObj As CustomProfile = DirectCast(CurrentProfile, CustomProfile)
                    CustomProfileObj.Convert_ObtainFromDefaults = .chkObtainConvertSettingsFromDefaults.Checked
                Else
                    Exit For
                End If
            Next
        End With
    End Sub

    Public Sub SaveResizeSettings(ByVal SelectedImages As ListView.SelectedIndexCollection, Optional ByVal ResizeSettings As ResizeSettings = Nothing)
        With MainWindowRef
            If .AllowChanges = False Then Exit Sub
            If SelectedImages.Count = 0 Then Exit Sub
            Dim X As Int32
            For X = 0 To SelectedImages.Count - 1
                Dim CurrentProfile As Profile = CType(.ImageProfilesList(SelectedImages(X)), Profile)
                CurrentProfile.Resize_ResizeImage = .chkResizeImage.Checked
                CurrentProfile.Resize_Units = .cmbUnits.SelectedIndex
                ' Non-numeric text such as "" or "abc" keeps the stored width. CLng rounds numeric
                ' text, so "12.7" stores 13.
                If IsNumeric(.txtWidth.Text) Then CurrentProfile.Resize_ImageWidth = CLng(.txtWidth.Text)
                CurrentProfile.Resize_DefineImageWidthOnly = .optDefineWidthOnly.Checked
                If IsNumeric(.txtHeight.Text) Then CurrentProfile.Resize_ImageHeight = CLng(.txtHeight.Text)
                CurrentProfile.Resize_DefineImageHeightOnly = .optDefineHeightOnly.Checked
                ' The three resize options are copied one by one into the profile's own
                ' ResizeSettings object, which is kept rather than replaced.
                If Not ResizeSettings Is Nothing Then
                    CurrentProfile.Resize_Settings.ConstrainProportions = ResizeSettings.ConstrainProportions
                    CurrentProfile.Resize_Settings.ResampleImage = ResizeSettings.ResampleImage
                    CurrentProfile.Resize_Settings.ResampleMethod = ResizeSettings.ResampleMethod
                End If
                If TypeOf CurrentProfile Is CustomProfile Then
                    Dim CustomProfileObj As CustomProfile = DirectCast(CurrentProfile, CustomProfile)
                    CustomProfileObj.Resize_ObtainFromDefaults = .chkObtainResizeSettingsFromDefaults.Checked
                Else
                    Exit For
                End If
            Next
        End With
    End Sub

    Public Sub SaveRenameSettings(ByVal SelectedImages As ListView.SelectedIndexCollection)
        With MainWindowRef
            If .AllowChanges = False Then Exit Sub
            If SelectedImages.Count = 0 Then Exit Sub
            Dim X As Int32
            For X = 0 To SelectedImages.Count - 1
                Dim CurrentProfile As Profile = CType(.ImageProfilesList(SelectedImages(X)), Profile)
                CurrentProfile.Rename_OverwriteExistingImage = .chkOverwriteExistingImage.Checked
                ' The text is stored exactly as typed; placeholders such as %OriginalLocation% are
                ' kept unexpanded.
                CurrentProfile.Rename_Location = .txtLocation.Text
                CurrentProfile.Rename_Filename = .txtFilename.Text
                If TypeOf CurrentProfile Is CustomProfile Then
                    Dim CustomProfileObj As CustomProfile = DirectCast(CurrentProfile, CustomProfile)
                    CustomProfileObj.Rename_ObtainFromDefaults = .chkObtainRenameSettingsFromDefaults.Checked
                Else
                    Exit For
                End If
            Next
        End With
    End Sub

    Public Sub SaveFilterSettings(ByVal SelectedImages As ListView.SelectedIndexCollection)
        With MainWindowRef
            If .AllowChanges = False Then Exit Sub
            If SelectedImages.Count = 0 Then Exit Sub
            Dim X As Int32
            For X = 0 To SelectedImages.Count - 1
                Dim CurrentProfile As Profile = CType(.ImageProfilesList(SelectedImages(X)), Profile)
                Dim Counter As Int32
                ' The checklist position is used as the index into Filter_FilterList. A profile's
                ' list needs at least as many filters as lstFilters has items, in the same order.
                For Counter = 0 To .lstFilters.Items.Count - 1
                    Dim CurrentFilter As IFilter = CType(CurrentProfile.Filter_FilterList(Counter), IFilter)
                    ' The full check state is copied, not only checked or unchecked.
                    CurrentFilter.CheckedState = .lstFilters.GetItemCheckState(Counter)
                Next
                If TypeOf CurrentProfile Is CustomProfile Then
                    Dim CustomProfileObj As CustomProfile = DirectCast(CurrentProfile, CustomProfile)
                    CustomProfileObj.Filter_ObtainFromDefaults = .chkObtainFilterSettingsFromDefaults.Checked
                Else
                    Exit For
                End If
            Next
        End With
    End Sub

#End Region

#Region "Set Filter settings"

    ''' <summary>
    ''' SelectedFilter indexes Filter_FilterList directly. FilterSettings is handed as-is to the
    ''' filter's SetSettings, which decides how to read it.
    ''' </summary>
    Public Sub SetFilterSettings(ByVal SelectedImages As ListView.SelectedIndexCollection, ByVal SelectedFilter As Int32, ByVal FilterSettings As ArrayList)
        With MainWindowRef
            If .AllowChanges = False Then Exit Sub
            If SelectedImages.Count = 0 Then Exit Sub
            Dim X As Int32
            For X = 0 To SelectedImages.Count - 1
                Dim CurrentProfile As Profile = CType(.ImageProfilesList(SelectedImages(X)), Profile)
                Dim CurrentFilter As IFilter = CType(CurrentProfile.Filter_FilterList(SelectedFilter), IFilter)
                CurrentFilter.SetSettings(FilterSettings)
                ' As in the save methods, the loop stops after the first profile that is not a
                ' CustomProfile, leaving later selected rows unchanged.
                If TypeOf CurrentProfile Is CustomProfile Then
                Else
                    Exit For
                End If
            Next
        End With
    End Sub

#End Region

End Class
