' Shifts the red, green and blue channels of a bitmap in place by signed offsets held in three
' public fields. The offsets are set through a modal settings dialog or restored from an
' ArrayList, and ApplyFilter then walks the locked pixel buffer byte by byte. Each sum is clamped
' to 0..255 before it is written back. The dialog changes the parent's fields only when Apply is
' clicked.
Option Strict On
Option Explicit On 
Imports System.Drawing.Imaging

<Serializable()> Public Class AdjustRGB
    Implements IFilter

    ''' <summary>
    ''' Backing field for CheckedState; the filter itself never reads it.
    ''' </summary>
    Dim objCheckState As CheckState
    Public intRed As Integer = 0
    Public intBlue As Integer = 0
    Public intGreen As Integer = 0
#Region "IFilter Members"

    Public Property CheckedState() As System.Windows.Forms.CheckState Implements IFilter.CheckedState
        Get
            Return objCheckState
        End Get
        Set(ByVal Value As System.Windows.Forms.CheckState)
            objCheckState = Value
        End Set
    End Property

    Function GetName() As String Implements IFilter.GetName
        Return "Adjust RGB"
    End Function

    Function DisplayInfo() As String Implements IFilter.DisplayInfo
        MsgBox("With this filter, you can adjust the colors of your image by modifying the RGB values.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, "Info")
    End Function

    Function DisplaySettings() As Object Implements IFilter.DisplaySettings

        Dim objFrmSettings As New SettingsDialog(Me)
        objFrmSettings.ShowDialog()
        objFrmSettings.Dispose()

    End Function


    Function ApplyFilter(Optional ByRef objGraphics As System.Drawing.Graphics = Nothing, Optional ByRef objOutputImage As System.Drawing.Bitmap = Nothing) As Object Implements IFilter.ApplyFilter
        Try

            ' ReadWrite access in 24bpp layout lets the edited bytes go back into the bitmap at
            ' UnlockBits; objOutputImage must not be Nothing.
            Dim pixelData As BitmapData = objOutputImage.LockBits(New Rectangle(0, 0, objOutputImage.Width, objOutputImage.Height), ImageLockMode.ReadWrite, PixelFormat.Format24bppRgb)

            Dim scan0 As IntPtr = pixelData.Scan0

            ' Rows are padded to the stride, which is a multiple of four bytes, so a 5-pixel row
            ' uses 15 bytes, has a stride of 16, and gets 1 byte of padding to skip.
            Dim padding As Integer = pixelData.Stride - (objOutputImage.Width * 3)

            Dim rgbArray(3) As Integer

            For y As Integer = 0 To objOutputImage.Height - 1

                ' Format24bppRgb stores each pixel as blue, green, red, so offset 0 is blue and
                ' offset 2 is red.
                For x As Integer = 0 To objOutputImage.Width - 1

                    'load the original pixel as separate 8-bit color values
                    rgbArray(0) = System.Runtime.InteropServices.Marshal.ReadByte(scan0, 0)
                    rgbArray(1) = System.Runtime.InteropServices.Marshal.ReadByte(scan0, 1)
                    rgbArray(2) = System.Runtime.InteropServices.Marshal.ReadByte(scan0, 2)

                    'add any offset and clip the resulting values to 
                    'values between 0 and 255
                    rgbArray(2) = rgbArray(2) + intRed
                    ' Example: a red byte of 200 plus intRed 80 gives 280, clamped to 255; with
                    ' intRed -250 it gives -50, clamped to 0.
                    rgbArray(2) = Math.Max(rgbArray(2), 0)
                    rgbArray(2) = Math.Min(rgbArray(2), 255)

                    rgbArray(1) = rgbArray(1) + intGreen
                    rgbArray(1) = Math.Max(rgbArray(1), 0)
                    rgbArray(1) = Math.Min(rgbArray(1), 255)

                    rgbArray(0) = rgbArray(0) + intBlue
                    rgbArray(0) = Math.Max(rgbArray(0), 0)
                    rgbArray(0) = Math.Min(rgbArray(0), 255)

                    System.Runtime.InteropServices.Marshal.WriteByte(scan0, 0, CByte(rgbArray(0)))
                    System.Runtime.InteropServices.Marshal.WriteByte(scan0, 1, CByte(rgbArray(1)))
                    System.Runtime.InteropServices.Marshal.WriteByte(scan0, 2, CByte(rgbArray(2)))


                    'move to the next pixel                                        
                    scan0 = CType(scan0.ToInt64() + 3, IntPtr)
                Next
                'move to the next line in the image
                scan0 = CType(scan0.ToInt64 + padding, IntPtr)
            Next

            ' Skipped if a pixel step throws, because control goes straight to the Catch.
            objOutputImage.UnlockBits(pixelData)
        Catch ex As Exception
            ' Rethrows with the filter name prefixed, so callers see which filter failed.
            Throw New Exception("Adjust RGB Filter - Error: " & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' The order is red, green, blue, which SetSettings relies on when reading the list back.
    ''' </summary>
    Function GetSettings() As System.Collections.ArrayList Implements IFilter.GetSettings
        Dim objSettings As New ArrayList
        objSettings.Add(intRed)
        objSettings.Add(intGreen)
        objSettings.Add(intBlue)
        Return objSettings
    End Function

    ''' <summary>
    ''' The list needs at least three entries in that same order.
    ''' </summary>
    Function SetSettings(ByVal SettingsList As System.Collections.ArrayList) As Object Implements IFilter.SetSettings
        intRed = CInt(SettingsList(0))
        intGreen = CInt(SettingsList(1))
        intBlue = CInt(SettingsList(2))
    End Function

#End Region

    ''' <summary>
    ''' A modal editor bound to one AdjustRGB instance; it copies the parent's offsets in on load
    ''' and out on Apply.
    ''' </summary>
    Private Class SettingsDialog
        Inherits System.Windows.Forms.Form

        Dim objParent As AdjustRGB

        Sub New(ByVal ParentRef As AdjustRGB)

            'This call is required by the Windows Form Designer.
            InitializeComponent()

            'Add any initialization after the InitializeComponent() call.
            objParent = ParentRef

        End Sub

        Private Sub SettingsDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
            ' Each stored offset must lie within its trackbar's range, or setting Value throws.
            trbRed.Value = objParent.intRed
            trbGreen.Value = objParent.intGreen
            trbBlue.Value = objParent.intBlue
            ' Draws the preview for the loaded values, since no Scroll event has fired yet.
            PreviewColor(Nothing, EventArgs.Empty)
        End Sub


        Private Sub PreviewColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles trbRed.Scroll, trbGreen.Scroll, trbBlue.Scroll

            Dim R, G, B As Integer
            R = trbRed.Value
            ' FromArgb accepts only 0..255, so negative offsets are previewed as zero.
            If R < 0 Then R = 0

            G = trbGreen.Value
            If G < 0 Then G = 0

            B = trbBlue.Value
            If B < 0 Then B = 0

            pnlColorPreview.BackColor = Color.FromArgb(R, G, B)

        End Sub

        ''' <summary>
        ''' Setting Value in code raises no Scroll event, so the preview keeps its old colour.
        ''' </summary>
        Private Sub cmdDefault_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDefault.Click

            trbRed.Value = 0
            trbGreen.Value = 0
            trbBlue.Value = 0

        End Sub

        Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
            Me.Close()
        End Sub

        ''' <summary>
        ''' Only this path writes back to the parent, so Cancel leaves the old offsets in place.
        ''' </summary>
        Private Sub cmdApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdApply.Click
            objParent.intRed = trbRed.Value
            objParent.intGreen = trbGreen.Value
            objParent.intBlue = trbBlue.Value

            Me.Close()

        End Sub

    End Class

End Class
