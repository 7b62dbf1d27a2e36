Partial Class frmAdvancedMode
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblDefaultConvertSettingsWarning As System.Windows.Forms.Label
    Friend WithEvents lblDefaultFilterSettingsWarning As System.Windows.Forms.Label
    Friend WithEvents lblDefaultRenameSettingsWarning As System.Windows.Forms.Label
    Friend WithEvents lblDefaultResizeSettingsWarning As System.Windows.Forms.Label
    Friend WithEvents pnlError As System.Windows.Forms.Panel
    Friend WithEvents lblErrorText As System.Windows.Forms.Label
    Friend WithEvents optDefineWidthOnly As System.Windows.Forms.RadioButton
    Friend WithEvents optDefineHeightOnly As System.Windows.Forms.RadioButton
    Friend WithEvents cmdHelp As System.Windows.Forms.Button
    Friend WithEvents RemoveContextMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents RemoveContextMenu_RemoveItems As System.Windows.Forms.MenuItem
    Friend WithEvents RemoveContextMenu_ClearList As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFile_Exit As System.Windows.Forms.MenuItem
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents cmdProcess As System.Windows.Forms.Button
    Friend WithEvents StatusBar As System.Windows.Forms.StatusBar
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanel2 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanel3 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents AddContextMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents AddContextMenu_AddFiles As System.Windows.Forms.MenuItem
    Friend WithEvents AddContextMenu_AddDirectory As System.Windows.Forms.MenuItem
    Friend WithEvents AddContextMenu_FromClipboard As System.Windows.Forms.MenuItem
    Friend WithEvents AddContextMenu_Seperator1 As System.Windows.Forms.MenuItem
    Friend WithEvents cmdPreview As System.Windows.Forms.PictureBox
    Friend WithEvents mnuFile_ProcessImages As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_RemoveItems As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_mnuFile_Separator1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_Preferences As System.Windows.Forms.MenuItem
    Friend WithEvents mnuView_Preview As System.Windows.Forms.MenuItem
    Friend WithEvents mnuView_mnuFile_Separator1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuView_FileProperties As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_RemoveItems_RemoveItems As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_RemoveItems_ClearList As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFile_Separator3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFile_OpenList As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFile_Separator1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFile_NewList As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFile_Separator4 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFile_AddFiles As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFile_AddFiles_AddFiles As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFile_AddFiles_AddDirectory As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFile_AddFiles_Separator1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFile_AddFiles_FromClipboard As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp_About As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFile_SaveList As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFile_Separator2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFile_SaveListAs As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_SelectAll As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_InvertSelection As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_mnuFile_Separator2 As System.Windows.Forms.MenuItem

End Class
