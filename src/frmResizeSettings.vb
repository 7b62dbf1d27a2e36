' Edits the resize options (constrain proportions, resample, resample method) for the images
' selected in the main window's list. On load, the main window's LoadSettings fills this form's
' ResizeSettings object, and the check boxes and combo box are set from it. Each control's change
' handler then writes its new value straight back into that object. OK saves the object through
' the main window's SaveSettings for the same selection, reloads it and closes. Cancel only
' closes, though earlier edits remain in the object.
#Region " Namespaces "

Imports System.Windows.Forms.Application
Imports System.Reflection.Assembly

#End Region

Public Class frmResizeSettings

    ''' <summary>
    ''' The main window reference is used at load and on OK for both the settings objects and the
    ''' list's selected indices, so it must not be Nothing.
    ''' </summary>
    Public Sub New(ByVal MainWindowRef As frmAdvancedMode)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        objMainWindow = MainWindowRef

    End Sub

#Region " Declarations "

    Public objMainWindow As frmAdvancedMode
    ''' <summary>
    ''' Load reads this object right after passing Me to LoadResizeSettings, so the controls show
    ''' whatever that call left here.
    ''' </summary>
    Public ResizeSettings As New ResizeSettings

#End Region

#Region " Form Events "

    Private Sub frmResizeSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Set the form icon
        Me.Icon = New System.Drawing.Icon( _
        GetExecutingAssembly.GetManifestResourceStream("Image_Converter_and_Resizer.Program Icon.ico"))

        ' Load the users resize settings
        objMainWindow.LoadSettings.LoadResizeSettings(objMainWindow.lvwImages.SelectedIndices, Me)

        ' Set the resize settings to the user settings
        With Me.ResizeSettings

            ' Changing Checked or SelectedIndex here can fire the handlers below, which copy the
            ' same values back and enable or disable the method list.
            chkConstrainProportions.Checked = .ConstrainProportions
            chkResampleImage.Checked = .ResampleImage
            ' The stored method is used directly as the list index, so it must be within the combo
            ' box's item range.
            cmbResampleMethod.SelectedIndex = .ResampleMethod

        End With

    End Sub

#End Region

#Region " Main Form Events "

    Private Sub chkConstrainProportions_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkConstrainProportions.CheckedChanged

        ResizeSettings.ConstrainProportions = chkConstrainProportions.Checked

    End Sub

    Private Sub chkResampleImage_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkResampleImage.CheckedChanged

        cmbResampleMethod.Enabled = chkResampleImage.Checked
        ResizeSettings.ResampleImage = chkResampleImage.Checked

    End Sub

    Private Sub cmbResampleMethod_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbResampleMethod.SelectedIndexChanged

        ResizeSettings.ResampleMethod = cmbResampleMethod.SelectedIndex

    End Sub

#Region " Help Link "

    Private Sub hlpResampleImage_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles hlpResampleImage.LinkClicked

        Dim HelpWindow As New frmHelp("mk:@MSITStore:" & StartupPath & "\Image Converter & Resizer.chm::/Pages/Resize%20Images.htm#resizesettings")
        HelpWindow.ShowDialog(Me) ' Show the help window
        ' Dispose is needed because a form shown with ShowDialog is not disposed when it closes.
        HelpWindow.Dispose()

    End Sub

#End Region

#Region " Cancel "

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        Me.Close() ' Close this window

    End Sub

#End Region

#Region " Ok "

    ''' <summary>
    ''' The same selected indices are used for saving and reloading, so the settings apply only to
    ''' the images selected when OK is clicked.
    ''' </summary>
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click

        ' Save the Resize Settings
        objMainWindow.SaveSettings.SaveResizeSettings( _
        objMainWindow.lvwImages.SelectedIndices, ResizeSettings)

        ' Load the Resize Settings
        objMainWindow.LoadSettings.LoadResizeSettings( _
        objMainWindow.lvwImages.SelectedIndices, Me)

        cmdCancel_Click(sender, e) ' Close the form

    End Sub

#End Region

#End Region

End Class
