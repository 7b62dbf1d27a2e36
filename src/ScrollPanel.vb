' Panel that raises its own Scroll event whenever Windows sends it a horizontal or vertical scroll
' message.
Imports System.Windows.Forms

Public Class ScrollPanel
    Inherits Panel

    Public Event Scroll(ByVal sender As Object)

    ' Windows Message
    Public Const WM_HSCROLL As Integer = &H114
    Public Const WM_VSCROLL As Integer = &H115

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)

        If m.Msg = WM_HSCROLL Then
            RaiseEvent Scroll(Me)
        ElseIf m.Msg = WM_VSCROLL Then
            RaiseEvent Scroll(Me)
        End If

        ' The event fires before the base class handles the message, which still takes place so
        ' scrolling works.
        MyBase.WndProc(m)
    End Sub

End Class
