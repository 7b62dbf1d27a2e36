''' <summary>
''' Rotates and flips the image by the RotateFlipType held in RotateFlip. The private SettingsDialog
''' shows that value as a list index and writes the chosen index back only on Apply. GetSettings and
''' SetSettings carry the same value as an Integer at position 0, so a profile can copy it between
''' images. ApplyFilter replaces the caller's bitmap and Graphics with new ones, so callers must use
''' the ByRef results afterwards.
''' </summary>
<Serializable()> Public Class RotateAndFlip
    Implements IFilter

    Private objCheckState As CheckState
    ''' <summary>
    ''' Public and serialized with the filter; the default leaves the image as it is and makes
    ''' ApplyFilter return at once.
    ''' </summary>
    Public RotateFlip As RotateFlipType = RotateFlipType.RotateNoneFlipNone

    Public Property CheckedState() As CheckState Implements IFilter.CheckedState
        Get
            Return objCheckState
        End Get
        Set(ByVal Value As CheckState)
            objCheckState = Value
        End Set
    End Property

    Private Class SettingsDialog
        Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

        ''' <summary>
        ''' Keeps the filter so that Load can read RotateFlip and Apply can write it.
        ''' </summary>
        Public Sub New(ByVal ParentRef As RotateAndFlip)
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
        Friend WithEvents lstRotateFlip As System.Windows.Forms.ListBox
        Friend WithEvents cmdDefault As System.Windows.Forms.Button
        Friend WithEvents cmdCancel As System.Windows.Forms.Button
        Friend WithEvents cmdApply As System.Windows.Forms.Button
        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
            Me.Label1 = New System.Windows.Forms.Label
            Me.lstRotateFlip = New System.Windows.Forms.ListBox
            Me.cmdDefault = New System.Windows.Forms.Button
            Me.cmdCancel = New System.Windows.Forms.Button
            Me.cmdApply = New System.Windows.Forms.Button
            Me.SuspendLayout()
            '
            'Label1
            '
            Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label1.Location = New System.Drawing.Point(8, 8)
            Me.Label1.Name = "Label1"
            Me.Label1.Size = New System.Drawing.Size(224, 16)
            Me.Label1.TabIndex = 0
            Me.Label1.Text = "Rotate and Flip:"
            '
            'lstRotateFlip
            '
            ' The item index is the RotateFlipType value, so the list order must follow the enum.
            Me.lstRotateFlip.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lstRotateFlip.Items.AddRange(New Object() {"No rotation, no flip", "Rotate 90°", "Rotate 180°", "Rotate 270°", "Flip horizontally", "Rotate 90°, flip horizontally", "Flip vertically", "Rotate 270°, flip horizontally"})
            Me.lstRotateFlip.Location = New System.Drawing.Point(8, 32)
            Me.lstRotateFlip.Name = "lstRotateFlip"
            Me.lstRotateFlip.Size = New System.Drawing.Size(312, 120)
            Me.lstRotateFlip.TabIndex = 1
            '
            'cmdDefault
            '
            Me.cmdDefault.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.cmdDefault.Location = New System.Drawing.Point(8, 160)
            Me.cmdDefault.Name = "cmdDefault"
            Me.cmdDefault.Size = New System.Drawing.Size(64, 24)
            Me.cmdDefault.TabIndex = 2
            Me.cmdDefault.Text = "Default"
            '
            'cmdCancel
            '
            Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.cmdCancel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.cmdCancel.Location = New System.Drawing.Point(184, 160)
            Me.cmdCancel.Name = "cmdCancel"
            Me.cmdCancel.Size = New System.Drawing.Size(64, 24)
            Me.cmdCancel.TabIndex = 3
            Me.cmdCancel.Text = "Cancel"
            '
            'cmdApply
            '
            Me.cmdApply.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.cmdApply.Location = New System.Drawing.Point(256, 160)
            Me.cmdApply.Name = "cmdApply"
            Me.cmdApply.Size = New System.Drawing.Size(64, 24)
            Me.cmdApply.TabIndex = 4
            Me.cmdApply.Text = "Apply"
            '
            'SettingsDialog
            '
            Me.CancelButton = Me.cmdCancel
            Me.ClientSize = New System.Drawing.Size(328, 192)
            Me.Controls.Add(Me.cmdApply)
            Me.Controls.Add(Me.cmdCancel)
            Me.Controls.Add(Me.cmdDefault)
            Me.Controls.Add(Me.lstRotateFlip)
            Me.Controls.Add(Me.Label1)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
            Me.Icon = New System.Drawing.Icon(System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream("Image_Converter_and_Resizer.Program Icon.ico"))
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.Name = "SettingsDialog"
            Me.ShowInTaskbar = False
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
            Me.Text = "Rotate and Flip - Settings"
            Me.ResumeLayout(False)

        End Sub

