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

    ''' <summary>
    ''' A list that is opened brings its own Default setting, which then is the one that every
    ''' Default row, old and new, uses.
    ''' </summary>
    <System.Runtime.Serialization.OnDeserialized()> _
    Private Sub OnDeserialized(ByVal context As System.Runtime.Serialization.StreamingContext)
        CurrentInstance = Me
    End Sub
End Class
