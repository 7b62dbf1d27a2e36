Partial Class frmAdvancedMode
    Inherits System.Windows.Forms.Form

#Region " Vom Windows Form Designer generierter Code "

    Friend WithEvents mnuHelp_Register As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp_Separator1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp_Separator2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp_Separator3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp_CheckForUpdate As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp_HelpManual As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp_TipsAndTricks As System.Windows.Forms.MenuItem
    Friend WithEvents pnlModusIndicator As System.Windows.Forms.Panel
    Friend WithEvents lblContrainProportionsNotice As System.Windows.Forms.Label
    Friend WithEvents lnkSelectPredefinedSize As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdChooseLocation As System.Windows.Forms.Button
    Friend WithEvents lblEmptyListWarning As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents mnuHelp_HowToUseCommandLine As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp_Separator4 As System.Windows.Forms.MenuItem

#End Region

End Class
