''' <summary>
''' Makes a photo negative in place. ApplyFilter locks the bitmap as 24bpp, replaces every channel
''' byte with 255 minus its value, and returns the same bitmap. The name, info and settings members
''' only feed the filter list, which gets an empty settings list.
''' </summary>
<Serializable()> Public Class InvertColors
    Implements IFilter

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
        Return "Invert Colors"
    End Function

    Public Function DisplayInfo() As String Implements IFilter.DisplayInfo
        MsgBox("With this filter you can invert the colors of your image, like a photo negative.", MsgBoxStyle.Information, "Info")
    End Function

    Public Function DisplaySettings() As Object Implements IFilter.DisplaySettings
        MsgBox("This filter has no settings.", MsgBoxStyle.Information, "Settings")
    End Function

    ''' <summary>
    ''' Every byte of the 24bpp pixel data is a channel value, so each is replaced by 255 minus
    ''' itself; the row padding is skipped.
    ''' </summary>
    Public Function ApplyFilter(Optional ByRef objGraphics As System.Drawing.Graphics = Nothing, Optional ByRef objOutputImage As System.Drawing.Bitmap = Nothing) As Object Implements IFilter.ApplyFilter
        Try
            Dim objBitmapData As System.Drawing.Imaging.BitmapData = objOutputImage.LockBits(New Rectangle(0, 0, objOutputImage.Width, objOutputImage.Height), System.Drawing.Imaging.ImageLockMode.ReadWrite, System.Drawing.Imaging.PixelFormat.Format24bppRgb)
            For intRow As Integer = 0 To objOutputImage.Height - 1
                ' Rows are reached through Stride, since each row may end in padding bytes beyond
                ' the pixel data.
                Dim ptrByte As IntPtr = New IntPtr(objBitmapData.Scan0.ToInt64 + CLng(intRow) * objBitmapData.Stride)
                ' Width*3 bytes per row: for width 5 that is bytes 0 to 14, which leaves padding
                ' byte 15 unchanged.
                For intColumn As Integer = 0 To objOutputImage.Width * 3 - 1
                    ' A byte of 200 becomes 55; input is always 0 to 255, so the result is too and
                    ' CByte never overflows. Running the filter twice restores the image.
                    System.Runtime.InteropServices.Marshal.WriteByte(ptrByte, 0, CByte(255 - System.Runtime.InteropServices.Marshal.ReadByte(ptrByte, 0)))
                    ptrByte = New IntPtr(ptrByte.ToInt64 + 1)
                Next intColumn
            Next intRow
            objOutputImage.UnlockBits(objBitmapData)
        Catch ex As Exception
            Throw New Exception("Invert Colors Filter - Error: " & ex.Message)
        End Try
        Return objOutputImage
    End Function

    Public Function GetSettings() As System.Collections.ArrayList Implements IFilter.GetSettings
        ' There are no settings, so the list is empty and SetSettings ignores the list it gets.
        Return New ArrayList
    End Function

    Public Function SetSettings(ByVal SettingsList As System.Collections.ArrayList) As Object Implements IFilter.SetSettings
    End Function
End Class
