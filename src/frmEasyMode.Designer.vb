Partial Class frmEasyMode
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlWizardHeader As System.Windows.Forms.Panel
    Friend WithEvents picWizardImage As System.Windows.Forms.PictureBox
    Friend WithEvents lblWizardSubtext As System.Windows.Forms.Label
    Friend WithEvents lblWizardText As System.Windows.Forms.Label
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents cmdPrevious As System.Windows.Forms.Button
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents pnlStep1 As System.Windows.Forms.Panel
    Friend WithEvents cmdAdd As System.Windows.Forms.PictureBox
    Friend WithEvents cmdRemove As System.Windows.Forms.PictureBox
    Friend WithEvents lblAddFilesHelp As System.Windows.Forms.Label
    Friend WithEvents lvwImages As System.Windows.Forms.ListView
    Friend WithEvents clmFilename As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmUseSetting As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmDimensions As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmSize As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmType As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmDateModified As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmFilepath As System.Windows.Forms.ColumnHeader
    Friend WithEvents StatusBar As System.Windows.Forms.StatusBar
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanel2 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanel3 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents AddFilesContextMenu As System.Windows.Forms.ContextMenu

    Friend WithEvents mnuHelpContextMenu_CheckForUpdate As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelpContextMenu_About As System.Windows.Forms.MenuItem
    Friend WithEvents lblFinalNote As System.Windows.Forms.Label
    Friend WithEvents lblProcessingImages As System.Windows.Forms.Label
    Friend WithEvents ToolTip As Global.System.Windows.Forms.ToolTip
    Friend WithEvents lnkOutputFilenameHelp As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkOpenOutputFolder As System.Windows.Forms.LinkLabel
    Friend WithEvents lstOutputLocations As System.Windows.Forms.ListBox
    Friend WithEvents cmdOpenFolder As System.Windows.Forms.Button
    Friend WithEvents chkOverwriteExistingImage As System.Windows.Forms.CheckBox
    Friend WithEvents lblSelectOutputFormat As System.Windows.Forms.Label
    Friend WithEvents lblUnits As System.Windows.Forms.Label
    Friend WithEvents cmbUnits As System.Windows.Forms.ComboBox
    Friend WithEvents mnuHelpContextMenu_HowToUseCommandLine As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelpContextMenu_Separator2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelpContextMenu_Separator3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelpContextMenu_Separator4 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelpContextMenu_Separator1 As System.Windows.Forms.MenuItem

End Class
