''' <summary>
''' Brightens or darkens a bitmap by adding one signed offset to each of its color bytes, as an
''' IFilter implementation. The offset is kept in the public BrightnessValue field. A private
''' settings dialog reads that field when it loads and writes it back only when Apply is pressed.
''' GetSettings and SetSettings carry the same value as the single element of an ArrayList.
''' ApplyFilter reads the field at call time and edits the given bitmap in place, so the value must
''' be set, by dialog or SetSettings, before ApplyFilter runs.
''' </summary>
<Serializable()> Public Class Brightness
    Implements IFilter


    Private objCheckState As CheckState
    ''' <summary>
    ''' Sets or gets the CheckState of this menu item.
    ''' </summary>
    ''' <value>Gets a CheckState object</value>
    ''' <returns>Sets a CheckState object</returns>
    Public Property CheckedState() As CheckState Implements IFilter.CheckedState
        Get
            Return objCheckState
        End Get
        Set(ByVal Value As CheckState)
            objCheckState = Value
        End Set
    End Property
    ''' <summary>
    ''' Signed offset added to each color byte; the dialog's track bar limits it to -255..255, and 0
    ''' means ApplyFilter leaves the image untouched.
    ''' </summary>
    Public BrightnessValue As Integer

    Private Class SettingsDialog
        Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

        Public Sub New(ByVal ParentRef As Brightness)
            MyBase.New()

            'This call is required by the Windows Form Designer.
            InitializeComponent()

            'Add any initialization after the InitializeComponent() call
            Me.objParent = ParentRef
        End Sub

        'Form overrides dispose to clean up the component list.
        Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)
        End Sub

        'Required by the Windows Form Designer
        Private components As System.ComponentModel.IContainer

        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
        Friend WithEvents Label1 As System.Windows.Forms.Label
        Friend WithEvents cmdApply As System.Windows.Forms.Button
        Friend WithEvents Label2 As System.Windows.Forms.Label
        Friend WithEvents Label3 As System.Windows.Forms.Label
        Friend WithEvents cmdDefault As System.Windows.Forms.Button
        Friend WithEvents cmdCancel As System.Windows.Forms.Button
        Friend WithEvents tbAdjust As System.Windows.Forms.TrackBar
        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
            Me.tbAdjust = New System.Windows.Forms.TrackBar()
            Me.Label1 = New System.Windows.Forms.Label()
            Me.cmdApply = New System.Windows.Forms.Button()
            Me.Label2 = New System.Windows.Forms.Label()
            Me.Label3 = New System.Windows.Forms.Label()
            Me.cmdDefault = New System.Windows.Forms.Button()
            Me.cmdCancel = New System.Windows.Forms.Button()
            CType(Me.tbAdjust, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'tbAdjust
            '
            Me.tbAdjust.Location = New System.Drawing.Point(53, 32)
            Me.tbAdjust.Maximum = 255
            Me.tbAdjust.Minimum = -255
            Me.tbAdjust.Name = "tbAdjust"
            Me.tbAdjust.Size = New System.Drawing.Size(224, 42)
            Me.tbAdjust.TabIndex = 7
            Me.tbAdjust.TickFrequency = 15
            '
            'Label1
            '
            Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label1.Location = New System.Drawing.Point(8, 8)
            Me.Label1.Name = "Label1"
            Me.Label1.Size = New System.Drawing.Size(224, 16)
            Me.Label1.TabIndex = 8
            Me.Label1.Text = "Adjust Brightness:"
            '
            'cmdApply
            '
            Me.cmdApply.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.cmdApply.Location = New System.Drawing.Point(256, 80)
            Me.cmdApply.Name = "cmdApply"
            Me.cmdApply.Size = New System.Drawing.Size(64, 24)
            Me.cmdApply.TabIndex = 9
            Me.cmdApply.Text = "Apply"
            '
            'Label2
            '
            Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label2.Location = New System.Drawing.Point(8, 40)
            Me.Label2.Name = "Label2"
            Me.Label2.Size = New System.Drawing.Size(40, 16)
            Me.Label2.TabIndex = 10
            Me.Label2.Text = "Sharp"
            '
            'Label3
            '
            Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label3.Location = New System.Drawing.Point(283, 40)
            Me.Label3.Name = "Label3"
            Me.Label3.Size = New System.Drawing.Size(40, 16)
            Me.Label3.TabIndex = 11
            Me.Label3.Text = "Bright"
            '
            'cmdDefault
            '
            Me.cmdDefault.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.cmdDefault.Location = New System.Drawing.Point(8, 80)
            Me.cmdDefault.Name = "cmdDefault"
            Me.cmdDefault.Size = New System.Drawing.Size(64, 24)
            Me.cmdDefault.TabIndex = 12
            Me.cmdDefault.Text = "Default"
            '
            'cmdCancel
            '
            Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.cmdCancel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.cmdCancel.Location = New System.Drawing.Point(184, 80)
            Me.cmdCancel.Name = "cmdCancel"
            Me.cmdCancel.Size = New System.Drawing.Size(64, 24)
            Me.cmdCancel.TabIndex = 13
            Me.cmdCancel.Text = "Cancel"
            '
            'SettingsDialog
            '
            Me.CancelButton = Me.cmdCancel
            Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
            Me.ClientSize = New System.Drawing.Size(328, 111)
            Me.Controls.Add(Me.cmdCancel)
            Me.Controls.Add(Me.cmdDefault)
            Me.Controls.Add(Me.Label3)
            Me.Controls.Add(Me.Label2)
            Me.Controls.Add(Me.cmdApply)
            Me.Controls.Add(Me.Label1)
            Me.Controls.Add(Me.tbAdjust)
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.Name = "SettingsDialog"
            Me.Text = "Brightness - Settings"
            Me.ShowInTaskbar = False
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
            Me.Icon = New System.Drawing.Icon(System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream("Image_Converter_and_Resizer.Program Icon.ico"))
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
            CType(Me.tbAdjust, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub

#End Region

        ''' <summary>
        ''' Back reference to the owning filter, so the dialog can read and write BrightnessValue
        ''' directly.
        ''' </summary>
        Private objParent As Brightness

        ''' <summary>
        ''' A BrightnessValue outside -255..255, for example one loaded through SetSettings, would
        ''' be rejected by the TrackBar when assigned here.
        ''' </summary>
        Private Sub SettingsDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
            ' init value to last-set value
            tbAdjust.Value = objParent.BrightnessValue

        End Sub 'SettingsDialog_Load

        ''' <summary>
        ''' Only moves the slider back to 0; the filter keeps its old value until Apply is pressed.
        ''' </summary>
        Private Sub cmdDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDefault.Click
            tbAdjust.Value = 0
        End Sub


        Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
            Me.Close()
        End Sub

        ''' <summary>
        ''' The only path that changes the filter's value; closing through Cancel or Escape leaves
        ''' BrightnessValue as it was.
        ''' </summary>
        Private Sub cmdApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApply.Click
            objParent.BrightnessValue = Me.tbAdjust.Value
            Me.Close()
        End Sub

    End Class

    Public Function GetName() As String Implements IFilter.GetName
        Return "Brightness"
    End Function

    Public Function DisplayInfo() As String Implements IFilter.DisplayInfo
        ' show a friendly helpful message
        MsgBox("With this filter you can adjust the brightness of an image.", MsgBoxStyle.Information, "Info")
    End Function

    ''' <summary>
    ''' ShowDialog blocks until the dialog closes, so the dialog can be disposed right after it
    ''' returns.
    ''' </summary>
    Public Function DisplaySettings() As Object Implements IFilter.DisplaySettings
        ' show the settings dialog
        Dim dlgAdjustBrightness As New SettingsDialog(Me)
        dlgAdjustBrightness.ShowDialog()
        dlgAdjustBrightness.Dispose()
    End Function

    ''' <summary>
    ''' Changes objOutputImage in place and returns that same bitmap; a zero offset returns it
    ''' without locking.
    ''' </summary>
    Public Function ApplyFilter(Optional ByRef objGraphics As System.Drawing.Graphics = Nothing, Optional ByRef objOutputImage As System.Drawing.Bitmap = Nothing) Implements IFilter.ApplyFilter
        ' adjust the image
        ' 1. Check if we have to do anything
        If BrightnessValue = 0 Then Return objOutputImage

        ' 2. Do the filter
        Try
            ' Get and bind the bitmap for processing
            Dim objBitmapData As System.Drawing.Imaging.BitmapData = objOutputImage.LockBits(New Rectangle(0, 0, objOutputImage.Width, objOutputImage.Height), System.Drawing.Imaging.ImageLockMode.ReadWrite, System.Drawing.Imaging.PixelFormat.Format24bppRgb)

            ' Set source and target pointers
            Dim ptrScan0 As IntPtr = objBitmapData.Scan0
            ' Rows are padded to a multiple of 4 bytes, so a 10-pixel row has 30 data bytes, a
            ' stride of 32 and a SkipSize of 2.
            Dim SkipSize As Integer = objBitmapData.Stride - objOutputImage.Width * 3

            ' Work to do
            For intRow As Integer = 0 To objOutputImage.Height - 1
                ' Walks bytes, not pixels, so the blue, green and red bytes of each pixel each get
                ' the same offset.
                For intColumn As Integer = 0 To objOutputImage.Width * 3 - 1
                    ' Get Pixel
                    Dim intAdjust As Integer = System.Runtime.InteropServices.Marshal.ReadByte(ptrScan0, 0)

                    ' Modify
                    intAdjust = intAdjust + BrightnessValue

                    ' Maximize, Minimize
                    If intAdjust > 255 Then
                        ' Clamps to the byte range; with an offset of 100 a byte of 200 becomes
                        ' 255, and with -100 a byte of 50 becomes 0.
                        intAdjust = 255
                    End If
                    If intAdjust < 0 Then
                        intAdjust = 0
                    End If

                    ' Write Pixel
                    System.Runtime.InteropServices.Marshal.WriteByte(ptrScan0, 0, CByte(intAdjust))

                    ' Move to next pixel
                    ptrScan0 = ptrScan0.ToInt64 + 1

                Next intColumn
                ' Jumps over the row's padding bytes so the next row starts at its own first
                ' pixel.
                ptrScan0 = ptrScan0.ToInt64 + SkipSize
            Next intRow
            ' Unlock the bitmap
            objOutputImage.UnlockBits(objBitmapData)

        Catch ex As Exception
            ' Any failure, including a Nothing bitmap, is rethrown with the filter's name added to
            ' the message.
            Throw New Exception("Brightness Filter - Error: " & ex.Message)

        End Try
        Return objOutputImage
    End Function

    Public Function GetSettings() As System.Collections.ArrayList Implements IFilter.GetSettings
        ' get the settings for the filter
        Dim objSettings As New ArrayList

        ' One element, so a list from here can be passed back to SetSettings unchanged.
        objSettings.Add(BrightnessValue)

        Return objSettings
    End Function

    ''' <summary>
    ''' Only the first element is read and converted to Integer; an empty list or a value that can't
    ''' be converted throws.
    ''' </summary>
    Public Function SetSettings(ByVal SettingsList As System.Collections.ArrayList) As Object Implements IFilter.SetSettings
        ' set the settings for the filter
        ' send is an ArrayList of strings
        BrightnessValue = CType(SettingsList(0), Integer)
    End Function


End Class
