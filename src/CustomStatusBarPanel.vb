''' <summary>
''' Owner-drawn status bar panel that shows a horizontal bar for Value within the range Minimum to
''' Maximum. The constructor hooks the owning StatusBar's DrawItem event, and each property setter
''' refreshes the parent so the bar is redrawn at once.
''' </summary>
Public Class CustomStatusBarPanel
    Inherits System.Windows.Forms.StatusBarPanel
    Private _foreColor As Color
    Private _backColor As Color
    Private _value As Integer
    Public Minimum As Integer
    Public Maximum As Integer

    Public Property ForeColor() As Color
        Get
            Return _foreColor
        End Get
        Set(ByVal v As Color)
            _foreColor = v
            ' Parent stays Nothing until the panel sits in a StatusBar, so setting a property
            ' before then only stores the value.
            If Not Parent Is Nothing Then Parent.Refresh()
        End Set
    End Property
    Public Property BackColor() As Color
        Get
            Return _backColor
        End Get
        Set(ByVal v As Color)
            _backColor = v
            If Not Parent Is Nothing Then Parent.Refresh()
        End Set
    End Property
    Public Property Value() As Integer
        Get
            Return _value
        End Get
        Set(ByVal NewValue As Integer)
            _value = NewValue
            If Not Parent Is Nothing Then Parent.Refresh()
        End Set
    End Property

    Public Sub New(ByVal sb As StatusBar)
        Me.Style = StatusBarPanelStyle.OwnerDraw
        Me.ForeColor = SystemColors.HighlightText
        Me.BackColor = SystemColors.Highlight
        Me.Value = 0
        Me.Minimum = 0
        Me.Maximum = 100
        Me.Width = 125
        ' The handler is attached to the StatusBar passed in, not to Parent, so it works before
        ' the panel is added.
        AddHandler sb.DrawItem, AddressOf sb_DrawItem
    End Sub
    Private Sub sb_DrawItem(ByVal sender As Object, ByVal sbdevent As StatusBarDrawItemEventArgs)
        ' The StatusBar raises DrawItem for every owner-draw panel, so only calls for this panel
        ' draw anything.
        If sbdevent.Panel.Equals(Me) Then
            ' The division is floating point and the result is rounded when stored in an Integer;
            ' for example, Value 50 with range 0 to 100 and bounds 121 wide gives 60.5, stored as
            ' 60.
            Dim width As Integer = (Me.Value - Me.Minimum) * sbdevent.Bounds.Width / (Me.Maximum - Me.Minimum)
            Dim BarBrush As New System.Drawing.SolidBrush(Me.BackColor)
            sbdevent.Graphics.FillRectangle(BarBrush, sbdevent.Bounds.X, sbdevent.Bounds.Y, width, sbdevent.Bounds.Height)
            BarBrush.Dispose()
        End If
    End Sub
End Class
