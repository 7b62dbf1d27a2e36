''' <summary>
''' Images made for the tests, in a new folder each time.
''' </summary>
Public Module TestFiles

    Public Function NewFolder() As String
        Dim Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Folder)
        Return Folder
    End Function

    Public Function MakeImage(ByVal Folder As String, ByVal Name As String, ByVal Width As Integer, ByVal Height As Integer, ByVal Colour As Color, ByVal Format As ImageFormat) As String
        Dim FilePath As String = Path.Combine(Folder, Name)
        Using Picture As New Bitmap(Width, Height)
            Using Painter As Graphics = Graphics.FromImage(Picture)
                Painter.Clear(Colour)
            End Using
            Picture.Save(FilePath, Format)
        End Using
        Return FilePath
    End Function

    ''' <summary>
    ''' A Custom setting of its own in every section, saving to Folder under Filename.
    ''' </summary>
    Public Function NewProfile(ByVal Folder As String, ByVal Filename As String) As CustomProfile
        Dim Settings As New CustomProfile
        Settings.Convert_ObtainFromDefaults = False
        Settings.Resize_ObtainFromDefaults = False
        Settings.Rename_ObtainFromDefaults = False
        Settings.Filter_ObtainFromDefaults = False
        Settings.Rename_Location = Folder
        Settings.Rename_Filename = Filename
        Return Settings
    End Function

    ''' <summary>
    ''' For DialogCloser.CloseWhen: the progress window closes once processing is done, or after a
    ''' minute, so that a broken run fails instead of waiting for ever.
    ''' </summary>
    Public Function WhenProcessed() As Func(Of Form, Boolean)
        Dim Started As Date = Now
        Return Function(Shown) Not TypeOf Shown Is frmProgressWindow OrElse CType(Shown, frmProgressWindow).cmdCancel.Text = "&Close" OrElse Now > Started.AddMinutes(1)
    End Function

    ''' <summary>
    ''' Raises a control's Click as a mouse click does, for the picture boxes that act as buttons.
    ''' </summary>
    Public Sub ClickOn(ByVal Target As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Target, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Raises a link's LinkClicked as a mouse click on it does.
    ''' </summary>
    Public Sub LinkClicked(ByVal Link As LinkLabel)
        GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Link, New Object() {New LinkLabelLinkClickedEventArgs(Link.Links(0))})
    End Sub

End Module
