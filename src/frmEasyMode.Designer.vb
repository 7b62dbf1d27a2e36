Partial Class frmEasyMode
    Inherits System.Windows.Forms.Form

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
