''' <summary>
''' Closes every modal window (dialog or message box) that the code under test opens, from a timer
''' on the test's own thread, so that no test waits on one. Each is kept in Seen, closed, for the
''' test to read. With FileName set, a file dialog is answered with that file instead.
''' </summary>
Public Class DialogCloser
    Implements IDisposable

    Public Seen As New List(Of Form)
    Public FileName As String
    ''' <summary>
    ''' With Answer set, a message box is answered with the button of that caption instead.
    ''' </summary>
    Public Answer As String
    ''' <summary>
    ''' A window is closed only once this answers True for it (by default at once).
    ''' </summary>
    Public CloseWhen As Func(Of Form, Boolean) = Function(Window) True
    Private WithEvents Ticker As New Timer

    Public Sub New()
        ' The pointer is kept off the windows: Mono's LinkLabel fails on a mouse move over a link
        ' that is not laid out yet.
        Cursor.Position = Point.Empty
        Ticker.Interval = 50
        Ticker.Start()
    End Sub

    Private Sub Ticker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Ticker.Tick
        For Each Window As Form In New ArrayList(Application.OpenForms)
            If Window.Modal AndAlso Not Seen.Contains(Window) AndAlso CloseWhen(Window) Then
                Seen.Add(Window)
                ' Closed after the tick, so that a message box opened while closing gets its turn.
                Dim Button As Button = Window.Controls.OfType(Of Button).FirstOrDefault(Function(Part) Part.Text.Replace("&", "") = Answer)
                If Window.GetType.Name = "MessageBoxForm" AndAlso Button IsNot Nothing Then
                    Window.BeginInvoke(New MethodInvoker(AddressOf Button.PerformClick))
                ElseIf FileName IsNot Nothing AndAlso Window.GetType.Name = "DialogForm" Then
                    Window.BeginInvoke(New MethodInvoker(Sub() AnswerFileDialog(Window)))
                Else
                    Window.BeginInvoke(New MethodInvoker(AddressOf Window.Close))
                End If
            End If
        Next
    End Sub

    Private Sub AnswerFileDialog(ByVal Window As Form)
        For Each Part As Control In Window.Controls
            If Part.GetType Is GetType(ComboBox) AndAlso Part.Text = "" Then Part.Text = FileName
        Next
        For Each Part As Control In Window.Controls
            If TypeOf Part Is Button AndAlso (Part.Text = "Open" Or Part.Text = "Save") Then CType(Part, Button).PerformClick()
        Next
    End Sub

    ''' <summary>
    ''' The texts of the message boxes seen, in order.
    ''' </summary>
    Public Function Messages() As List(Of String)
        Dim Texts As New List(Of String)
        For Each Window As Form In Seen
            If Window.GetType.Name = "MessageBoxForm" Then Texts.Add(Window.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Window).ToString)
        Next
        Return Texts
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Ticker.Dispose()
    End Sub
End Class

''' <summary>
''' The test classes' base. xunit disposes each test's instance once the test has run, passed or
''' failed; every window still open is disposed then, so that a failing test leaves none behind.
''' </summary>
Public MustInherit Class WindowTest
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each Window As Form In New ArrayList(Application.OpenForms)
            Window.Dispose()
        Next
    End Sub
End Class
