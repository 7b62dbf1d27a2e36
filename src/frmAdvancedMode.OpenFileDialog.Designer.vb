#Region "Option statements"
#If Not CONFIG = "Debug" Then
Option Strict On
#End If
Option Explicit On
#End Region

Partial Public Class frmAdvancedMode
	Inherits System.Windows.Forms.Form

#Region "Menu, toolbar and context menu handles"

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

#End Region

#Region "Fields"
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
