''' <summary>
''' A filter of the Filters list. Each profile holds its own instances, so the check state and the
''' settings are kept per profile and serialized with it.
''' </summary>
Public Interface IFilter
    Property CheckedState() As CheckState
    Function GetName() As String
    Function DisplayInfo() As String
    Function DisplaySettings() As Object
    ''' <summary>
    ''' Draws on objOutputImage through objGraphics. A filter that replaces the bitmap hands the new
    ''' bitmap and its Graphics back through the ByRef parameters.
    ''' </summary>
    Function ApplyFilter(Optional ByRef objGraphics As Graphics = Nothing, Optional ByRef objOutputImage As Bitmap = Nothing) As Object
    Function GetSettings() As ArrayList
    Function SetSettings(ByVal SettingsList As ArrayList) As Object
End Interface
