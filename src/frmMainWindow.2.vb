#Region "Option statements"
#If Not CONFIG = "Debug" Then
Option Strict On
#End If
Option Explicit On
#End Region

Partial Public Class frmMainWindow
	Inherits System.Windows.Forms.Form

#Region "Menu, toolbar and context menu handles"
    #Region "Edit Menu"
    Friend WithEvents mnuEdit_InvertSelection As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit_mnuFile_Separator2 As System.Windows.Forms.MenuItem
#End Region

    ''' <summary>
    ''' Declared WithEvents so that Handles clauses follow whatever menu is assigned here. Assigning
    ''' a new instance moves those handlers to it and detaches them from the old one.
    ''' </summary>
    Friend WithEvents ListContextMenu As System.Windows.Forms.ContextMenu
    #Region "ListContextMenu"
    ''' <summary>
    ''' These use the older MenuItem type, so they can only be added to a ContextMenu or MainMenu,
    ''' not to ToolStrip-based menus such as ContextMenuStrip.
    ''' </summary>
    Friend WithEvents mnuListContextMenu_FileProperties As System.Windows.Forms.MenuItem
    Friend WithEvents mnuListContextMenu_Preview As System.Windows.Forms.MenuItem
    Friend WithEvents mnuListContextMenu_RemoveItems As System.Windows.Forms.MenuItem
    Friend WithEvents mnuListContextMenu_UseSetting As System.Windows.Forms.MenuItem
    Friend WithEvents mnuListContextMenu_UseSetting_Default As System.Windows.Forms.MenuItem
    Friend WithEvents mnuListContextMenu_UseSetting_Custom As System.Windows.Forms.MenuItem
    Friend WithEvents mnuListContextMenu_Separator2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuListContextMenu_Separator1 As System.Windows.Forms.MenuItem
    #End Region

    #Region "Help Menu"
    Friend WithEvents mnuHelp_Register As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp_Separator1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp_Separator2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp_Separator3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp_CheckForUpdate As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp_HelpManual As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp_TipsAndTricks As System.Windows.Forms.MenuItem
    #End Region

#End Region

#Region "Fields"
#Region "Controls"
    Friend WithEvents pnlModusIndicator As System.Windows.Forms.Panel
    Friend WithEvents lblContrainProportionsNotice As System.Windows.Forms.Label
    Friend WithEvents lnkSelectPredefinedSize As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdChooseLocation As System.Windows.Forms.Button
#End Region

    #Region "Contextmenus"
    #Region "ChooseLocationContextMenu"
    ''' <summary>
    ''' Because this is Friend, other code in the assembly can reassign it. Doing so also rewires
    ''' its Handles-bound events.
    ''' </summary>
    Friend WithEvents ChooseLocationContextMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuChooseLocationContextMenu_OriginalImageLocation As System.Windows.Forms.MenuItem
    Friend WithEvents mnuChooseLocationContextMenu_ChooseDirectory As System.Windows.Forms.MenuItem
    #End Region
    #End Region
#End Region
End Class