#End Region

        Private objParent As RotateAndFlip

        Private Sub SettingsDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
            ' The enum value is used as the list index; for example, Rotate270FlipNone (3) selects
            ' "Rotate 270°".
            lstRotateFlip.SelectedIndex = CInt(objParent.RotateFlip)
        End Sub

        Private Sub cmdDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDefault.Click
            ' This moves only the selection; the value is kept only if Apply follows.
            lstRotateFlip.SelectedIndex = 0
        End Sub

        Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
            ' Closes without touching RotateFlip, so the earlier setting stays.
            Me.Close()
        End Sub

        Private Sub cmdApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApply.Click
            ' Index 6, "Flip vertically", becomes RotateNoneFlipY, which shares the value 6 with
            ' Rotate180FlipX.
            objParent.RotateFlip = CType(lstRotateFlip.SelectedIndex, RotateFlipType)
            Me.Close()
        End Sub
    End Class

    Public Function GetName() As String Implements IFilter.GetName
        Return "Rotate and Flip"
    End Function

    Public Function DisplayInfo() As String Implements IFilter.DisplayInfo
        MsgBox("With this filter you can rotate your image by 90, 180 or 270 degrees and flip it.", MsgBoxStyle.Information, "Info")
    End Function

    Public Function DisplaySettings() As Object Implements IFilter.DisplaySettings
        ' The dialog is modal and is disposed once it closes; by then Apply has already written
        ' any change to RotateFlip.
        Dim dlgRotateFlip As New SettingsDialog(Me)
        dlgRotateFlip.ShowDialog()
        dlgRotateFlip.Dispose()
    End Function

    ''' <summary>
    ''' A quarter turn swaps width and height, so the old Graphics no longer fits the bitmap: the
    ''' turned bitmap and a Graphics for it are handed back for the filters and the trial notice
    ''' drawn later. The turn is done on a 32bpp copy, as libgdiplus fails on 24bpp bitmaps.
    ''' </summary>
    Public Function ApplyFilter(Optional ByRef objGraphics As System.Drawing.Graphics = Nothing, Optional ByRef objOutputImage As System.Drawing.Bitmap = Nothing) As Object Implements IFilter.ApplyFilter
        ' Nothing is disposed on this path, so the caller keeps its own bitmap and Graphics.
        If RotateFlip = RotateFlipType.RotateNoneFlipNone Then Return objOutputImage
        Try
            ' The old Graphics belongs to the bitmap that is about to be disposed, so it is
            ' released first.
            If Not objGraphics Is Nothing Then objGraphics.Dispose()
            Dim objRotated As New Bitmap(objOutputImage)
            ' The copy now holds the pixels, so the original can go; any other reference to it is
            ' unusable from here on.
            objOutputImage.Dispose()
            ' For an 800x600 image, Rotate90FlipNone leaves a 600x800 bitmap.
            objRotated.RotateFlip(RotateFlip)
            objOutputImage = objRotated
            ' The caller now owns both this Graphics and the new bitmap.
            objGraphics = Graphics.FromImage(objOutputImage)
        Catch ex As Exception
            Throw New Exception("Rotate and Flip Filter - Error: " & ex.Message)
        End Try
        Return objOutputImage
    End Function

    Public Function GetSettings() As System.Collections.ArrayList Implements IFilter.GetSettings
        Dim objSettings As New ArrayList
        ' Stored as an Integer so the list holds plain values; SetSettings reads it back from
        ' index 0.
        objSettings.Add(CInt(RotateFlip))
        Return objSettings
    End Function

    Public Function SetSettings(ByVal SettingsList As System.Collections.ArrayList) As Object Implements IFilter.SetSettings
        ' Expects at least one element; an empty list throws here.
        RotateFlip = CType(SettingsList(0), RotateFlipType)
    End Function
End Class
