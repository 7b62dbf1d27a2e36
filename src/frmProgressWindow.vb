Public Class frmProgressWindow

    Public Sub New(ByVal objMainWindow As frmAdvancedMode)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        MainWindowRef = objMainWindow
    End Sub

    Private MainWindowRef As frmAdvancedMode
    Private evtProcessCompleted As EventHandler = AddressOf ProcessCompleted
    Private AllowProcess As Boolean = True
    Private Cancel As Boolean = False
    ''' <summary>
    ''' Starting empty makes UBound -1, so the first ReDim creates one slot.
    ''' </summary>
    Private ErrorList() As String = {}
    Private ErrorDialog As frmError
    Private ProcessComplete As Boolean = False

    Private Sub frmProgressWindow_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only the first Load starts the worker thread.
        If AllowProcess = True Then
            Me.Icon = New Icon(Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream("Image_Converter_and_Resizer.Program Icon.ico"))
            NotifyIcon.Icon = Me.Icon
            Dim thrProcessImages As New Threading.Thread(AddressOf ProcessImages)
            thrProcessImages.Name = "ProcessingImages"
            ' Started once the window is up: Mono raises Load before it notes the window's thread,
            ' and until then Invoke runs the call on the thread that makes it.
            Me.BeginInvoke(New MethodInvoker(AddressOf thrProcessImages.Start))
            AllowProcess = False
        End If
    End Sub

    ''' <summary>
    ''' Runs on the worker thread started in Load. Completion is passed to the UI thread through
    ''' Invoke.
    ''' </summary>
    Public Sub ProcessImages()
        Dim intCurrentImage As Integer
        Dim ImageProcessor As New ImageFunctions
        With MainWindowRef
            Dim strFilename As String, strExtension As String, strImagePath As String
            Cancel = False
            ErrorList = {}
            ' Value becomes index + 1 in Finally, so the bar reaches Maximum after the last image.
            ' With no images the loop body never runs.
            ShowProgress(Sub() prbTotalProgress.Maximum = .lvwImages.Items.Count)
            ShowProgress(Sub() prbTotalProgress.Value = 0)
            For intCurrentImage = 0 To .lvwImages.Items.Count - 1
                Try
                    ' An image that fails before its name is split is listed under its own name.
                    strFilename = .lvwImages.Items.Item(intCurrentImage).Text : strExtension = ""
                    ShowProgress(Sub() lblCurrentImage.Text = .lvwImages.Items.Item(intCurrentImage).Text)
                    ' The per-image bar rises in steps of 10 up to the designer Maximum of 80,
                    ' which is set in Finally.
                    ShowProgress(Sub() prbCurrentImage.Value = 0)
                    With ImageProcessor
                        'Get settings
                        Dim i As Integer, objProfile As Profile
                        objProfile = .RetrieveProfileSettings(MainWindowRef.ImageProfilesList(intCurrentImage))

                        'Update progress bar
                        ShowProgress(Sub() prbCurrentImage.Value = 10)

                        'Get file path
                        strImagePath = MainWindowRef.lvwImages.Items(intCurrentImage).SubItems(6).Text

                        'Parse the filename into its components
                        strFilename = StrReverse(strImagePath)
                        ' Reverse the path, cut at the first separator ("\" on Windows, "/" on
                        ' Linux) and reverse back to get the part after the last one, e.g.
                        ' "C:\Pics\a.b.jpg" gives "a.b.jpg". A path with no separator makes IndexOf
                        ' return -1, Substring throws, and the image is logged as an error.
                        strFilename = strFilename.Substring(0, strFilename.IndexOf(IO.Path.DirectorySeparatorChar))
                        strFilename = StrReverse(strFilename)
                        If strFilename.IndexOf(".") <> -1 Then
                            ' The split is at the last dot, so "a.b.jpg" gives filename "a.b" and
                            ' extension ".jpg".
                            strExtension = strFilename.Substring(strFilename.LastIndexOf("."))
                            strFilename = strFilename.Substring(0, strFilename.LastIndexOf("."))
                        Else
                            strExtension = ""
                        End If

                        'Update progress bar
                        ShowProgress(Sub() prbCurrentImage.Value = 20)

                        'Open the Image
                        .OpenImage(strImagePath, objProfile.Resize_ResizeImage)

                        'Update progress bar
                        ShowProgress(Sub() prbCurrentImage.Value = 30)

                        'Resize the image
                        If objProfile.Resize_ResizeImage = True Then
                            .ResizeImage(objProfile.Resize_Units, objProfile.Resize_ImageWidth, objProfile.Resize_ImageHeight, objProfile.Resize_Settings.ConstrainProportions, _
                            objProfile.Resize_Settings.ResampleImage, objProfile.Resize_DefineImageWidthOnly, objProfile.Resize_Settings.ResampleMethod)
                        End If

                        'Update progress bar
                        ShowProgress(Sub() prbCurrentImage.Value = 40)

                        'Apply the filters
                        Dim currentFilter As IFilter
                        For i = 0 To objProfile.Filter_FilterList.Count - 1
                            currentFilter = objProfile.Filter_FilterList.Item(i)
                            If currentFilter.CheckedState = CheckState.Checked Then
                                .ApplyFilter(currentFilter)
                            End If
                        Next

                        'Update progress bar
                        ShowProgress(Sub() prbCurrentImage.Value = 50)

                        'Nag if unregistered
                        If Registration.EncryptText(RegistryFunctions.LoadSetting("LicenseName", "", "Software\Image Converter & Resizer\Settings", False)) <> RegistryFunctions.LoadSetting("LicenseCode", "", "Software\Image Converter & Resizer\Settings", False) Then
                            ' The trial mark is drawn when the stored code does not match the
                            ' encrypted stored name. It is drawn before saving, so it ends up in
                            ' the output file.
                            .DrawNags()
                        End If

                        'Configure Output location and filename
                        Dim strOutputLocation As String, strOutputFilename As String
                        strOutputLocation = objProfile.Rename_Location
                        ' %OriginalLocation% is the path with its separator and "name.ext" removed,
                        ' e.g. "C:\Pics\a.jpg" gives "C:\Pics". Replace removes every match of that
                        ' text, not only the last one.
                        strOutputLocation = strOutputLocation.Replace("%OriginalLocation%", Replace(strImagePath, IO.Path.DirectorySeparatorChar & strFilename & strExtension, ""))
                        strOutputFilename = objProfile.Rename_Filename
                        If strOutputFilename = "" Then
                            strOutputFilename = "%OriginalFilename% (Modified)"
                        End If
                        strOutputFilename = strOutputFilename.Replace("%OriginalFilename%", strFilename)
                        If objProfile.Convert_ConvertImage = False Then
                            strOutputFilename = strOutputFilename & strExtension
                        Else
                            ' The combo box item at the format index supplies the extension,
                            ' lowercased, so "JPG" becomes ".jpg". The combo's item order must
                            ' match the format numbers.
                            strOutputFilename = strOutputFilename & "." & LCase(MainWindowRef.cmbOutputFormat.Items.Item(objProfile.Convert_OutputFormat))
                        End If

                        'Update progress bar
                        ShowProgress(Sub() prbCurrentImage.Value = 60)

                        'If overwriting original file, set temporary name
                        If objProfile.Rename_OverwriteExistingImage = True Then
                            ' Overwriting saves to a temporary file first. The original is
                            ' replaced only after the save succeeds.
                            strOutputLocation = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Image Converter & Resizer"
                            strOutputFilename = "Image.tmp"
                        End If

                        'Save the image
                        .SaveImage(strOutputLocation, strOutputFilename, objProfile.Convert_ConvertImage, objProfile.Convert_OutputFormat, objProfile.Convert_JPGSettings.Quality)

                        'Update progress bar
                        ShowProgress(Sub() prbCurrentImage.Value = 70)

                        'Dispose of image object
                        ImageProcessor.Cleanup()

                        'Overwrite the original file
                        If objProfile.Rename_OverwriteExistingImage = True Then
                            ' File.Move fails if the destination exists, so the original is
                            ' deleted first.
                            System.IO.File.Delete(strImagePath)
                            System.IO.File.Move(strOutputLocation & "\" & strOutputFilename, strImagePath)
                        End If

                        'Stops execution if now set to cancel
                        If Cancel Then
                            ' Cancel is only checked here, after the current image is fully saved.
                            ' Finally still runs, so the total bar counts this image.
                            Exit For
                        End If
                    End With
                Catch ex As Exception
                    ' Each failure grows ErrorList by one and processing moves on to the next
                    ' image.
                    ReDim Preserve ErrorList(UBound(ErrorList) + 1)
                    ErrorList(UBound(ErrorList)) = ex.Message & " (" & strFilename & strExtension & ")"
                    Console.WriteLine(ex.ToString)
                Finally
                    'Update progress bar
                    ShowProgress(Sub() prbCurrentImage.Value = 80)

                    'Update total progress bar
                    ShowProgress(Sub() prbTotalProgress.Value = intCurrentImage + 1)
                End Try
            Next
            ProcessComplete = True
            ' Invoke happens only while the window is visible. When hidden, ProcessComplete lets
            ' NotifyIcon_Click show the result on restore.
            If Me.Visible = True Then Me.Invoke(evtProcessCompleted, New Object() {New Object, New EventArgs})
        End With
    End Sub

    ''' <summary>
    ''' The worker hands each change of the window's controls to the window's own thread: Mono
    ''' paints them through libgdiplus, which fails when two threads draw at once. A window that
    ''' was closed (Cancel) has no handle any more, and its progress is no longer shown.
    ''' </summary>
    Private Sub ShowProgress(ByVal Update As MethodInvoker)
        If IsHandleCreated Then Me.Invoke(Update)
    End Sub

    Public Sub ProcessCompleted(ByVal sender As Object, ByVal e As EventArgs)
        ' Once only: the worker and a click on the tray icon may both get here as processing ends.
        If cmdCancel.Text = "&Close" Then Exit Sub
        pnlOperationComplete.Visible = True
        cmdHide.Enabled = False
        cmdCancel.Text = "&Close"
        If ErrorList.Length > 0 Then
            ErrorDialog = New frmError
            Dim i As Integer
            For i = 0 To ErrorList.Length - 1
                ErrorDialog.lstErrors.Items.Add(ErrorList(i))
            Next
            ErrorDialog.ShowDialog(MainWindowRef)
            ErrorDialog.Dispose()
        End If
    End Sub

    Private Sub cmdHide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHide.Click
        NotifyIcon.Visible = True
        Me.Visible = False
        ' The main window is hidden too, and the tray icon click restores both.
        MainWindowRef.Visible = False
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' The button text doubles as state: "&Cancel" while running, "&Close" once
        ' ProcessCompleted has run.
        If cmdCancel.Text = "&Cancel" Then
            If MsgBox("Are you sure you would like to cancel?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                ' This only sets a flag. The worker stops after its current image.
                Cancel = True
            Else
                Exit Sub
            End If
        End If
        Me.Close()
    End Sub

    Private Sub lnkMoreInfo_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkMoreInfo.LinkClicked
        Dim InfoPage As New frmHelp(Application.StartupPath & "\Content\OrderInformation.htm")
        InfoPage.ShowDialog(Me)
        InfoPage.Dispose()
    End Sub

    Private Sub lnkCreateNewList_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCreateNewList.LinkClicked
        MainWindowRef.mnuFile_NewList_Click(Nothing, EventArgs.Empty)
        Me.Close()
    End Sub

    Private Sub lnkCloseApplication_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCloseApplication.LinkClicked
        ' Application.Exit inside this window's ShowDialog would end only the dialog's loop on Mono:
        ' Abort closes the window, and the code that showed it ends the program.
        Me.DialogResult = DialogResult.Abort
    End Sub

    Private Sub NotifyIcon_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NotifyIcon.Click
        NotifyIcon.Visible = False
        MainWindowRef.Visible = True
        If ProcessComplete Then
            ProcessCompleted(Nothing, EventArgs.Empty)
        End If
        ' ShowDialog makes the window modal again, as it was before hiding.
        Me.ShowDialog(MainWindowRef)
        If Not NotifyIcon.Visible Then Me.Dispose()
        If Me.DialogResult = DialogResult.Abort Then MainWindowRef.cmdExit_Click(Nothing, EventArgs.Empty)
    End Sub
End Class
