Partial Public Class frmEasyMode

    ''' <summary>
    ''' Set by Loader.Main to the command line's image files and folders before the form loads.
    ''' </summary>
    Public CmdArgs() As String

End Class
