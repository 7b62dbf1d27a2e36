''' <summary>
''' Turns a bitmap gray in place. ApplyFilter locks its pixels as 24bpp, writes one luminance value
''' into the three channel bytes of each pixel, and hands back the same bitmap. The other members
''' serve the filter list: a name, message boxes for info and settings, and an empty settings list,
''' since nothing here can be configured.
''' </summary>
<Serializable()> Public Class GrayScale
    Implements IFilter

    ''' <summary>
    ''' Backing field for CheckedState; because the class is serializable, this value is saved with
    ''' the filter.
    ''' </summary>
    Private objCheckState As CheckState

    Public Property CheckedState() As CheckState Implements IFilter.CheckedState
        Get
            Return objCheckState
        End Get
        Set(ByVal Value As CheckState)
            objCheckState = Value
        End Set
    End Property

    Public Function GetName() As String Implements IFilter.GetName
        Return "Grayscale"
    End Function

    Public Function DisplayInfo() As String Implements IFilter.DisplayInfo
        MsgBox("With this filter you can turn your image into shades of gray.", MsgBoxStyle.Information, "Info")
    End Function

    Public Function DisplaySettings() As Object Implements IFilter.DisplaySettings
        MsgBox("This filter has no settings.", MsgBoxStyle.Information, "Settings")
    End Function

    ''' <summary>
    ''' Each pixel gets the weighted luminance of its red, green and blue values in all three
    ''' channels. 24bpp memory holds each pixel as blue, green, red.
    ''' </summary>
    Public Function ApplyFilter(Optional ByRef objGraphics As System.Drawing.Graphics = Nothing, Optional ByRef objOutputImage As System.Drawing.Bitmap = Nothing) As Object Implements IFilter.ApplyFilter
        Try
            Dim objBitmapData As System.Drawing.Imaging.BitmapData = objOutputImage.LockBits(New Rectangle(0, 0, objOutputImage.Width, objOutputImage.Height), System.Drawing.Imaging.ImageLockMode.ReadWrite, System.Drawing.Imaging.PixelFormat.Format24bppRgb)
            For intRow As Integer = 0 To objOutputImage.Height - 1
                ' Each row starts Stride bytes after the previous one, not Width*3, because rows
                ' are padded; for width 5, the 15 data bytes sit in a 16-byte row.
                Dim ptrPixel As IntPtr = New IntPtr(objBitmapData.Scan0.ToInt64 + CLng(intRow) * objBitmapData.Stride)
                For intColumn As Integer = 0 To objOutputImage.Width - 1
                    ' The weights add up to 1, so the result stays within 0 to 255 and CByte
                    ' cannot overflow; pure red (B 0, G 0, R 255) gives 0.299*255 = 76.2, which
                    ' CInt rounds to 76.
                    Dim intGray As Integer = CInt(0.114 * System.Runtime.InteropServices.Marshal.ReadByte(ptrPixel, 0) + 0.587 * System.Runtime.InteropServices.Marshal.ReadByte(ptrPixel, 1) + 0.299 * System.Runtime.InteropServices.Marshal.ReadByte(ptrPixel, 2))
                    System.Runtime.InteropServices.Marshal.WriteByte(ptrPixel, 0, CByte(intGray))
                    System.Runtime.InteropServices.Marshal.WriteByte(ptrPixel, 1, CByte(intGray))
                    System.Runtime.InteropServices.Marshal.WriteByte(ptrPixel, 2, CByte(intGray))
                    ' Moves to the next three-byte pixel; the padding at the end of the row is
                    ' never touched.
                    ptrPixel = New IntPtr(ptrPixel.ToInt64 + 3)
                Next intColumn
            Next intRow
            ' The edits reach the bitmap only once it is unlocked.
            objOutputImage.UnlockBits(objBitmapData)
        Catch ex As Exception
            ' Callers get a plain Exception whose message names this filter and carries only the
            ' original message.
            Throw New Exception("Grayscale Filter - Error: " & ex.Message)
        End Try
        Return objOutputImage
    End Function

    Public Function GetSettings() As System.Collections.ArrayList Implements IFilter.GetSettings
        ' There are no settings, so the list is empty and SetSettings ignores whatever it is
        ' given.
        Return New ArrayList
    End Function

    Public Function SetSettings(ByVal SettingsList As System.Collections.ArrayList) As Object Implements IFilter.SetSettings
    End Function
End Class
