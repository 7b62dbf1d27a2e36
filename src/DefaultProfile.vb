Option Explicit On

<Serializable()> _
Public Class DefaultProfile
    Inherits Profile
    Private Shared CurrentInstance As DefaultProfile

    ''' <summary>
    ''' The private constructor forces every caller through GetInstance.
    ''' </summary>
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Created on the first call; every later call returns that same object.
    ''' </summary>
    Public Shared Function GetInstance() As DefaultProfile
        If CurrentInstance Is Nothing Then
            CurrentInstance = New DefaultProfile
        End If
        Return CurrentInstance
    End Function
End Class
