''' <summary>
''' Serializable holder for a JPEG quality value, which defaults to 80.
''' </summary>
<Serializable()> Public Class JPGSettings
    Public Quality As Integer = 80
End Class
