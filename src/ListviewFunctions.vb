Option Explicit On 

Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO

Public Class ListviewFunctions

    ''' <summary>
    ''' The Advanced mode window whose list the short forms below work on. Easy mode passes its own
    ''' controls to the full forms and leaves this Nothing. Only stored here: the window's controls
    ''' do not exist yet while its field initializers run.
    ''' </summary>
    Private Window As frmAdvancedMode

    Public Sub New(Optional ByVal objMainWindow As frmAdvancedMode = Nothing)
        Window = objMainWindow
    End Sub

    Public Sub SaveList(ByVal SaveAs As Boolean)
        ' An untitled list has no file yet, so it is saved as a new one; "" makes SaveList ask.
        Dim NewList As String = Window.CurrentList
        If SaveAs Or NewList = "<Untitled List>" Then NewList = ""
        SetCurrentList(SaveList(Window.lvwImages, Window.ImageList, Window.ImageProfilesList, Window.StatusBar, Window.CustomStatusBarPanel, NewList))
    End Sub

    ''' <summary>
    ''' Mono raises no SelectedIndexChanged when the rows go, so the window is told that nothing
    ''' is selected any more, here and in ClearList.
    ''' </summary>
    Public Sub OpenList()
        SetCurrentList(OpenList(Window.lvwImages, Window.ImageList, Window.ImageProfilesList, Window.StatusBar, Window.CustomStatusBarPanel))
        ' The full OpenList returns only the new path, so the window is told here that nothing is
        ' selected any more; ClearList below does the same.
        Window.lvwImages_SelectedIndexChanged(Nothing, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' A cancelled dialog or a failed open returns no file name and leaves the title as it was.
    ''' </summary>
    Private Sub SetCurrentList(ByVal NewList As String)
        If NewList = "" Then Exit Sub
        Window.CurrentList = NewList
        Window.Text = "Image Converter & Resizer - " & NewList
    End Sub

    Public Sub AddFiles(ByVal Filenames() As String)
        AddFiles(Window.lvwImages, Window.ImageList, Window.ImageProfilesList, Window.StatusBar, Window.CustomStatusBarPanel, Filenames)
    End Sub

    Public Sub AddDirectory()
        AddDirectory(Window.lvwImages, Window.ImageList, Window.ImageProfilesList, Window.StatusBar, Window.CustomStatusBarPanel)
    End Sub

    Public Sub FromClipboard()
        FromClipboard(Window.lvwImages, Window.ImageList, Window.ImageProfilesList, Window.StatusBar, Window.CustomStatusBarPanel)
    End Sub

    Public Sub RemoveItems()
        RemoveItems(Window.lvwImages, Window.ImageList, Window.ImageProfilesList, Window.StatusBar, Window.CustomStatusBarPanel)
    End Sub

    Public Sub ClearList(ByVal AskConfirmation As Boolean)
        ClearList(Window.lvwImages, Window.ImageList, Window.ImageProfilesList, Window.StatusBar, Window.CustomStatusBarPanel, AskConfirmation)
        Window.lvwImages_SelectedIndexChanged(Nothing, EventArgs.Empty)
    End Sub

    Public Sub ShowFileProperties()
        If Window.lvwImages.SelectedItems.Count = 0 Then Exit Sub
        ' Sub-item 6 holds the full path that AddFiles stores, and only the first selected row is
        ' used.
        ShowFileProperties(Window.lvwImages.SelectedItems(0).SubItems(6).Text)
    End Sub

    ''' <summary>
    ''' Writes an ArrayList with two entries, the profile list and then the rows as an array, which
    ''' OpenList reads back in that order. It returns the path written to. When the dialog is
    ''' cancelled, Exit Function leaves the result Nothing, which VB string comparison treats as
    ''' equal to "", so SetCurrentList leaves the title alone.
    ''' </summary>
    Public Function SaveList(ByRef LView As ListView, ByRef IMGList As ImageList, ByRef IMGProfileList As ArrayList, _
    ByVal Statusbar As StatusBar, ByVal CustomStatusBarPanel As CustomStatusBarPanel, ByVal CurrentList As String) As String

        Dim ListSaver As FileStream
        Dim SaveListDialog As SaveFileDialog
        Dim StoringList As New ArrayList

        If CurrentList = "" Then
            SaveListDialog = New SaveFileDialog
            With SaveListDialog
                .Title = "Save List"
                .Filter = "Image Converter and Resizer List|*.icr"
                .FileName = ""
                .ShowDialog()
                .Dispose()
                If .FileName = "" Then Exit Function
                CurrentList = .FileName
            End With
        End If

        Try
            StoringList.Add(IMGProfileList)
            Dim SavingFormatter As BinaryFormatter
            ' VB array bounds are upper bounds, so three rows give four slots. The last slot stays
            ' Nothing, and OpenList skips it by stopping at Length - 2.
            Dim ItemsToSave(LView.Items.Count) As ListViewItem
            LView.Items.CopyTo(ItemsToSave, 0)
            StoringList.Add(ItemsToSave)
            ' FileMode.Create replaces any existing list file of that name.
            ListSaver = New FileStream(CurrentList, FileMode.Create)
            SavingFormatter = New BinaryFormatter()
            SavingFormatter.Serialize(ListSaver, StoringList)
        Catch
            MsgBox("Unexpected Error. Unable to save list!", MsgBoxStyle.Exclamation)
        Finally
            ' The stream is closed whether or not serializing succeeded; it is still Nothing if
            ' the FileStream constructor itself failed.
            If Not ListSaver Is Nothing Then ListSaver.Close()
        End Try

        Return CurrentList

    End Function

    ''' <summary>
    ''' Loads a list written by SaveList, rebuilds each row's thumbnail from the image file, and
    ''' returns the opened path, or "" when it was cancelled or failed. The profile parameter is
    ''' ByRef, so the caller's variable receives the loaded profile list.
    ''' </summary>
    Public Function OpenList(ByRef LView As ListView, ByRef IMGList As ImageList, ByRef IMGProfileList As ArrayList, ByVal Statusbar As StatusBar, _
    ByVal CustomStatusBarPanel As CustomStatusBarPanel) As String

        Dim ListOpener As FileStream
        Dim RetrievingList As New ArrayList
        Dim NewList As String = ""

        Dim OpenListDialog As New OpenFileDialog
        With OpenListDialog
            .Title = "Open List"
            .Filter = "Image Converter and Resizer List|*.icr"
            .FileName = ""
            .ShowDialog()
            .Dispose()
            If .FileName = "" Then Exit Function
        End With

        Try
            ListOpener = New FileStream(OpenListDialog.FileName, FileMode.Open)
            Dim OpenFormatter As New BinaryFormatter()
            OpenFormatter.Binder = New ListTypes
            ' The file is read and checked by ListTypes before ClearList runs, so a file of the
            ' wrong kind leaves the current list untouched.
            RetrievingList = DirectCast(OpenFormatter.Deserialize(ListOpener), ArrayList)
            ClearList(LView, IMGList, IMGProfileList, Statusbar, CustomStatusBarPanel, False)

            ' Entry 0 is the profile list and entry 1 is the rows, matching the order SaveList
            ' wrote them.
            IMGProfileList = DirectCast(RetrievingList(0), ArrayList)

            Dim ItemsToPass() As ListViewItem = DirectCast(RetrievingList(1), ListViewItem())
            Dim i As Integer

            ' Stops at Length - 2 to skip the trailing Nothing slot that SaveList's array always
            ' carries; a saved list of 3 rows has Length 4, so i runs 0 to 2.
            For i = 0 To ItemsToPass.Length - 2
                LView.Items.Add(ItemsToPass.GetValue(i))
                Dim Preview As System.Drawing.Bitmap
                Dim Thumb As System.Drawing.Image
                Try
                    Preview = New Bitmap(LView.Items(LView.Items.Count - 1).SubItems(6).Text)
                    ' The abort callback is required by GetThumbnailImage. Every row gets a 64x64
                    ' thumbnail.
                    Thumb = Preview.GetThumbnailImage(64, 64, AddressOf AbortThumbnailGeneration, IntPtr.Zero)
                    IMGList.Images.Add(Thumb)
                    Preview.Dispose()
                Catch
                    ' A row whose image file cannot be loaded still gets one image, the embedded
                    ' placeholder, and is drawn in red, so the image count keeps pace with the
                    ' rows.
                    IMGList.Images.Add( _
                    New Bitmap(Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream("Image_Converter_and_Resizer.ImageNotFound.bmp")))
                    LView.Items(LView.Items.Count - 1).ForeColor = Color.Red
                Finally
                    ' Each row's image is the one just added, so row i uses image i; RemoveItems
                    ' depends on this pairing.
                    LView.Items(LView.Items.Count - 1).ImageIndex = IMGList.Images.Count - 1
                End Try
            Next

            NewList = OpenListDialog.FileName

            CustomStatusBarPanel.Value = 0
            Statusbar.Panels(1).Text = " Items in list: " & CStr(LView.Items.Count)
        Catch
            MsgBox("Invalid File Format. Unable to open list!", MsgBoxStyle.Exclamation)
        Finally
            If Not ListOpener Is Nothing Then ListOpener.Close()
        End Try

        Return NewList

    End Function

    ''' <summary>
    ''' Adds one row, one thumbnail and one profile per readable file, keeping the three collections
    ''' in the same order. With no file names given, it asks for files with a dialog instead.
    ''' Sub-items are, in order: profile name, dimensions, size in KB, extension, last write time,
    ''' and full path, the last being what OpenList and ShowFileProperties read.
    ''' </summary>
    Public Sub AddFiles(ByVal LView As ListView, ByRef IMGList As ImageList, ByRef IMGProfileList As ArrayList, ByVal Statusbar As StatusBar, _
    ByVal CustomStatusBarPanel As CustomStatusBarPanel, Optional ByVal Filenames() As String = Nothing, Optional ByVal SelectItem As Boolean = True)

        ' An array with upper bound -1 is empty; it grows by one for each file that fails.
        Dim errors(-1) As String
        Dim TheBitmap As Bitmap
        Dim Fileinfo As FileInfo
        Dim FileIndex As Integer

        Using OpeningFile As New OpenFileDialog

        With OpeningFile

            .Title = "Add Image File(s)"
            .Multiselect = True
            .Filter = "Image Files|*.bmp;*.dib;*.jpg;*.jpe;*.jpeg;*.jfif;*.gif;*.tif;*.tiff;*.png;*.ico|Bitmap Files|*.bmp;*.dib|JPEG Files|*.jpg;*.jpe;*.jpeg;*.jfif|GIF Files|*.gif|TIFF Files|*.tif;*.tiff|PNG Files|*.png|Icons|*.ico|All Files|*.*"

            If Filenames Is Nothing Then

                .FileName = ""
                .ShowDialog()
                If .FileName = "" Then Exit Sub

                Filenames = .FileNames

            End If

        End With
        End Using

        ' The progress panel counts files, and DoEvents lets it repaint between them.
        CustomStatusBarPanel.Maximum = Filenames.Length
        Statusbar.Panels(1).Text = " Adding File(s)..."

        Dim Thumb As System.Drawing.Image

        For FileIndex = 0 To Filenames.Length - 1

            Try

                Fileinfo = New FileInfo(Filenames(FileIndex))
                CustomStatusBarPanel.Value = FileIndex + 1
                Application.DoEvents()

                Dim ListviewItem As New Windows.Forms.ListViewItem(fileinfo.Name)
                ListviewItem.SubItems.Add("Default")

                ' A file that New Bitmap cannot read throws here, before anything is added, so it
                ' adds no row, thumbnail or profile.
                TheBitmap = New Bitmap(fileinfo.FullName)
                ListviewItem.SubItems.Add(CStr(TheBitmap.Width) & "x" & CStr(TheBitmap.Height))

                ' Bytes are divided by 1024 and rounded: 1,536,000 bytes gives 1500, shown as
                ' "1,500 KB".
                ListviewItem.SubItems.Add(Format(Math.Round(fileinfo.Length / 1024, 0), "###,###,###") & " KB")

                If Fileinfo.Extension <> "" Then
                    ' Substring(1) drops the dot, so ".jpg" is shown as "JPG".
                    ListviewItem.SubItems.Add(UCase(fileinfo.Extension.Substring(1)))
                Else
                    ListviewItem.SubItems.Add("Unknown")
                End If

                ListviewItem.SubItems.Add(CStr(fileinfo.LastWriteTime))
                ListviewItem.SubItems.Add(fileinfo.FullName)

                Thumb = TheBitmap.GetThumbnailImage(64, 64, AddressOf AbortThumbnailGeneration, IntPtr.Zero)
                IMGList.Images.Add(Thumb)
                ListviewItem.ImageIndex = IMGList.Images.Count - 1

                ListviewItem.Font = New Font("Verdana", 10, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))

                LView.Items.Add(ListviewItem)

                ' Each new row starts with the default profile, matching the "Default" text in
                ' sub-item 1.
                IMGProfileList.Add(DefaultProfile.GetInstance)

            Catch
                ReDim Preserve errors(UBound(errors) + 1)
                errors(UBound(errors)) = "Unable to add file. (" & Fileinfo.Name & ")"
            Finally

                fileinfo = Nothing

                If Not TheBitmap Is Nothing Then
                    ' Disposing the bitmap releases the image file; the thumbnail is a separate
                    ' image and stays in the ImageList.
                    TheBitmap.Dispose()
                    TheBitmap = Nothing
                End If

                If Not Thumb Is Nothing Then
                    Thumb = Nothing
                    fileinfo = Nothing
                End If

            End Try

        Next

        CustomStatusBarPanel.Value = 0
        Statusbar.Panels(1).Text = " Items in list: " & CStr(LView.Items.Count)

        ' FromClipboard passes False because it changes the new row's profile before selecting it
        ' itself.
        If LView.Items.Count <> 0 And SelectItem = True Then
            LView.SelectedItems.Clear()
            LView.Items(LView.Items.Count - 1).Selected = True
            LView.Items(LView.Items.Count - 1).EnsureVisible()
        End If

        ' All failures are reported together in one dialog after the loop, one line per file.
        If errors.Length <> 0 Then
            Dim ErrorsFound As New frmError
            For FileIndex = 0 To errors.Length - 1
                ErrorsFound.lstErrors.Items.Add(errors(FileIndex))
            Next
            ErrorsFound.ShowDialog()
            ErrorsFound.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' A list file may hold only what SaveList writes: the program's own settings and filters, and
    ''' the rows with the framework types that they carry. Any other type stops the open before an
    ''' object of it is made.
    ''' </summary>
    Private Class ListTypes
        Inherits System.Runtime.Serialization.SerializationBinder

        Private Shared ReadOnly Allowed() As Type = {GetType(ArrayList), GetType(ListViewItem), GetType(ListViewItem.ListViewSubItem), _
        GetType(ListViewItem.ListViewSubItem).GetNestedType("SubItemStyle", Reflection.BindingFlags.NonPublic), _
        GetType(Font), GetType(FontStyle), GetType(GraphicsUnit), GetType(Color), GetType(RotateFlipType), GetType(CheckState)}

        ''' <summary>
        ''' First matches the full type name against Allowed; the nested SubItemStyle lookup may
        ''' yield Nothing, hence the check. Failing that, it accepts any type from the assembly that
        ''' defines Profile. Anything else throws, which OpenList's Catch reports as an invalid
        ''' file.
        ''' </summary>
        Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
            For Each ListType As Type In Allowed
                If Not ListType Is Nothing AndAlso ListType.FullName = typeName Then Return ListType
            Next
            If New Reflection.AssemblyName(assemblyName).Name = GetType(Profile).Assembly.GetName.Name Then
                Dim OwnType As Type = GetType(Profile).Assembly.GetType(typeName)
                If Not OwnType Is Nothing Then Return OwnType
            End If
            Throw New System.Runtime.Serialization.SerializationException("A list holds no " & typeName & ".")
        End Function
    End Class

    Private Function AbortThumbnailGeneration() As Boolean
        Return False 'Required. Just satisfies the "GetThumbnailImage" member
    End Function

    ''' <summary>
    ''' Collects the directory's image files by extension, compared in lower case, and passes them
    ''' to AddFiles. GetFiles lists only the top level, not subdirectories.
    ''' </summary>
    Public Sub AddDirectory(ByVal LView As ListView, ByRef IMGList As ImageList, ByRef IMGProfileList As ArrayList, ByVal Statusbar As StatusBar, _
    ByVal CustomStatusBarPanel As CustomStatusBarPanel, Optional ByVal DirectoryPath As String = "")

        Using SelectingDirectory As New FolderBrowserDialog
        SelectingDirectory.Description = "Browse to the directory that contains your images..." & vbNewLine & "Supported Filetypes: BMP, JPG, GIF, TIFF, PNG, ICO"

        Dim DirectoryInformation As DirectoryInfo, FileIndex As Integer, fileinfo As FileInfo

        If DirectoryPath = "" Then

            With SelectingDirectory

                If .ShowDialog() <> DialogResult.OK Then Exit Sub

                DirectoryInformation = New DirectoryInfo(.SelectedPath)

            End With

        Else
            DirectoryInformation = New DirectoryInfo(DirectoryPath)
        End If

        Dim Files As FileInfo() = DirectoryInformation.GetFiles()
        Dim ListofFiles() As String

        For FileIndex = 0 To Files.Length - 1

            fileinfo = Files(FileIndex)
            If LCase(fileinfo.Extension) = ".bmp" Or LCase(fileinfo.Extension) = ".dib" Or _
            LCase(fileinfo.Extension) = ".jpg" Or LCase(fileinfo.Extension) = ".jpe" Or LCase(fileinfo.Extension) = ".jpeg" Or _
            LCase(fileinfo.Extension) = ".jfif" Or LCase(fileinfo.Extension) = ".gif" Or LCase(fileinfo.Extension) = ".tif" Or _
            LCase(fileinfo.Extension) = ".tiff" Or LCase(fileinfo.Extension) = ".png" Or LCase(fileinfo.Extension) = ".ico" Then

                ' The array starts as Nothing and grows by one slot per matching file.
                If ListofFiles Is Nothing Then
                    ReDim ListofFiles(0)
                Else
                    ReDim Preserve ListofFiles(UBound(ListofFiles) + 1)
                End If
                ListofFiles(UBound(ListofFiles)) = fileinfo.FullName

            End If

        Next

        ' Passing Nothing to AddFiles would make it open its own file dialog, so a directory
        ' without images adds nothing.
        If Not ListofFiles Is Nothing Then
            AddFiles(LView, IMGList, IMGProfileList, Statusbar, CustomStatusBarPanel, ListofFiles)
        End If

        End Using
    End Sub

    Public Sub FromClipboard(ByRef LView As ListView, ByRef IMGList As ImageList, ByRef IMGProfileList As ArrayList, ByVal Statusbar As StatusBar, _
    ByVal CustomStatusBarPanel As CustomStatusBarPanel)

        Dim clip As Image
        ' The file name carries the time without leading zero in the hour; 9:05:07 gives
        ' "Clipboard (90507).bmp". Two pastes within the same second share a name.
        Dim ClipboardLocation As String = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & _
        Path.DirectorySeparatorChar & "Image Converter & Resizer" & Path.DirectorySeparatorChar & "Clipboard (" & Format(Now, "Hmmss") & ").bmp"

        ' Mono gives no data object at all while nothing owns the clipboard.
        If Not Clipboard.GetDataObject Is Nothing AndAlso Clipboard.GetDataObject.GetDataPresent(DataFormats.Bitmap) Then
            clip = DirectCast(Clipboard.GetDataObject.GetData(DataFormats.Bitmap, True), System.Drawing.Image)
            Dim ClipboardDir As New DirectoryInfo(System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Image Converter & Resizer")
            If Not ClipboardDir.Exists Then ClipboardDir.Create()
        Else
            MsgBox("Your Clipboard does not contain a valid image file!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' The image is written to disk first, because AddFiles only works from file paths.
        clip.Save(ClipboardLocation, clip.RawFormat)

        Dim ClipboardFile(0) As String
        ClipboardFile(0) = ClipboardLocation
        ' When AddFiles succeeds it appends the profile last, so the final entry of the profile
        ' list belongs to the pasted image.
        AddFiles(LView, IMGList, IMGProfileList, Statusbar, CustomStatusBarPanel, ClipboardFile, False)

        ' The default profile is replaced by a custom one that renames the output and saves it
        ' under My Pictures rather than next to the temporary file.
        IMGProfileList(IMGProfileList.Count - 1) = New CustomProfile
        LView.Items(LView.Items.Count - 1).SubItems(1).Text = "Custom"
        With CType(IMGProfileList(IMGProfileList.Count - 1), CustomProfile)
            .Rename_ObtainFromDefaults = False
            .Rename_Location = System.Environment.GetFolderPath(Environment.SpecialFolder.MyPictures) & "\Image Converter & Resizer"
            .Rename_Filename = "Clipboard Image"
        End With

        LView.SelectedItems.Clear()
        LView.Items(LView.Items.Count - 1).Selected = True
        LView.Items(LView.Items.Count - 1).EnsureVisible()

        clip.Dispose()
        clip = Nothing

        MsgBox("Your Clipboard Image will be saved to:" & vbNewLine & "My Documents\My Pictures\Image Converter & Resizer", MsgBoxStyle.Information)

    End Sub

    ''' <summary>
    ''' Removes the selected rows together with their profiles and thumbnails at the same positions.
    ''' Going from the highest selected index down keeps the lower indices valid while items are
    ''' removed.
    ''' </summary>
    Public Sub RemoveItems(ByRef LView As ListView, ByRef IMGList As ImageList, ByRef IMGProfileList As ArrayList, ByVal Statusbar As StatusBar, _
    ByVal CustomStatusBarPanel As CustomStatusBarPanel)

        On Error Resume Next
        Dim i As Integer

        If LView.SelectedIndices.Count = 0 Then Exit Sub

        For i = LView.SelectedIndices.Count - 1 To 0 Step -1
            Call IMGProfileList.RemoveAt(LView.SelectedIndices.Item(i))
            Call IMGList.Images.RemoveAt(LView.SelectedIndices.Item(i))
            Call LView.Items.Item(LView.SelectedIndices.Item(i)).Remove()
        Next

        ' Removing images shifts the later ones down, so every row is pointed again at the image
        ' with its own index.
        For i = 0 To LView.Items.Count - 1
            LView.Items.Item(i).ImageIndex = i
        Next

        Statusbar.Panels(1).Text = " Items in list: " & CStr(LView.Items.Count)

    End Sub

    ''' <summary>
    ''' Empties the rows, profiles and thumbnails together. When confirmation is asked and the user
    ''' answers No, nothing changes.
    ''' </summary>
    Public Sub ClearList(ByRef LView As ListView, ByRef IMGList As ImageList, ByRef IMGProfileList As ArrayList, ByVal Statusbar As StatusBar, _
    ByVal CustomStatusBarPanel As CustomStatusBarPanel, ByVal AskConfirmation As Boolean)

        If AskConfirmation = True Then
            If MsgBox("Are you sure you would like to clear your list?", MsgBoxStyle.Information + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        LView.Items.Clear()
        IMGProfileList.Clear()
        IMGList.Images.Clear()

        Statusbar.Panels(1).Text = " Items in list: " & CStr(LView.Items.Count)

    End Sub

#Region " File Properties "

    Public Sub ShowFileProperties(ByVal Filepath As String)

        Dim FileInformation As ShellExec.SHELLEXECUTEINFO

        ' ShellExecuteEx requires cbSize to hold the structure's size before the call.
        FileInformation.cbSize = Len(FileInformation)
        FileInformation.fMask = &H44C
        ' The "properties" verb opens the shell's file properties dialog for lpFile.
        FileInformation.lpVerb = "properties"
        FileInformation.lpFile = Filepath

        ShellExec.ShellExecuteEx(FileInformation)

    End Sub

#End Region

End Class
