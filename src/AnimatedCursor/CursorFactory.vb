' Loads a cursor file, animated or static, through the user32 LoadCursorFromFileW call and wraps
' the returned handle in a Windows Forms Cursor object.
Namespace AnimatedCursor
Public Class CursorFactory

    Private Declare Unicode Function LoadCursorFromFile Lib "user32.dll" Alias "LoadCursorFromFileW" _
    (ByVal filename As String) As IntPtr

    Public Shared Function Create(ByVal filename As String) As Cursor
        Dim cur As Cursor = Nothing

        Try
            Dim cursPtr As IntPtr
            cursPtr = CursorFactory.LoadCursorFromFile(filename)
            ' A zero handle means the load failed; the exception thrown for that case is caught
            ' below, so Create then returns Nothing.
            If (Not IntPtr.Zero.Equals(cursPtr)) Then
                cur = New Cursor(cursPtr)
            Else
                Throw New ApplicationException("Could not create cursor from file " + filename)
            End If
        Catch ex As Exception

        End Try

        Return cur

    End Function
End Class
End Namespace
