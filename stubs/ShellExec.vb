' Stand-in for the Windows shell's ShellExecuteEx (shell32.dll), which Linux does not have.
' Only the "properties" verb that ListviewFunctions.ShowFileProperties uses is served: it shows
' the file's properties, read from the file itself, in a message box.
Public Class ShellExec

    Public Structure SHELLEXECUTEINFO
        Public cbSize As Integer
        Public fMask As Integer
        Public lpVerb As String
        Public lpFile As String
    End Structure

    ''' <summary>
    ''' Returns 0, as the shell does, when the verb is not served or the file does not exist.
    ''' </summary>
    Public Shared Function ShellExecuteEx(ByRef info As SHELLEXECUTEINFO) As Integer
        If LCase(info.lpVerb) <> "properties" Then Return 0
        Dim File As New IO.FileInfo(info.lpFile)
        If Not File.Exists Then Return 0
        Dim FileType As String = "File"
        If File.Extension <> "" Then FileType = UCase(File.Extension.Substring(1)) & " File"
        MsgBox("Name: " & File.Name & vbCrLf & "Folder: " & File.DirectoryName & vbCrLf & _
            "Size: " & Format(File.Length, "#,##0") & " bytes" & vbCrLf & "Type: " & FileType & vbCrLf & _
            "Created: " & File.CreationTime & vbCrLf & "Modified: " & File.LastWriteTime & vbCrLf & _
            "Accessed: " & File.LastAccessTime, MsgBoxStyle.Information, File.Name & " Properties")
        Return 1
    End Function

End Class
