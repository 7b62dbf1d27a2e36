' Starts the application and picks which window gets the message loop. Command-line arguments go
' straight to easy mode; otherwise a chooser window decides.
Option Explicit On
Imports Microsoft.Win32

Public Class Loader

    Sub New()
        MyBase.New()
    End Sub

    <STAThread()> _
    Shared Sub Main(ByVal CmdArgs() As String)
        If UBound(CmdArgs) <> -1 Then
            Dim EasyModeForm As frmEasyMode = New frmEasyMode
            EasyModeForm.CmdArgs = CmdArgs
            Application.Run(EasyModeForm)
        Else
            ' The chooser runs its own message loop and is read only after it closes. Any
            ' SelectedMode other than "Easy" or "Advanced" ends the program without opening a mode
            ' window.
            Dim fChooseMode As New frmChooseMode
            Application.Run(fChooseMode)
            If fChooseMode.SelectedMode = "Easy" Then
                Application.Run(New frmEasyMode)
            ElseIf fChooseMode.SelectedMode = "Advanced" Then
                Application.Run(New frmAdvancedMode)
            End If
        End If
    End Sub
End Class
