''' <summary>
''' Holds one image's processing settings, grouped by field prefix into convert, resize, rename and
''' filter sections, and is serializable together with its nested settings objects. The constructor
''' fills Filter_FilterList with seven filters in a fixed order. SaveSettings reads filters by that
''' position, so the lstFilters items must line up with this order.
''' </summary>
<Serializable()> _
Public Class Profile

    Public Convert_ConvertImage As Boolean = False
    Public Convert_OutputFormat As Int32 = 0
    Public Convert_JPGSettings As JPGSettings = New JPGSettings

    Public Resize_ResizeImage As Boolean = False
    Public Resize_ImageWidth As Long = 0
    Public Resize_DefineImageWidthOnly As Boolean = True
    Public Resize_ImageHeight As Long = 0
    Public Resize_DefineImageHeightOnly As Boolean = False
    Public Resize_Units As Integer = 0
    Public Resize_Settings As ResizeSettings = New ResizeSettings()

    Public Rename_OverwriteExistingImage As Boolean = False
    Public Rename_Location As String = "%OriginalLocation%"
    Public Rename_Filename As String = "%OriginalFilename% (Modified)"

    Public Filter_FilterList As New ArrayList

    Public Sub New()
        Filter_FilterList.Add(New GrayScale)
        Filter_FilterList.Add(New Brightness)
        Filter_FilterList.Add(New InvertColors)
        Filter_FilterList.Add(New Watermark)
        Filter_FilterList.Add(New DrawText)
        Filter_FilterList.Add(New RotateAndFlip)
        Filter_FilterList.Add(New AdjustRGB)

    End Sub
End Class
