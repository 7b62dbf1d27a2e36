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
    ''' Raises a control's Click as a mouse click does, for the picture boxes that act as buttons.
    ''' </summary>
    Public Sub ClickOn(ByVal Target As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Target, New Object() {EventArgs.Empty})
    End Sub

End Module
