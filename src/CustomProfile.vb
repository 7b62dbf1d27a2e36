' A Profile that also records, for each settings section, whether that section follows the Default
' profile.
Option Explicit On

<Serializable()> _
Public Class CustomProfile
    Inherits Profile
    Public Convert_ObtainFromDefaults As Boolean = True
    Public Resize_ObtainFromDefaults As Boolean = True
    Public Rename_ObtainFromDefaults As Boolean = True
    Public Filter_ObtainFromDefaults As Boolean = True

End Class
