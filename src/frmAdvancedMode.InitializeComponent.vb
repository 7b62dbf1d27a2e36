Option Strict On
Option Explicit On 

Partial Public Class frmAdvancedMode
	Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	 Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAdvancedMode))
		Me.pnlImageFiles = New System.Windows.Forms.Panel
		Me.lblImageFiles = New System.Windows.Forms.Label
		Me.MainMenu = New System.Windows.Forms.MainMenu
		Me.mnuFile = New System.Windows.Forms.MenuItem
		Me.mnuFile_NewList = New System.Windows.Forms.MenuItem
		Me.mnuFile_OpenList = New System.Windows.Forms.MenuItem
		Me.mnuFile_Separator1 = New System.Windows.Forms.MenuItem
		Me.mnuFile_SaveList = New System.Windows.Forms.MenuItem
		Me.mnuFile_SaveListAs = New System.Windows.Forms.MenuItem
		Me.mnuFile_Separator2 = New System.Windows.Forms.MenuItem
		Me.mnuFile_AddFiles = New System.Windows.Forms.MenuItem
		Me.mnuFile_AddFiles_AddFiles = New System.Windows.Forms.MenuItem
		Me.mnuFile_AddFiles_AddDirectory = New System.Windows.Forms.MenuItem
		Me.mnuFile_AddFiles_Separator1 = New System.Windows.Forms.MenuItem
		Me.mnuFile_AddFiles_FromClipboard = New System.Windows.Forms.MenuItem
		Me.mnuFile_Separator3 = New System.Windows.Forms.MenuItem
		Me.mnuFile_ProcessImages = New System.Windows.Forms.MenuItem
		Me.mnuFile_Separator4 = New System.Windows.Forms.MenuItem
		Me.mnuFile_Exit = New System.Windows.Forms.MenuItem
		Me.mnuEdit = New System.Windows.Forms.MenuItem
		Me.mnuEdit_RemoveItems = New System.Windows.Forms.MenuItem
		Me.mnuEdit_RemoveItems_RemoveItems = New System.Windows.Forms.MenuItem
		Me.mnuEdit_RemoveItems_ClearList = New System.Windows.Forms.MenuItem
		Me.mnuEdit_mnuFile_Separator1 = New System.Windows.Forms.MenuItem
		Me.mnuEdit_SelectAll = New System.Windows.Forms.MenuItem
		Me.mnuEdit_InvertSelection = New System.Windows.Forms.MenuItem
		Me.mnuEdit_mnuFile_Separator2 = New System.Windows.Forms.MenuItem
		Me.mnuEdit_Preferences = New System.Windows.Forms.MenuItem
		Me.mnuView = New System.Windows.Forms.MenuItem
		Me.mnuView_Preview = New System.Windows.Forms.MenuItem
		Me.mnuView_mnuFile_Separator1 = New System.Windows.Forms.MenuItem
		Me.mnuView_FileProperties = New System.Windows.Forms.MenuItem
		Me.mnuHelp = New System.Windows.Forms.MenuItem
		Me.mnuHelp_HelpManual = New System.Windows.Forms.MenuItem
		Me.mnuHelp_TipsAndTricks = New System.Windows.Forms.MenuItem
		Me.mnuHelp_Separator1 = New System.Windows.Forms.MenuItem
		Me.mnuHelp_HowToUseCommandLine = New System.Windows.Forms.MenuItem
		Me.mnuHelp_Separator2 = New System.Windows.Forms.MenuItem
		Me.mnuHelp_Register = New System.Windows.Forms.MenuItem
		Me.mnuHelp_Separator3 = New System.Windows.Forms.MenuItem
		Me.mnuHelp_CheckForUpdate = New System.Windows.Forms.MenuItem
		Me.mnuHelp_Separator4 = New System.Windows.Forms.MenuItem
		Me.mnuHelp_About = New System.Windows.Forms.MenuItem
		Me.lvwImages = New System.Windows.Forms.ListView
		Me.clmFilename = New System.Windows.Forms.ColumnHeader
		Me.clmUseSetting = New System.Windows.Forms.ColumnHeader
		Me.clmDimensions = New System.Windows.Forms.ColumnHeader
		Me.clmSize = New System.Windows.Forms.ColumnHeader
		Me.clmType = New System.Windows.Forms.ColumnHeader
		Me.clmDateModified = New System.Windows.Forms.ColumnHeader
		Me.clmFilepath = New System.Windows.Forms.ColumnHeader
		Me.ListContextMenu = New System.Windows.Forms.ContextMenu
		Me.mnuListContextMenu_RemoveItems = New System.Windows.Forms.MenuItem
		Me.mnuListContextMenu_Separator1 = New System.Windows.Forms.MenuItem
		Me.mnuListContextMenu_UseSetting = New System.Windows.Forms.MenuItem
		Me.mnuListContextMenu_UseSetting_Default = New System.Windows.Forms.MenuItem
		Me.mnuListContextMenu_UseSetting_Custom = New System.Windows.Forms.MenuItem
		Me.mnuListContextMenu_Separator2 = New System.Windows.Forms.MenuItem
		Me.mnuListContextMenu_Preview = New System.Windows.Forms.MenuItem
		Me.mnuListContextMenu_FileProperties = New System.Windows.Forms.MenuItem
		Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
		Me.pnlConfigureSettings = New System.Windows.Forms.Panel
		Me.pnlModusIndicator = New System.Windows.Forms.Panel
		Me.lblConfigureSettings = New System.Windows.Forms.Label
		Me.lblUseSetting = New System.Windows.Forms.Label
		Me.optDefault = New System.Windows.Forms.RadioButton
		Me.optCustom = New System.Windows.Forms.RadioButton
		Me.pnlLeftMenu = New System.Windows.Forms.Panel
		Me.cmdFilters = New System.Windows.Forms.PictureBox
		Me.cmdRename = New System.Windows.Forms.PictureBox
		Me.cmdResize = New System.Windows.Forms.PictureBox
		Me.cmdConvert = New System.Windows.Forms.PictureBox
		Me.BottomLine = New System.Windows.Forms.Label
		Me.pnlConvert = New System.Windows.Forms.Panel
		Me.chkObtainConvertSettingsFromDefaults = New System.Windows.Forms.CheckBox
		Me.lblDefaultConvertSettingsWarning = New System.Windows.Forms.Label
		Me.cmdConvertSettings = New System.Windows.Forms.Button
		Me.cmbOutputFormat = New System.Windows.Forms.ComboBox
		Me.lblOutputFormat = New System.Windows.Forms.Label
		Me.chkConvertImage = New System.Windows.Forms.CheckBox
		Me.cmdAdd = New System.Windows.Forms.PictureBox
		Me.cmdDel = New System.Windows.Forms.PictureBox
		Me.RemoveContextMenu = New System.Windows.Forms.ContextMenu
		Me.RemoveContextMenu_RemoveItems = New System.Windows.Forms.MenuItem
		Me.RemoveContextMenu_ClearList = New System.Windows.Forms.MenuItem
		Me.cmdPreview = New System.Windows.Forms.PictureBox
		Me.cmdInfo = New System.Windows.Forms.PictureBox
		Me.chkResizeImage = New System.Windows.Forms.CheckBox
		Me.pnlResize = New System.Windows.Forms.Panel
		Me.lnkSelectPredefinedSize = New System.Windows.Forms.LinkLabel
		Me.lblContrainProportionsNotice = New System.Windows.Forms.Label
		Me.optDefineHeightOnly = New System.Windows.Forms.RadioButton
		Me.optDefineWidthOnly = New System.Windows.Forms.RadioButton
		Me.chkObtainResizeSettingsFromDefaults = New System.Windows.Forms.CheckBox
		Me.lblDefaultResizeSettingsWarning = New System.Windows.Forms.Label
		Me.cmdResizeSettings = New System.Windows.Forms.Button
		Me.lblUnits = New System.Windows.Forms.Label
		Me.lblHeight = New System.Windows.Forms.Label
		Me.cmbUnits = New System.Windows.Forms.ComboBox
		Me.txtHeight = New System.Windows.Forms.TextBox
		Me.txtWidth = New System.Windows.Forms.TextBox
		Me.lblWidth = New System.Windows.Forms.Label
		Me.pnlRename = New System.Windows.Forms.Panel
		Me.cmdChooseLocation = New System.Windows.Forms.Button
		Me.chkObtainRenameSettingsFromDefaults = New System.Windows.Forms.CheckBox
		Me.lblDefaultRenameSettingsWarning = New System.Windows.Forms.Label
		Me.hlpRename = New System.Windows.Forms.LinkLabel
		Me.lblFilename = New System.Windows.Forms.Label
		Me.txtFilename = New System.Windows.Forms.TextBox
		Me.txtLocation = New System.Windows.Forms.TextBox
		Me.lblLocation = New System.Windows.Forms.Label
		Me.chkOverwriteExistingImage = New System.Windows.Forms.CheckBox
		Me.pnlFilters = New System.Windows.Forms.Panel
		Me.cmdFilterInfo = New System.Windows.Forms.Button
		Me.cmdFilterSettings = New System.Windows.Forms.Button
		Me.lstFilters = New System.Windows.Forms.CheckedListBox
		Me.hlpFilters = New System.Windows.Forms.LinkLabel
		Me.lblFiltersHelp = New System.Windows.Forms.Label
		Me.chkObtainFilterSettingsFromDefaults = New System.Windows.Forms.CheckBox
		Me.lblDefaultFilterSettingsWarning = New System.Windows.Forms.Label
		Me.pnlError = New System.Windows.Forms.Panel
		Me.lblEmptyListWarning = New System.Windows.Forms.Label
		Me.lblErrorText = New System.Windows.Forms.Label
		Me.cmdHelp = New System.Windows.Forms.Button
		Me.cmdExit = New System.Windows.Forms.Button
		Me.cmdProcess = New System.Windows.Forms.Button
		Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
		Me.StatusBar = New System.Windows.Forms.StatusBar
		Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel
		Me.StatusBarPanel2 = New System.Windows.Forms.StatusBarPanel
		Me.StatusBarPanel3 = New System.Windows.Forms.StatusBarPanel
		Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog
		Me.AddContextMenu = New System.Windows.Forms.ContextMenu
		Me.AddContextMenu_AddFiles = New System.Windows.Forms.MenuItem
		Me.AddContextMenu_AddDirectory = New System.Windows.Forms.MenuItem
		Me.AddContextMenu_Seperator1 = New System.Windows.Forms.MenuItem
		Me.AddContextMenu_FromClipboard = New System.Windows.Forms.MenuItem
		Me.ChooseLocationContextMenu = New System.Windows.Forms.ContextMenu
		Me.mnuChooseLocationContextMenu_OriginalImageLocation = New System.Windows.Forms.MenuItem
		Me.mnuChooseLocationContextMenu_ChooseDirectory = New System.Windows.Forms.MenuItem
		Me.pnlImageFiles.SuspendLayout()
		Me.pnlConfigureSettings.SuspendLayout()
		Me.pnlLeftMenu.SuspendLayout()
		Me.pnlConvert.SuspendLayout()
		Me.pnlResize.SuspendLayout()
		Me.pnlRename.SuspendLayout()
		Me.pnlFilters.SuspendLayout()
		Me.pnlError.SuspendLayout()
		CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.StatusBarPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'pnlImageFiles
		'
		Me.pnlImageFiles.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.pnlImageFiles.BackColor = System.Drawing.SystemColors.Control
		Me.pnlImageFiles.BackgroundImage = CType(resources.GetObject("pnlImageFiles.BackgroundImage"), System.Drawing.Image)
		Me.pnlImageFiles.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.pnlImageFiles.Controls.Add(Me.lblImageFiles)
		Me.pnlImageFiles.Location = New System.Drawing.Point(-1, 8)
		Me.pnlImageFiles.Name = "pnlImageFiles"
		Me.pnlImageFiles.Size = New System.Drawing.Size(577, 17)
		Me.pnlImageFiles.TabIndex = 0
		'
		'lblImageFiles
		'
		Me.lblImageFiles.BackColor = System.Drawing.Color.Transparent
		Me.lblImageFiles.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblImageFiles.Location = New System.Drawing.Point(1, 0)
		Me.lblImageFiles.Name = "lblImageFiles"
		Me.lblImageFiles.Size = New System.Drawing.Size(88, 16)
		Me.lblImageFiles.TabIndex = 0
		Me.lblImageFiles.Text = "Image Files:"
		'
		'MainMenu
		'
		Me.MainMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuEdit, Me.mnuView, Me.mnuHelp})
		'
		'mnuFile
		'
		Me.mnuFile.Index = 0
		Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile_NewList, Me.mnuFile_OpenList, Me.mnuFile_Separator1, Me.mnuFile_SaveList, Me.mnuFile_SaveListAs, Me.mnuFile_Separator2, Me.mnuFile_AddFiles, Me.mnuFile_Separator3, Me.mnuFile_ProcessImages, Me.mnuFile_Separator4, Me.mnuFile_Exit})
		Me.mnuFile.Text = "&File"
		'
		'mnuFile_NewList
		'
		Me.mnuFile_NewList.Index = 0
		Me.mnuFile_NewList.Shortcut = System.Windows.Forms.Shortcut.CtrlN
		Me.mnuFile_NewList.Text = "&New List"
		'
		'mnuFile_OpenList
		'
		Me.mnuFile_OpenList.Index = 1
		Me.mnuFile_OpenList.Shortcut = System.Windows.Forms.Shortcut.CtrlO
		Me.mnuFile_OpenList.Text = "&Open List"
		'
		'mnuFile_Separator1
		'
		Me.mnuFile_Separator1.Index = 2
		Me.mnuFile_Separator1.Text = "-"
		'
		'mnuFile_SaveList
		'
		Me.mnuFile_SaveList.Enabled = False
		Me.mnuFile_SaveList.Index = 3
		Me.mnuFile_SaveList.Shortcut = System.Windows.Forms.Shortcut.CtrlS
		Me.mnuFile_SaveList.Text = "&Save List"
		'
		'mnuFile_SaveListAs
		'
		Me.mnuFile_SaveListAs.Index = 4
		Me.mnuFile_SaveListAs.Text = "&Save List As..."
		'
		'mnuFile_Separator2
		'
		Me.mnuFile_Separator2.Index = 5
		Me.mnuFile_Separator2.Text = "-"
		'
		'mnuFile_AddFiles
		'
		Me.mnuFile_AddFiles.Index = 6
		Me.mnuFile_AddFiles.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile_AddFiles_AddFiles, Me.mnuFile_AddFiles_AddDirectory, Me.mnuFile_AddFiles_Separator1, Me.mnuFile_AddFiles_FromClipboard})
		Me.mnuFile_AddFiles.Text = "&Add File(s)"
		'
		'mnuFile_AddFiles_AddFiles
		'
		Me.mnuFile_AddFiles_AddFiles.Index = 0
		Me.mnuFile_AddFiles_AddFiles.Text = "Add &File(s)"
		'
		'mnuFile_AddFiles_AddDirectory
		'
		Me.mnuFile_AddFiles_AddDirectory.Index = 1
		Me.mnuFile_AddFiles_AddDirectory.Text = "Add &Directory"
		'
		'mnuFile_AddFiles_Separator1
		'
		Me.mnuFile_AddFiles_Separator1.Index = 2
		Me.mnuFile_AddFiles_Separator1.Text = "-"
		'
		'mnuFile_AddFiles_FromClipboard
		'
		Me.mnuFile_AddFiles_FromClipboard.Index = 3
		Me.mnuFile_AddFiles_FromClipboard.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftV
		Me.mnuFile_AddFiles_FromClipboard.Text = "&From Clipboard"
		'
		'mnuFile_Separator3
		'
		Me.mnuFile_Separator3.Index = 7
		Me.mnuFile_Separator3.Text = "-"
		'
		'mnuFile_ProcessImages
		'
		Me.mnuFile_ProcessImages.Index = 8
		Me.mnuFile_ProcessImages.Shortcut = System.Windows.Forms.Shortcut.F5
		Me.mnuFile_ProcessImages.Text = "&Process Images"
		'
		'mnuFile_Separator4
		'
		Me.mnuFile_Separator4.Index = 9
		Me.mnuFile_Separator4.Text = "-"
		'
		'mnuFile_Exit
		'
		Me.mnuFile_Exit.Index = 10
		Me.mnuFile_Exit.Shortcut = System.Windows.Forms.Shortcut.AltF4
		Me.mnuFile_Exit.Text = "&Exit"
		'
		'mnuEdit
		'
		Me.mnuEdit.Index = 1
		Me.mnuEdit.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuEdit_RemoveItems, Me.mnuEdit_mnuFile_Separator1, Me.mnuEdit_SelectAll, Me.mnuEdit_InvertSelection, Me.mnuEdit_mnuFile_Separator2, Me.mnuEdit_Preferences})
		Me.mnuEdit.Text = "&Edit"
		'
		'mnuEdit_RemoveItems
		'
		Me.mnuEdit_RemoveItems.Index = 0
		Me.mnuEdit_RemoveItems.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuEdit_RemoveItems_RemoveItems, Me.mnuEdit_RemoveItems_ClearList})
		Me.mnuEdit_RemoveItems.Text = "&Remove Item(s)"
		'
		'mnuEdit_RemoveItems_RemoveItems
		'
		Me.mnuEdit_RemoveItems_RemoveItems.Index = 0
		Me.mnuEdit_RemoveItems_RemoveItems.Text = "&Remove Item(s)"
		'
		'mnuEdit_RemoveItems_ClearList
		'
		Me.mnuEdit_RemoveItems_ClearList.Index = 1
		Me.mnuEdit_RemoveItems_ClearList.Text = "&Clear List"
		'
		'mnuEdit_mnuFile_Separator1
		'
		Me.mnuEdit_mnuFile_Separator1.Index = 1
		Me.mnuEdit_mnuFile_Separator1.Text = "-"
		'
		'mnuEdit_SelectAll
		'
		Me.mnuEdit_SelectAll.Index = 2
		Me.mnuEdit_SelectAll.Shortcut = System.Windows.Forms.Shortcut.CtrlA
		Me.mnuEdit_SelectAll.Text = "&Select All"
		'
		'mnuEdit_InvertSelection
		'
		Me.mnuEdit_InvertSelection.Index = 3
		Me.mnuEdit_InvertSelection.Text = "&Invert Selection"
		'
		'mnuEdit_mnuFile_Separator2
		'
		Me.mnuEdit_mnuFile_Separator2.Index = 4
		Me.mnuEdit_mnuFile_Separator2.Text = "-"
		Me.mnuEdit_mnuFile_Separator2.Visible = False
		'
		'mnuEdit_Preferences
		'
		Me.mnuEdit_Preferences.Enabled = False
		Me.mnuEdit_Preferences.Index = 5
		Me.mnuEdit_Preferences.Text = "&Preferences"
		Me.mnuEdit_Preferences.Visible = False
		'
		'mnuView
		'
		Me.mnuView.Index = 2
		Me.mnuView.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuView_Preview, Me.mnuView_mnuFile_Separator1, Me.mnuView_FileProperties})
		Me.mnuView.Text = "&View"
		'
		'mnuView_Preview
		'
		Me.mnuView_Preview.Index = 0
		Me.mnuView_Preview.Shortcut = System.Windows.Forms.Shortcut.F11
		Me.mnuView_Preview.Text = "&Preview"
		'
		'mnuView_mnuFile_Separator1
		'
		Me.mnuView_mnuFile_Separator1.Index = 1
		Me.mnuView_mnuFile_Separator1.Text = "-"
		'
		'mnuView_FileProperties
		'
		Me.mnuView_FileProperties.Index = 2
		Me.mnuView_FileProperties.Text = "&File Properties"
		'
		'mnuHelp
		'
		Me.mnuHelp.Index = 3
		Me.mnuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHelp_HelpManual, Me.mnuHelp_TipsAndTricks, Me.mnuHelp_Separator1, Me.mnuHelp_HowToUseCommandLine, Me.mnuHelp_Separator2, Me.mnuHelp_Register, Me.mnuHelp_Separator3, Me.mnuHelp_CheckForUpdate, Me.mnuHelp_Separator4, Me.mnuHelp_About})
		Me.mnuHelp.Text = "&Help"
		'
		'mnuHelp_HelpManual
		'
		Me.mnuHelp_HelpManual.Index = 0
		Me.mnuHelp_HelpManual.Shortcut = System.Windows.Forms.Shortcut.F1
		Me.mnuHelp_HelpManual.Text = "Help &Manual"
		'
		'mnuHelp_TipsAndTricks
		'
		Me.mnuHelp_TipsAndTricks.Index = 1
		Me.mnuHelp_TipsAndTricks.Shortcut = System.Windows.Forms.Shortcut.F2
		Me.mnuHelp_TipsAndTricks.Text = "&Tips and Tricks"
		'
		'mnuHelp_Separator1
		'
		Me.mnuHelp_Separator1.Index = 2
		Me.mnuHelp_Separator1.Text = "-"
		'
		'mnuHelp_HowToUseCommandLine
		'
		Me.mnuHelp_HowToUseCommandLine.Index = 3
		Me.mnuHelp_HowToUseCommandLine.Text = "&How to use CommandLine"
		'
		'mnuHelp_Separator2
		'
		Me.mnuHelp_Separator2.Index = 4
		Me.mnuHelp_Separator2.Text = "-"
		'
		'mnuHelp_Register
		'
		Me.mnuHelp_Register.Index = 5
		Me.mnuHelp_Register.Text = "&Register"
		'
		'mnuHelp_Separator3
		'
		Me.mnuHelp_Separator3.Index = 6
		Me.mnuHelp_Separator3.Text = "-"
		'
		'mnuHelp_CheckForUpdate
		'
		Me.mnuHelp_CheckForUpdate.Index = 7
		Me.mnuHelp_CheckForUpdate.Text = "&Check for Update"
		'
		'mnuHelp_Separator4
		'
		Me.mnuHelp_Separator4.Index = 8
		Me.mnuHelp_Separator4.Text = "-"
		'
		'mnuHelp_About
		'
		Me.mnuHelp_About.Index = 9
		Me.mnuHelp_About.Text = "&About"
		'
		'lvwImages
		'
		Me.lvwImages.Alignment = System.Windows.Forms.ListViewAlignment.Default
		Me.lvwImages.AllowDrop = True
		Me.lvwImages.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lvwImages.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clmFilename, Me.clmUseSetting, Me.clmDimensions, Me.clmSize, Me.clmType, Me.clmDateModified, Me.clmFilepath})
		Me.lvwImages.ContextMenu = Me.ListContextMenu
		Me.lvwImages.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lvwImages.FullRowSelect = True
		Me.lvwImages.GridLines = True
		Me.lvwImages.HideSelection = False
		Me.lvwImages.Location = New System.Drawing.Point(8, 32)
		Me.lvwImages.Name = "lvwImages"
		Me.lvwImages.Size = New System.Drawing.Size(504, 186)
		Me.lvwImages.SmallImageList = Me.ImageList
		Me.lvwImages.TabIndex = 1
		Me.lvwImages.View = System.Windows.Forms.View.Details
		'
		'clmFilename
		'
		Me.clmFilename.Text = "Filename"
		Me.clmFilename.Width = 207
		'
		'clmUseSetting
		'
		Me.clmUseSetting.Text = "Setting"
		Me.clmUseSetting.Width = 73
		'
		'clmDimensions
		'
		Me.clmDimensions.Text = "Dimensions"
		Me.clmDimensions.Width = 91
		'
		'clmSize
		'
		Me.clmSize.Text = "Size"
		Me.clmSize.Width = 73
		'
		'clmType
		'
		Me.clmType.Text = "Type"
		Me.clmType.Width = 56
		'
		'clmDateModified
		'
		Me.clmDateModified.Text = "Date Modified"
		Me.clmDateModified.Width = 157
		'
		'clmFilepath
		'
		Me.clmFilepath.Text = "Filepath"
		Me.clmFilepath.Width = 0
		'
		'ListContextMenu
		'
		Me.ListContextMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuListContextMenu_RemoveItems, Me.mnuListContextMenu_Separator1, Me.mnuListContextMenu_UseSetting, Me.mnuListContextMenu_Separator2, Me.mnuListContextMenu_Preview, Me.mnuListContextMenu_FileProperties})
		'
		'mnuListContextMenu_RemoveItems
		'
		Me.mnuListContextMenu_RemoveItems.Index = 0
		Me.mnuListContextMenu_RemoveItems.Shortcut = System.Windows.Forms.Shortcut.Del
		Me.mnuListContextMenu_RemoveItems.Text = "&Remove Item(s)"
		'
		'mnuListContextMenu_Separator1
		'
		Me.mnuListContextMenu_Separator1.Index = 1
		Me.mnuListContextMenu_Separator1.Text = "-"
		'
		'mnuListContextMenu_UseSetting
		'
		Me.mnuListContextMenu_UseSetting.Index = 2
		Me.mnuListContextMenu_UseSetting.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuListContextMenu_UseSetting_Default, Me.mnuListContextMenu_UseSetting_Custom})
		Me.mnuListContextMenu_UseSetting.Text = "&Use Setting"
		'
		'mnuListContextMenu_UseSetting_Default
		'
		Me.mnuListContextMenu_UseSetting_Default.Index = 0
		Me.mnuListContextMenu_UseSetting_Default.Text = "&Default"
		'
		'mnuListContextMenu_UseSetting_Custom
		'
		Me.mnuListContextMenu_UseSetting_Custom.Index = 1
		Me.mnuListContextMenu_UseSetting_Custom.Text = "&Custom"
		'
		'mnuListContextMenu_Separator2
		'
		Me.mnuListContextMenu_Separator2.Index = 3
		Me.mnuListContextMenu_Separator2.Text = "-"
		'
		'mnuListContextMenu_Preview
		'
		Me.mnuListContextMenu_Preview.Index = 4
		Me.mnuListContextMenu_Preview.Shortcut = System.Windows.Forms.Shortcut.F11
		Me.mnuListContextMenu_Preview.Text = "&Preview"
		'
		'mnuListContextMenu_FileProperties
		'
		Me.mnuListContextMenu_FileProperties.Index = 5
		Me.mnuListContextMenu_FileProperties.Text = "&File Properties"
		'
		'ImageList
		'
		Me.ImageList.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
		Me.ImageList.ImageSize = New System.Drawing.Size(48, 48)
		Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
		'
		'pnlConfigureSettings
		'
		Me.pnlConfigureSettings.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.pnlConfigureSettings.BackColor = System.Drawing.SystemColors.Control
		Me.pnlConfigureSettings.BackgroundImage = CType(resources.GetObject("pnlConfigureSettings.BackgroundImage"), System.Drawing.Image)
		Me.pnlConfigureSettings.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.pnlConfigureSettings.Controls.Add(Me.pnlModusIndicator)
		Me.pnlConfigureSettings.Controls.Add(Me.lblConfigureSettings)
		Me.pnlConfigureSettings.Location = New System.Drawing.Point(-1, 249)
		Me.pnlConfigureSettings.Name = "pnlConfigureSettings"
		Me.pnlConfigureSettings.Size = New System.Drawing.Size(585, 17)
		Me.pnlConfigureSettings.TabIndex = 2
		'
		'pnlModusIndicator
		'
		Me.pnlModusIndicator.Anchor = System.Windows.Forms.AnchorStyles.Right
		Me.pnlModusIndicator.BackColor = System.Drawing.Color.LightGray
		Me.pnlModusIndicator.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.pnlModusIndicator.Location = New System.Drawing.Point(555, 3)
		Me.pnlModusIndicator.Name = "pnlModusIndicator"
		Me.pnlModusIndicator.Size = New System.Drawing.Size(9, 9)
		Me.pnlModusIndicator.TabIndex = 1
		'
		'lblConfigureSettings
		'
		Me.lblConfigureSettings.BackColor = System.Drawing.Color.Transparent
		Me.lblConfigureSettings.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblConfigureSettings.Location = New System.Drawing.Point(1, 0)
		Me.lblConfigureSettings.Name = "lblConfigureSettings"
		Me.lblConfigureSettings.Size = New System.Drawing.Size(191, 16)
		Me.lblConfigureSettings.TabIndex = 0
		Me.lblConfigureSettings.Text = "Unable to display settings!"
		'
		'lblUseSetting
		'
		Me.lblUseSetting.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.lblUseSetting.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblUseSetting.Location = New System.Drawing.Point(6, 226)
		Me.lblUseSetting.Name = "lblUseSetting"
		Me.lblUseSetting.Size = New System.Drawing.Size(202, 16)
		Me.lblUseSetting.TabIndex = 3
		Me.lblUseSetting.Text = "Setting for selected image(s):"
		'
		'optDefault
		'
		Me.optDefault.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.optDefault.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optDefault.Location = New System.Drawing.Point(224, 223)
		Me.optDefault.Name = "optDefault"
		Me.optDefault.Size = New System.Drawing.Size(64, 24)
		Me.optDefault.TabIndex = 4
		Me.optDefault.Text = "Default"
		'
		'optCustom
		'
		Me.optCustom.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.optCustom.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optCustom.Location = New System.Drawing.Point(304, 223)
		Me.optCustom.Name = "optCustom"
		Me.optCustom.Size = New System.Drawing.Size(160, 24)
		Me.optCustom.TabIndex = 5
		Me.optCustom.Text = "Define Custom Settings"
		'
		'pnlLeftMenu
		'
		Me.pnlLeftMenu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.pnlLeftMenu.BackColor = System.Drawing.Color.Gray
		Me.pnlLeftMenu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.pnlLeftMenu.Controls.Add(Me.cmdFilters)
		Me.pnlLeftMenu.Controls.Add(Me.cmdRename)
		Me.pnlLeftMenu.Controls.Add(Me.cmdResize)
		Me.pnlLeftMenu.Controls.Add(Me.cmdConvert)
		Me.pnlLeftMenu.Location = New System.Drawing.Point(-1, 265)
		Me.pnlLeftMenu.Name = "pnlLeftMenu"
		Me.pnlLeftMenu.Size = New System.Drawing.Size(128, 169)
		Me.pnlLeftMenu.TabIndex = 6
		'
		'cmdFilters
		'
		Me.cmdFilters.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmdFilters.Image = CType(resources.GetObject("cmdFilters.Image"), System.Drawing.Image)
		Me.cmdFilters.Location = New System.Drawing.Point(6, 63)
		Me.cmdFilters.Name = "cmdFilters"
		Me.cmdFilters.Size = New System.Drawing.Size(114, 22)
		Me.cmdFilters.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.cmdFilters.TabIndex = 3
		Me.cmdFilters.TabStop = False
		'
		'cmdRename
		'
		Me.cmdRename.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmdRename.Image = CType(resources.GetObject("cmdRename.Image"), System.Drawing.Image)
		Me.cmdRename.Location = New System.Drawing.Point(6, 91)
		Me.cmdRename.Name = "cmdRename"
		Me.cmdRename.Size = New System.Drawing.Size(114, 22)
		Me.cmdRename.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.cmdRename.TabIndex = 2
		Me.cmdRename.TabStop = False
		'
		'cmdResize
		'
		Me.cmdResize.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmdResize.Image = CType(resources.GetObject("cmdResize.Image"), System.Drawing.Image)
		Me.cmdResize.Location = New System.Drawing.Point(6, 35)
		Me.cmdResize.Name = "cmdResize"
		Me.cmdResize.Size = New System.Drawing.Size(114, 22)
		Me.cmdResize.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.cmdResize.TabIndex = 1
		Me.cmdResize.TabStop = False
		'
		'cmdConvert
		'
		Me.cmdConvert.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cmdConvert.Image = CType(resources.GetObject("cmdConvert.Image"), System.Drawing.Image)
		Me.cmdConvert.Location = New System.Drawing.Point(6, 7)
		Me.cmdConvert.Name = "cmdConvert"
		Me.cmdConvert.Size = New System.Drawing.Size(114, 22)
		Me.cmdConvert.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.cmdConvert.TabIndex = 0
		Me.cmdConvert.TabStop = False
		'
		'BottomLine
		'
		Me.BottomLine.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.BottomLine.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.BottomLine.Location = New System.Drawing.Point(0, 433)
		Me.BottomLine.Name = "BottomLine"
		Me.BottomLine.Size = New System.Drawing.Size(624, 1)
		Me.BottomLine.TabIndex = 8
		'
		'pnlConvert
		'
		Me.pnlConvert.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.pnlConvert.BackColor = System.Drawing.SystemColors.Control
		Me.pnlConvert.Controls.Add(Me.chkObtainConvertSettingsFromDefaults)
		Me.pnlConvert.Controls.Add(Me.lblDefaultConvertSettingsWarning)
		Me.pnlConvert.Controls.Add(Me.cmdConvertSettings)
		Me.pnlConvert.Controls.Add(Me.cmbOutputFormat)
		Me.pnlConvert.Controls.Add(Me.lblOutputFormat)
		Me.pnlConvert.Controls.Add(Me.chkConvertImage)
		Me.pnlConvert.Location = New System.Drawing.Point(127, 266)
		Me.pnlConvert.Name = "pnlConvert"
		Me.pnlConvert.Size = New System.Drawing.Size(441, 168)
		Me.pnlConvert.TabIndex = 12
		Me.pnlConvert.Visible = False
		'
		'chkObtainConvertSettingsFromDefaults
		'
		Me.chkObtainConvertSettingsFromDefaults.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.chkObtainConvertSettingsFromDefaults.Location = New System.Drawing.Point(8, 143)
		Me.chkObtainConvertSettingsFromDefaults.Name = "chkObtainConvertSettingsFromDefaults"
		Me.chkObtainConvertSettingsFromDefaults.Size = New System.Drawing.Size(296, 24)
		Me.chkObtainConvertSettingsFromDefaults.TabIndex = 4
		Me.chkObtainConvertSettingsFromDefaults.Text = "Obtain from Default Settings..."
		Me.chkObtainConvertSettingsFromDefaults.Visible = False
		'
		'lblDefaultConvertSettingsWarning
		'
		Me.lblDefaultConvertSettingsWarning.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lblDefaultConvertSettingsWarning.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDefaultConvertSettingsWarning.Location = New System.Drawing.Point(8, 147)
		Me.lblDefaultConvertSettingsWarning.Name = "lblDefaultConvertSettingsWarning"
		Me.lblDefaultConvertSettingsWarning.Size = New System.Drawing.Size(424, 16)
		Me.lblDefaultConvertSettingsWarning.TabIndex = 5
		Me.lblDefaultConvertSettingsWarning.Text = "These settings will be applied to all images that use the ""Default"" setting."
		Me.lblDefaultConvertSettingsWarning.Visible = False
		'
		'cmdConvertSettings
		'
		Me.cmdConvertSettings.Enabled = False
		Me.cmdConvertSettings.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdConvertSettings.Location = New System.Drawing.Point(278, 27)
		Me.cmdConvertSettings.Name = "cmdConvertSettings"
		Me.cmdConvertSettings.Size = New System.Drawing.Size(72, 25)
		Me.cmdConvertSettings.TabIndex = 3
		Me.cmdConvertSettings.Text = "&Settings"
		'
		'cmbOutputFormat
		'
		Me.cmbOutputFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbOutputFormat.Enabled = False
		Me.cmbOutputFormat.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbOutputFormat.Items.AddRange(New Object() {"BMP", "JPG", "GIF", "TIFF", "PNG"})
		Me.cmbOutputFormat.Location = New System.Drawing.Point(128, 29)
		Me.cmbOutputFormat.Name = "cmbOutputFormat"
		Me.cmbOutputFormat.Size = New System.Drawing.Size(136, 21)
		Me.cmbOutputFormat.TabIndex = 2
		'
		'lblOutputFormat
		'
		Me.lblOutputFormat.Enabled = False
		Me.lblOutputFormat.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOutputFormat.Location = New System.Drawing.Point(24, 32)
		Me.lblOutputFormat.Name = "lblOutputFormat"
		Me.lblOutputFormat.Size = New System.Drawing.Size(96, 16)
		Me.lblOutputFormat.TabIndex = 1
		Me.lblOutputFormat.Text = "Output Format:"
		'
		'chkConvertImage
		'
		Me.chkConvertImage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.chkConvertImage.Location = New System.Drawing.Point(8, 2)
		Me.chkConvertImage.Name = "chkConvertImage"
		Me.chkConvertImage.Size = New System.Drawing.Size(424, 24)
		Me.chkConvertImage.TabIndex = 0
		Me.chkConvertImage.Text = "Convert Image"
		'
		'cmdAdd
		'
		Me.cmdAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdAdd.Image = CType(resources.GetObject("cmdAdd.Image"), System.Drawing.Image)
		Me.cmdAdd.Location = New System.Drawing.Point(520, 32)
		Me.cmdAdd.Name = "cmdAdd"
		Me.cmdAdd.Size = New System.Drawing.Size(42, 38)
		Me.cmdAdd.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.cmdAdd.TabIndex = 13
		Me.cmdAdd.TabStop = False
		Me.ToolTip.SetToolTip(Me.cmdAdd, "Add File(s)")
		'
		'cmdDel
		'
		Me.cmdDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdDel.Image = CType(resources.GetObject("cmdDel.Image"), System.Drawing.Image)
		Me.cmdDel.Location = New System.Drawing.Point(520, 70)
		Me.cmdDel.Name = "cmdDel"
		Me.cmdDel.Size = New System.Drawing.Size(42, 38)
		Me.cmdDel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.cmdDel.TabIndex = 14
		Me.cmdDel.TabStop = False
		Me.ToolTip.SetToolTip(Me.cmdDel, "Remove Item(s) - Right click for options")
		'
		'RemoveContextMenu
		'
		Me.RemoveContextMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.RemoveContextMenu_RemoveItems, Me.RemoveContextMenu_ClearList})
		'
		'RemoveContextMenu_RemoveItems
		'
		Me.RemoveContextMenu_RemoveItems.DefaultItem = True
		Me.RemoveContextMenu_RemoveItems.Index = 0
		Me.RemoveContextMenu_RemoveItems.Text = "&Remove Item(s)"
		'
		'RemoveContextMenu_ClearList
		'
		Me.RemoveContextMenu_ClearList.Index = 1
		Me.RemoveContextMenu_ClearList.Text = "&Clear List"
		'
		'cmdPreview
		'
		Me.cmdPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdPreview.Image = CType(resources.GetObject("cmdPreview.Image"), System.Drawing.Image)
		Me.cmdPreview.Location = New System.Drawing.Point(520, 108)
		Me.cmdPreview.Name = "cmdPreview"
		Me.cmdPreview.Size = New System.Drawing.Size(42, 38)
		Me.cmdPreview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.cmdPreview.TabIndex = 15
		Me.cmdPreview.TabStop = False
		Me.ToolTip.SetToolTip(Me.cmdPreview, "Preview")
		'
		'cmdInfo
		'
		Me.cmdInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdInfo.Image = CType(resources.GetObject("cmdInfo.Image"), System.Drawing.Image)
		Me.cmdInfo.Location = New System.Drawing.Point(520, 146)
		Me.cmdInfo.Name = "cmdInfo"
		Me.cmdInfo.Size = New System.Drawing.Size(42, 38)
		Me.cmdInfo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.cmdInfo.TabIndex = 16
		Me.cmdInfo.TabStop = False
		Me.ToolTip.SetToolTip(Me.cmdInfo, "File Properties")
		'
		'chkResizeImage
		'
		Me.chkResizeImage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.chkResizeImage.BackColor = System.Drawing.Color.Transparent
		Me.chkResizeImage.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkResizeImage.Location = New System.Drawing.Point(8, 2)
		Me.chkResizeImage.Name = "chkResizeImage"
		Me.chkResizeImage.Size = New System.Drawing.Size(376, 24)
		Me.chkResizeImage.TabIndex = 0
		Me.chkResizeImage.Text = "Resize Image"
		'
		'pnlResize
		'
		Me.pnlResize.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.pnlResize.BackColor = System.Drawing.SystemColors.Control
		Me.pnlResize.Controls.Add(Me.lnkSelectPredefinedSize)
		Me.pnlResize.Controls.Add(Me.lblContrainProportionsNotice)
		Me.pnlResize.Controls.Add(Me.optDefineHeightOnly)
		Me.pnlResize.Controls.Add(Me.optDefineWidthOnly)
		Me.pnlResize.Controls.Add(Me.chkObtainResizeSettingsFromDefaults)
		Me.pnlResize.Controls.Add(Me.lblDefaultResizeSettingsWarning)
		Me.pnlResize.Controls.Add(Me.cmdResizeSettings)
		Me.pnlResize.Controls.Add(Me.lblUnits)
		Me.pnlResize.Controls.Add(Me.lblHeight)
		Me.pnlResize.Controls.Add(Me.cmbUnits)
		Me.pnlResize.Controls.Add(Me.txtHeight)
		Me.pnlResize.Controls.Add(Me.txtWidth)
		Me.pnlResize.Controls.Add(Me.lblWidth)
		Me.pnlResize.Controls.Add(Me.chkResizeImage)
		Me.pnlResize.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.pnlResize.Location = New System.Drawing.Point(127, 266)
		Me.pnlResize.Name = "pnlResize"
		Me.pnlResize.Size = New System.Drawing.Size(441, 168)
		Me.pnlResize.TabIndex = 18
		Me.pnlResize.Visible = False
		'
		'lnkSelectPredefinedSize
		'
		Me.lnkSelectPredefinedSize.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lnkSelectPredefinedSize.LinkColor = System.Drawing.Color.Navy
		Me.lnkSelectPredefinedSize.Location = New System.Drawing.Point(184, 32)
		Me.lnkSelectPredefinedSize.Name = "lnkSelectPredefinedSize"
		Me.lnkSelectPredefinedSize.Size = New System.Drawing.Size(136, 16)
		Me.lnkSelectPredefinedSize.TabIndex = 26
		Me.lnkSelectPredefinedSize.TabStop = True
		Me.lnkSelectPredefinedSize.Text = "Select Predefined Size"
		'
		'lblContrainProportionsNotice
		'
		Me.lblContrainProportionsNotice.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblContrainProportionsNotice.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
		Me.lblContrainProportionsNotice.Location = New System.Drawing.Point(152, 60)
		Me.lblContrainProportionsNotice.Name = "lblContrainProportionsNotice"
		Me.lblContrainProportionsNotice.Size = New System.Drawing.Size(264, 16)
		Me.lblContrainProportionsNotice.TabIndex = 25
		Me.lblContrainProportionsNotice.Text = "The ? will be determined automatically."
		Me.lblContrainProportionsNotice.Visible = False
		'
		'optDefineHeightOnly
		'
		Me.optDefineHeightOnly.Enabled = False
		Me.optDefineHeightOnly.Location = New System.Drawing.Point(128, 87)
		Me.optDefineHeightOnly.Name = "optDefineHeightOnly"
		Me.optDefineHeightOnly.Size = New System.Drawing.Size(16, 16)
		Me.optDefineHeightOnly.TabIndex = 23
		'
		'optDefineWidthOnly
		'
		Me.optDefineWidthOnly.Enabled = False
		Me.optDefineWidthOnly.Location = New System.Drawing.Point(128, 56)
		Me.optDefineWidthOnly.Name = "optDefineWidthOnly"
		Me.optDefineWidthOnly.Size = New System.Drawing.Size(16, 24)
		Me.optDefineWidthOnly.TabIndex = 22
		'
		'chkObtainResizeSettingsFromDefaults
		'
		Me.chkObtainResizeSettingsFromDefaults.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.chkObtainResizeSettingsFromDefaults.BackColor = System.Drawing.Color.Transparent
		Me.chkObtainResizeSettingsFromDefaults.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkObtainResizeSettingsFromDefaults.Location = New System.Drawing.Point(8, 143)
		Me.chkObtainResizeSettingsFromDefaults.Name = "chkObtainResizeSettingsFromDefaults"
		Me.chkObtainResizeSettingsFromDefaults.Size = New System.Drawing.Size(296, 24)
		Me.chkObtainResizeSettingsFromDefaults.TabIndex = 4
		Me.chkObtainResizeSettingsFromDefaults.Text = "Obtain from Default Settings..."
		Me.chkObtainResizeSettingsFromDefaults.Visible = False
		'
		'lblDefaultResizeSettingsWarning
		'
		Me.lblDefaultResizeSettingsWarning.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lblDefaultResizeSettingsWarning.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDefaultResizeSettingsWarning.Location = New System.Drawing.Point(8, 147)
		Me.lblDefaultResizeSettingsWarning.Name = "lblDefaultResizeSettingsWarning"
		Me.lblDefaultResizeSettingsWarning.Size = New System.Drawing.Size(424, 16)
		Me.lblDefaultResizeSettingsWarning.TabIndex = 21
		Me.lblDefaultResizeSettingsWarning.Text = "These settings will be applied to all images that use the ""Default"" setting."
		Me.lblDefaultResizeSettingsWarning.Visible = False
		'
		'cmdResizeSettings
		'
		Me.cmdResizeSettings.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdResizeSettings.Enabled = False
		Me.cmdResizeSettings.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdResizeSettings.Location = New System.Drawing.Point(360, 8)
		Me.cmdResizeSettings.Name = "cmdResizeSettings"
		Me.cmdResizeSettings.Size = New System.Drawing.Size(72, 24)
		Me.cmdResizeSettings.TabIndex = 12
		Me.cmdResizeSettings.Text = "&Settings"
		'
		'lblUnits
		'
		Me.lblUnits.Enabled = False
		Me.lblUnits.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblUnits.Location = New System.Drawing.Point(24, 32)
		Me.lblUnits.Name = "lblUnits"
		Me.lblUnits.Size = New System.Drawing.Size(48, 16)
		Me.lblUnits.TabIndex = 11
		Me.lblUnits.Text = "Units:"
		'
		'lblHeight
		'
		Me.lblHeight.Enabled = False
		Me.lblHeight.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblHeight.Location = New System.Drawing.Point(24, 86)
		Me.lblHeight.Name = "lblHeight"
		Me.lblHeight.Size = New System.Drawing.Size(48, 16)
		Me.lblHeight.TabIndex = 10
		Me.lblHeight.Text = "Height:"
		'
		'cmbUnits
		'
		Me.cmbUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbUnits.Enabled = False
		Me.cmbUnits.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbUnits.Items.AddRange(New Object() {"Pixels", "Percent", "Centimeters", "Millimeters", "Inches"})
		Me.cmbUnits.Location = New System.Drawing.Point(80, 29)
		Me.cmbUnits.Name = "cmbUnits"
		Me.cmbUnits.Size = New System.Drawing.Size(96, 21)
		Me.cmbUnits.TabIndex = 9
		'
		'txtHeight
		'
		Me.txtHeight.Enabled = False
		Me.txtHeight.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtHeight.Location = New System.Drawing.Point(80, 83)
		Me.txtHeight.Name = "txtHeight"
		Me.txtHeight.Size = New System.Drawing.Size(40, 21)
		Me.txtHeight.TabIndex = 8
		Me.txtHeight.Text = ""
		'
		'txtWidth
		'
		Me.txtWidth.Enabled = False
		Me.txtWidth.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtWidth.Location = New System.Drawing.Point(80, 56)
		Me.txtWidth.Name = "txtWidth"
		Me.txtWidth.Size = New System.Drawing.Size(40, 21)
		Me.txtWidth.TabIndex = 7
		Me.txtWidth.Text = ""
		'
		'lblWidth
		'
		Me.lblWidth.Enabled = False
		Me.lblWidth.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblWidth.Location = New System.Drawing.Point(24, 59)
		Me.lblWidth.Name = "lblWidth"
		Me.lblWidth.Size = New System.Drawing.Size(48, 16)
		Me.lblWidth.TabIndex = 5
		Me.lblWidth.Text = "Width:"
		'
		'pnlRename
		'
		Me.pnlRename.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.pnlRename.BackColor = System.Drawing.SystemColors.Control
		Me.pnlRename.Controls.Add(Me.cmdChooseLocation)
		Me.pnlRename.Controls.Add(Me.chkObtainRenameSettingsFromDefaults)
		Me.pnlRename.Controls.Add(Me.lblDefaultRenameSettingsWarning)
		Me.pnlRename.Controls.Add(Me.hlpRename)
		Me.pnlRename.Controls.Add(Me.lblFilename)
		Me.pnlRename.Controls.Add(Me.txtFilename)
		Me.pnlRename.Controls.Add(Me.txtLocation)
		Me.pnlRename.Controls.Add(Me.lblLocation)
		Me.pnlRename.Controls.Add(Me.chkOverwriteExistingImage)
		Me.pnlRename.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.pnlRename.Location = New System.Drawing.Point(127, 266)
		Me.pnlRename.Name = "pnlRename"
		Me.pnlRename.Size = New System.Drawing.Size(441, 168)
		Me.pnlRename.TabIndex = 19
		Me.pnlRename.Visible = False
		'
		'cmdChooseLocation
		'
		Me.cmdChooseLocation.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdChooseLocation.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdChooseLocation.Location = New System.Drawing.Point(400, 29)
		Me.cmdChooseLocation.Name = "cmdChooseLocation"
		Me.cmdChooseLocation.Size = New System.Drawing.Size(32, 21)
		Me.cmdChooseLocation.TabIndex = 22
		Me.cmdChooseLocation.Text = "..."
		'
		'chkObtainRenameSettingsFromDefaults
		'
		Me.chkObtainRenameSettingsFromDefaults.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.chkObtainRenameSettingsFromDefaults.BackColor = System.Drawing.Color.Transparent
		Me.chkObtainRenameSettingsFromDefaults.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkObtainRenameSettingsFromDefaults.Location = New System.Drawing.Point(8, 143)
		Me.chkObtainRenameSettingsFromDefaults.Name = "chkObtainRenameSettingsFromDefaults"
		Me.chkObtainRenameSettingsFromDefaults.Size = New System.Drawing.Size(296, 24)
		Me.chkObtainRenameSettingsFromDefaults.TabIndex = 4
		Me.chkObtainRenameSettingsFromDefaults.Text = "Obtain from Default Settings..."
		Me.chkObtainRenameSettingsFromDefaults.Visible = False
		'
		'lblDefaultRenameSettingsWarning
		'
		Me.lblDefaultRenameSettingsWarning.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lblDefaultRenameSettingsWarning.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDefaultRenameSettingsWarning.Location = New System.Drawing.Point(8, 147)
		Me.lblDefaultRenameSettingsWarning.Name = "lblDefaultRenameSettingsWarning"
		Me.lblDefaultRenameSettingsWarning.Size = New System.Drawing.Size(424, 16)
		Me.lblDefaultRenameSettingsWarning.TabIndex = 21
		Me.lblDefaultRenameSettingsWarning.Text = "These settings will be applied to all images that use the ""Default"" setting."
		Me.lblDefaultRenameSettingsWarning.Visible = False
		'
		'hlpRename
		'
		Me.hlpRename.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.hlpRename.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.hlpRename.Location = New System.Drawing.Point(396, 8)
		Me.hlpRename.Name = "hlpRename"
		Me.hlpRename.Size = New System.Drawing.Size(40, 16)
		Me.hlpRename.TabIndex = 16
		Me.hlpRename.TabStop = True
		Me.hlpRename.Text = "Help!"
		'
		'lblFilename
		'
		Me.lblFilename.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblFilename.Location = New System.Drawing.Point(24, 59)
		Me.lblFilename.Name = "lblFilename"
		Me.lblFilename.Size = New System.Drawing.Size(64, 16)
		Me.lblFilename.TabIndex = 15
		Me.lblFilename.Text = "Filename:"
		'
		'txtFilename
		'
		Me.txtFilename.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtFilename.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtFilename.Location = New System.Drawing.Point(96, 56)
		Me.txtFilename.Name = "txtFilename"
		Me.txtFilename.Size = New System.Drawing.Size(336, 21)
		Me.txtFilename.TabIndex = 14
		Me.txtFilename.Text = ""
		'
		'txtLocation
		'
		Me.txtLocation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtLocation.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLocation.Location = New System.Drawing.Point(96, 29)
		Me.txtLocation.Name = "txtLocation"
		Me.txtLocation.Size = New System.Drawing.Size(296, 21)
		Me.txtLocation.TabIndex = 12
		Me.txtLocation.Text = ""
		'
		'lblLocation
		'
		Me.lblLocation.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLocation.Location = New System.Drawing.Point(24, 32)
		Me.lblLocation.Name = "lblLocation"
		Me.lblLocation.Size = New System.Drawing.Size(64, 16)
		Me.lblLocation.TabIndex = 11
		Me.lblLocation.Text = "Location:"
		'
		'chkOverwriteExistingImage
		'
		Me.chkOverwriteExistingImage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.chkOverwriteExistingImage.BackColor = System.Drawing.Color.Transparent
		Me.chkOverwriteExistingImage.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkOverwriteExistingImage.ForeColor = System.Drawing.SystemColors.WindowText
		Me.chkOverwriteExistingImage.Location = New System.Drawing.Point(8, 2)
		Me.chkOverwriteExistingImage.Name = "chkOverwriteExistingImage"
		Me.chkOverwriteExistingImage.Size = New System.Drawing.Size(376, 24)
		Me.chkOverwriteExistingImage.TabIndex = 0
		Me.chkOverwriteExistingImage.Text = "Overwrite Existing Image"
		'
		'pnlFilters
		'
		Me.pnlFilters.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.pnlFilters.BackColor = System.Drawing.SystemColors.Control
		Me.pnlFilters.Controls.Add(Me.cmdFilterInfo)
		Me.pnlFilters.Controls.Add(Me.cmdFilterSettings)
		Me.pnlFilters.Controls.Add(Me.lstFilters)
		Me.pnlFilters.Controls.Add(Me.hlpFilters)
		Me.pnlFilters.Controls.Add(Me.lblFiltersHelp)
		Me.pnlFilters.Controls.Add(Me.chkObtainFilterSettingsFromDefaults)
		Me.pnlFilters.Controls.Add(Me.lblDefaultFilterSettingsWarning)
		Me.pnlFilters.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.pnlFilters.Location = New System.Drawing.Point(127, 266)
		Me.pnlFilters.Name = "pnlFilters"
		Me.pnlFilters.Size = New System.Drawing.Size(441, 168)
		Me.pnlFilters.TabIndex = 20
		Me.pnlFilters.Visible = False
		'
		'cmdFilterInfo
		'
		Me.cmdFilterInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdFilterInfo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdFilterInfo.Location = New System.Drawing.Point(280, 112)
		Me.cmdFilterInfo.Name = "cmdFilterInfo"
		Me.cmdFilterInfo.Size = New System.Drawing.Size(72, 24)
		Me.cmdFilterInfo.TabIndex = 19
		Me.cmdFilterInfo.Text = "&Info..."
		'
		'cmdFilterSettings
		'
		Me.cmdFilterSettings.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdFilterSettings.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdFilterSettings.Location = New System.Drawing.Point(360, 112)
		Me.cmdFilterSettings.Name = "cmdFilterSettings"
		Me.cmdFilterSettings.Size = New System.Drawing.Size(72, 24)
		Me.cmdFilterSettings.TabIndex = 18
		Me.cmdFilterSettings.Text = "&Settings"
		'
		'lstFilters
		'
		Me.lstFilters.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lstFilters.CheckOnClick = True
		Me.lstFilters.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstFilters.Location = New System.Drawing.Point(8, 29)
		Me.lstFilters.Name = "lstFilters"
		Me.lstFilters.Size = New System.Drawing.Size(424, 76)
		Me.lstFilters.TabIndex = 17
		'
		'hlpFilters
		'
		Me.hlpFilters.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.hlpFilters.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.hlpFilters.Location = New System.Drawing.Point(396, 8)
		Me.hlpFilters.Name = "hlpFilters"
		Me.hlpFilters.Size = New System.Drawing.Size(40, 16)
		Me.hlpFilters.TabIndex = 16
		Me.hlpFilters.TabStop = True
		Me.hlpFilters.Text = "Help!"
		'
		'lblFiltersHelp
		'
		Me.lblFiltersHelp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lblFiltersHelp.BackColor = System.Drawing.Color.Transparent
		Me.lblFiltersHelp.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblFiltersHelp.Location = New System.Drawing.Point(8, 8)
		Me.lblFiltersHelp.Name = "lblFiltersHelp"
		Me.lblFiltersHelp.Size = New System.Drawing.Size(248, 16)
		Me.lblFiltersHelp.TabIndex = 11
		Me.lblFiltersHelp.Text = "Check the filters you would like to apply..."
		'
		'chkObtainFilterSettingsFromDefaults
		'
		Me.chkObtainFilterSettingsFromDefaults.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.chkObtainFilterSettingsFromDefaults.BackColor = System.Drawing.Color.Transparent
		Me.chkObtainFilterSettingsFromDefaults.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkObtainFilterSettingsFromDefaults.Location = New System.Drawing.Point(8, 143)
		Me.chkObtainFilterSettingsFromDefaults.Name = "chkObtainFilterSettingsFromDefaults"
		Me.chkObtainFilterSettingsFromDefaults.Size = New System.Drawing.Size(296, 24)
		Me.chkObtainFilterSettingsFromDefaults.TabIndex = 4
		Me.chkObtainFilterSettingsFromDefaults.Text = "Obtain from Default Settings..."
		Me.chkObtainFilterSettingsFromDefaults.Visible = False
		'
		'lblDefaultFilterSettingsWarning
		'
		Me.lblDefaultFilterSettingsWarning.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lblDefaultFilterSettingsWarning.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDefaultFilterSettingsWarning.Location = New System.Drawing.Point(8, 147)
		Me.lblDefaultFilterSettingsWarning.Name = "lblDefaultFilterSettingsWarning"
		Me.lblDefaultFilterSettingsWarning.Size = New System.Drawing.Size(424, 16)
		Me.lblDefaultFilterSettingsWarning.TabIndex = 20
		Me.lblDefaultFilterSettingsWarning.Text = "These settings will be applied to all images that use the ""Default"" setting."
		Me.lblDefaultFilterSettingsWarning.Visible = False
		'
		'pnlError
		'
		Me.pnlError.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.pnlError.BackColor = System.Drawing.SystemColors.Control
		Me.pnlError.Controls.Add(Me.lblEmptyListWarning)
		Me.pnlError.Controls.Add(Me.lblErrorText)
		Me.pnlError.Location = New System.Drawing.Point(127, 266)
		Me.pnlError.Name = "pnlError"
		Me.pnlError.Size = New System.Drawing.Size(441, 168)
		Me.pnlError.TabIndex = 21
		'
		'lblEmptyListWarning
		'
		Me.lblEmptyListWarning.BackColor = System.Drawing.SystemColors.Control
		Me.lblEmptyListWarning.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblEmptyListWarning.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
		Me.lblEmptyListWarning.Location = New System.Drawing.Point(8, 8)
		Me.lblEmptyListWarning.Name = "lblEmptyListWarning"
		Me.lblEmptyListWarning.Size = New System.Drawing.Size(424, 152)
		Me.lblEmptyListWarning.TabIndex = 1
		Me.lblEmptyListWarning.Text = "$warning_text$"
		'
		'lblErrorText
		'
		Me.lblErrorText.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lblErrorText.BackColor = System.Drawing.SystemColors.Control
		Me.lblErrorText.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblErrorText.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
		Me.lblErrorText.Location = New System.Drawing.Point(8, 8)
		Me.lblErrorText.Name = "lblErrorText"
		Me.lblErrorText.Size = New System.Drawing.Size(424, 152)
		Me.lblErrorText.TabIndex = 0
		Me.lblErrorText.Text = "$error_text$"
		Me.lblErrorText.Visible = False
		'
		'cmdHelp
		'
		Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdHelp.Location = New System.Drawing.Point(304, 443)
		Me.cmdHelp.Name = "cmdHelp"
		Me.cmdHelp.Size = New System.Drawing.Size(80, 24)
		Me.cmdHelp.TabIndex = 22
		Me.cmdHelp.Text = "&Help"
		'
		'cmdExit
		'
		Me.cmdExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdExit.Location = New System.Drawing.Point(480, 443)
		Me.cmdExit.Name = "cmdExit"
		Me.cmdExit.Size = New System.Drawing.Size(80, 24)
		Me.cmdExit.TabIndex = 23
		Me.cmdExit.Text = "&Exit"
		'
		'cmdProcess
		'
		Me.cmdProcess.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdProcess.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdProcess.Location = New System.Drawing.Point(392, 443)
		Me.cmdProcess.Name = "cmdProcess"
		Me.cmdProcess.Size = New System.Drawing.Size(80, 24)
		Me.cmdProcess.TabIndex = 26
		Me.cmdProcess.Text = "&Process"
		'
		'StatusBar
		'
		Me.StatusBar.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.StatusBar.Location = New System.Drawing.Point(0, 475)
		Me.StatusBar.Name = "StatusBar"
		Me.StatusBar.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1, Me.StatusBarPanel2, Me.StatusBarPanel3})
		Me.StatusBar.ShowPanels = True
		Me.StatusBar.Size = New System.Drawing.Size(568, 20)
		Me.StatusBar.TabIndex = 27
		'
		'StatusBarPanel1
		'
		Me.StatusBarPanel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
		Me.StatusBarPanel1.Text = " Version: 1.2"
		Me.StatusBarPanel1.Width = 88
		'
		'StatusBarPanel2
		'
		Me.StatusBarPanel2.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
		Me.StatusBarPanel2.Text = " Items in list: 0"
		Me.StatusBarPanel2.Width = 339
		'
		'StatusBarPanel3
		'
		Me.StatusBarPanel3.Width = 125
		'
		'FolderBrowserDialog
		'
		Me.FolderBrowserDialog.ShowNewFolderButton = False
		'
		'AddContextMenu
		'
		Me.AddContextMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.AddContextMenu_AddFiles, Me.AddContextMenu_AddDirectory, Me.AddContextMenu_Seperator1, Me.AddContextMenu_FromClipboard})
		'
		'AddContextMenu_AddFiles
		'
		Me.AddContextMenu_AddFiles.Index = 0
		Me.AddContextMenu_AddFiles.Text = "Add &File(s)"
		'
		'AddContextMenu_AddDirectory
		'
		Me.AddContextMenu_AddDirectory.Index = 1
		Me.AddContextMenu_AddDirectory.Text = "Add &Directory"
		'
		'AddContextMenu_Seperator1
		'
		Me.AddContextMenu_Seperator1.Index = 2
		Me.AddContextMenu_Seperator1.Text = "-"
		'
		'AddContextMenu_FromClipboard
		'
		Me.AddContextMenu_FromClipboard.Index = 3
		Me.AddContextMenu_FromClipboard.Text = "Add Image From &Clipboard"
		'
		'ChooseLocationContextMenu
		'
		Me.ChooseLocationContextMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuChooseLocationContextMenu_OriginalImageLocation, Me.mnuChooseLocationContextMenu_ChooseDirectory})
		'
		'mnuChooseLocationContextMenu_OriginalImageLocation
		'
		Me.mnuChooseLocationContextMenu_OriginalImageLocation.Index = 0
		Me.mnuChooseLocationContextMenu_OriginalImageLocation.Text = "&Original Image Location"
		'
		'mnuChooseLocationContextMenu_ChooseDirectory
		'
		Me.mnuChooseLocationContextMenu_ChooseDirectory.Index = 1
		Me.mnuChooseLocationContextMenu_ChooseDirectory.Text = "&Choose Directory"
		'
		'frmAdvancedMode
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(7, 16)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(568, 495)
		Me.Controls.Add(Me.StatusBar)
		Me.Controls.Add(Me.BottomLine)
		Me.Controls.Add(Me.cmdProcess)
		Me.Controls.Add(Me.cmdExit)
		Me.Controls.Add(Me.cmdHelp)
		Me.Controls.Add(Me.cmdInfo)
		Me.Controls.Add(Me.cmdPreview)
		Me.Controls.Add(Me.cmdDel)
		Me.Controls.Add(Me.cmdAdd)
		Me.Controls.Add(Me.pnlLeftMenu)
		Me.Controls.Add(Me.optCustom)
		Me.Controls.Add(Me.optDefault)
		Me.Controls.Add(Me.lblUseSetting)
		Me.Controls.Add(Me.pnlConfigureSettings)
		Me.Controls.Add(Me.lvwImages)
		Me.Controls.Add(Me.pnlImageFiles)
		Me.Controls.Add(Me.pnlError)
		Me.Controls.Add(Me.pnlConvert)
		Me.Controls.Add(Me.pnlFilters)
		Me.Controls.Add(Me.pnlRename)
		Me.Controls.Add(Me.pnlResize)
		Me.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Menu = Me.MainMenu
		Me.Name = "frmAdvancedMode"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Image Converter & Resizer - <Untitled List>"
		Me.pnlImageFiles.ResumeLayout(False)
		Me.pnlConfigureSettings.ResumeLayout(False)
		Me.pnlLeftMenu.ResumeLayout(False)
		Me.pnlConvert.ResumeLayout(False)
		Me.pnlResize.ResumeLayout(False)
		Me.pnlRename.ResumeLayout(False)
		Me.pnlFilters.ResumeLayout(False)
		Me.pnlError.ResumeLayout(False)
		CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.StatusBarPanel3, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub

#End Region
	
End Class
