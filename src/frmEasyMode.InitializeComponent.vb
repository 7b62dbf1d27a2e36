Option Strict On
Option Explicit On

Imports System.IO
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices

Partial Public Class frmEasyMode
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmEasyMode))
        Me.pnlWizardHeader = New System.Windows.Forms.Panel()
        Me.picWizardImage = New System.Windows.Forms.PictureBox()
        Me.lblWizardSubtext = New System.Windows.Forms.Label()
        Me.lblWizardText = New System.Windows.Forms.Label()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.cmdPrevious = New System.Windows.Forms.Button()
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlStep1 = New System.Windows.Forms.Panel()
        Me.cmdAdd = New System.Windows.Forms.PictureBox()
        Me.cmdRemove = New System.Windows.Forms.PictureBox()
        Me.lblAddFilesHelp = New System.Windows.Forms.Label()
        Me.lvwImages = New System.Windows.Forms.ListView()
        Me.clmFilename = New System.Windows.Forms.ColumnHeader()
        Me.clmUseSetting = New System.Windows.Forms.ColumnHeader()
        Me.clmDimensions = New System.Windows.Forms.ColumnHeader()
        Me.clmSize = New System.Windows.Forms.ColumnHeader()
        Me.clmType = New System.Windows.Forms.ColumnHeader()
        Me.clmDateModified = New System.Windows.Forms.ColumnHeader()
        Me.clmFilepath = New System.Windows.Forms.ColumnHeader()
        Me.StatusBar = New System.Windows.Forms.StatusBar()
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel()
        Me.StatusBarPanel2 = New System.Windows.Forms.StatusBarPanel()
        Me.StatusBarPanel3 = New System.Windows.Forms.StatusBarPanel()
        Me.AddFilesContextMenu = New System.Windows.Forms.ContextMenu()
        Me.mnuAddFilesContextMenu_AddFiles = New System.Windows.Forms.MenuItem()
        Me.mnuAddFilesContextMenu_AddDirectory = New System.Windows.Forms.MenuItem()
        Me.mnuAddFilesContextMenu_Separator1 = New System.Windows.Forms.MenuItem()
        Me.mnuAddFilesContextMenu_ImageFromClipboard = New System.Windows.Forms.MenuItem()
        Me.RemoveContextMenu = New System.Windows.Forms.ContextMenu()
        Me.mnuRemoveContextMenu_RemoveItems = New System.Windows.Forms.MenuItem()
        Me.mnuRemoveContextMenu_ClearList = New System.Windows.Forms.MenuItem()
        Me.cmdHelp = New System.Windows.Forms.Button()
        Me.pnlStep2 = New System.Windows.Forms.Panel()
        Me.lblSelectOutputFormat = New System.Windows.Forms.Label()
        Me.cmbJPEGQuality = New System.Windows.Forms.ComboBox()
        Me.lblJPEGQuality = New System.Windows.Forms.Label()
        Me.lstOutputFormat = New System.Windows.Forms.ListBox()
        Me.chkConvertImages = New System.Windows.Forms.CheckBox()
        Me.lblConvertImages = New System.Windows.Forms.Label()
        Me.pnlStep3 = New System.Windows.Forms.Panel()
        Me.cmbUnits = New System.Windows.Forms.ComboBox()
        Me.lblUnits = New System.Windows.Forms.Label()
        Me.optSpecifyHeight = New System.Windows.Forms.RadioButton()
        Me.optSpecifyWidth = New System.Windows.Forms.RadioButton()
        Me.lblConstrainProportions = New System.Windows.Forms.Label()
        Me.chkConstrainProportions = New System.Windows.Forms.CheckBox()
        Me.txtHeight = New System.Windows.Forms.TextBox()
        Me.txtWidth = New System.Windows.Forms.TextBox()
        Me.lblHeight = New System.Windows.Forms.Label()
        Me.lblWidth = New System.Windows.Forms.Label()
        Me.chkResizeImages = New System.Windows.Forms.CheckBox()
        Me.lblResizeImages = New System.Windows.Forms.Label()
        Me.pnlStep4 = New System.Windows.Forms.Panel()
        Me.cmdFilterSettings = New System.Windows.Forms.Button()
        Me.lstFilters = New System.Windows.Forms.CheckedListBox()
        Me.lblCheckFilters = New System.Windows.Forms.Label()
        Me.lblModifyImages = New System.Windows.Forms.Label()
        Me.pnlStep5 = New System.Windows.Forms.Panel()
        Me.chkOverwriteExistingImage = New System.Windows.Forms.CheckBox()
        Me.lnkOutputFilenameHelp = New System.Windows.Forms.LinkLabel()
        Me.lblFinalNote = New System.Windows.Forms.Label()
        Me.txtOutputFilename = New System.Windows.Forms.TextBox()
        Me.lblOutputFileHelp = New System.Windows.Forms.Label()
        Me.lblOutputFile = New System.Windows.Forms.Label()
        Me.cmdChooseOutputLocation = New System.Windows.Forms.Button()
        Me.chkUseOriginalLocation = New System.Windows.Forms.CheckBox()
        Me.txtOutputLocation = New System.Windows.Forms.TextBox()
        Me.lblOutputLocationHelp = New System.Windows.Forms.Label()
        Me.lblOutputLocation = New System.Windows.Forms.Label()
        Me.lblLine = New System.Windows.Forms.Label()
        Me.FocusButton = New System.Windows.Forms.Button()
        Me.pnlStep6 = New System.Windows.Forms.Panel()
        Me.lblProcessingImages = New System.Windows.Forms.Label()
        Me.lblTotalProgress = New System.Windows.Forms.Label()
        Me.prbTotalProgress = New System.Windows.Forms.ProgressBar()
        Me.prbCurrentImage = New System.Windows.Forms.ProgressBar()
        Me.lblCurrentImage = New System.Windows.Forms.Label()
        Me.lblCurrentImageHeading = New System.Windows.Forms.Label()
        Me.pnlOperationComplete = New System.Windows.Forms.Panel()
        Me.cmdOpenFolder = New System.Windows.Forms.Button()
        Me.lstOutputLocations = New System.Windows.Forms.ListBox()
        Me.lnkOpenOutputFolder = New System.Windows.Forms.LinkLabel()
        Me.lnkCloseApplication = New System.Windows.Forms.LinkLabel()
        Me.lnkCreateNewList = New System.Windows.Forms.LinkLabel()
        Me.lblWwyltd = New System.Windows.Forms.Label()
        Me.lblOperationComplete = New System.Windows.Forms.Label()
        Me.HelpContextMenu = New System.Windows.Forms.ContextMenu()
        Me.mnuHelpContextMenu_HelpManual = New System.Windows.Forms.MenuItem()
        Me.mnuHelpContextMenu_TipsandTricks = New System.Windows.Forms.MenuItem()
        Me.mnuHelpContextMenu_Separator1 = New System.Windows.Forms.MenuItem()
        Me.mnuHelpContextMenu_HowToUseCommandLine = New System.Windows.Forms.MenuItem()
        Me.mnuHelpContextMenu_Separator2 = New System.Windows.Forms.MenuItem()
        Me.mnuHelpContextMenu_Register = New System.Windows.Forms.MenuItem()
        Me.mnuHelpContextMenu_Separator3 = New System.Windows.Forms.MenuItem()
        Me.mnuHelpContextMenu_CheckForUpdate = New System.Windows.Forms.MenuItem()
        Me.mnuHelpContextMenu_Separator4 = New System.Windows.Forms.MenuItem()
        Me.mnuHelpContextMenu_About = New System.Windows.Forms.MenuItem()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlWizardHeader.SuspendLayout()
        Me.pnlStep1.SuspendLayout()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlStep2.SuspendLayout()
        Me.pnlStep3.SuspendLayout()
        Me.pnlStep4.SuspendLayout()
        Me.pnlStep5.SuspendLayout()
        Me.pnlStep6.SuspendLayout()
        Me.pnlOperationComplete.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlWizardHeader
        '
        Me.pnlWizardHeader.BackColor = System.Drawing.Color.White
        Me.pnlWizardHeader.Controls.Add(Me.picWizardImage)
        Me.pnlWizardHeader.Controls.Add(Me.lblWizardSubtext)
        Me.pnlWizardHeader.Controls.Add(Me.lblWizardText)
        Me.pnlWizardHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlWizardHeader.Name = "pnlWizardHeader"
        Me.pnlWizardHeader.Size = New System.Drawing.Size(528, 64)
        Me.pnlWizardHeader.TabIndex = 0
        '
        'picWizardImage
        '
        Me.picWizardImage.Image = CType(resources.GetObject("picWizardImage.Image"), System.Drawing.Image)
        Me.picWizardImage.Location = New System.Drawing.Point(16, 16)
        Me.picWizardImage.Name = "picWizardImage"
        Me.picWizardImage.Size = New System.Drawing.Size(32, 32)
        Me.picWizardImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWizardImage.TabIndex = 2
        Me.picWizardImage.TabStop = False
        '
        'lblWizardSubtext
        '
        Me.lblWizardSubtext.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWizardSubtext.Location = New System.Drawing.Point(107, 34)
        Me.lblWizardSubtext.Name = "lblWizardSubtext"
        Me.lblWizardSubtext.Size = New System.Drawing.Size(413, 16)
        Me.lblWizardSubtext.TabIndex = 1
        Me.lblWizardSubtext.Text = "Step 1: Adding one or more image files..."
        '
        'lblWizardText
        '
        Me.lblWizardText.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWizardText.Location = New System.Drawing.Point(56, 16)
        Me.lblWizardText.Name = "lblWizardText"
        Me.lblWizardText.Size = New System.Drawing.Size(456, 16)
        Me.lblWizardText.TabIndex = 0
        Me.lblWizardText.Text = "Image Converter && Resizer"
        '
        'cmdExit
        '
        Me.cmdExit.Location = New System.Drawing.Point(436, 344)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(80, 28)
        Me.cmdExit.TabIndex = 4
        Me.cmdExit.Text = "&Exit"
        '
        'cmdNext
        '
        Me.cmdNext.Location = New System.Drawing.Point(336, 344)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(80, 28)
        Me.cmdNext.TabIndex = 3
        Me.cmdNext.Text = "&Next"
        '
        'cmdPrevious
        '
        Me.cmdPrevious.Enabled = False
        Me.cmdPrevious.Location = New System.Drawing.Point(248, 344)
        Me.cmdPrevious.Name = "cmdPrevious"
        Me.cmdPrevious.Size = New System.Drawing.Size(80, 28)
        Me.cmdPrevious.TabIndex = 2
        Me.cmdPrevious.Text = "&Previous"
        '
        'ImageList
        '
        Me.ImageList.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList.ImageSize = New System.Drawing.Size(48, 48)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        '
        'pnlStep1
        '
        Me.pnlStep1.BackColor = System.Drawing.SystemColors.Control
        Me.pnlStep1.Controls.Add(Me.cmdAdd)
        Me.pnlStep1.Controls.Add(Me.cmdRemove)
        Me.pnlStep1.Controls.Add(Me.lblAddFilesHelp)
        Me.pnlStep1.Controls.Add(Me.lvwImages)
        Me.pnlStep1.Location = New System.Drawing.Point(0, 64)
        Me.pnlStep1.Name = "pnlStep1"
        Me.pnlStep1.Size = New System.Drawing.Size(528, 270)
        Me.pnlStep1.TabIndex = 8
        '
        'cmdAdd
        '
        Me.cmdAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdAdd.Image = CType(resources.GetObject("cmdAdd.Image"), System.Drawing.Image)
        Me.cmdAdd.Location = New System.Drawing.Point(264, 224)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(128, 32)
        Me.cmdAdd.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.cmdAdd.TabIndex = 9
        Me.cmdAdd.TabStop = False
        Me.ToolTip.SetToolTip(Me.cmdAdd, "Add File(s)")
        '
        'cmdRemove
        '
        Me.cmdRemove.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdRemove.Image = CType(resources.GetObject("cmdRemove.Image"), System.Drawing.Image)
        Me.cmdRemove.Location = New System.Drawing.Point(406, 224)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.Size = New System.Drawing.Size(110, 32)
        Me.cmdRemove.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.cmdRemove.TabIndex = 8
        Me.cmdRemove.TabStop = False
        Me.ToolTip.SetToolTip(Me.cmdRemove, "Remove Item(s)")
        '
        'lblAddFilesHelp
        '
        Me.lblAddFilesHelp.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddFilesHelp.Location = New System.Drawing.Point(8, 8)
        Me.lblAddFilesHelp.Name = "lblAddFilesHelp"
        Me.lblAddFilesHelp.Size = New System.Drawing.Size(512, 16)
        Me.lblAddFilesHelp.TabIndex = 7
        Me.lblAddFilesHelp.Text = "Please, add some files to your list by clicking on the ""Add File(s)"" button..."
        '
        'lvwImages
        '
        Me.lvwImages.Alignment = System.Windows.Forms.ListViewAlignment.Default
        Me.lvwImages.AllowDrop = True
        Me.lvwImages.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clmFilename, Me.clmUseSetting, Me.clmDimensions, Me.clmSize, Me.clmType, Me.clmDateModified, Me.clmFilepath})
        Me.lvwImages.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvwImages.FullRowSelect = True
        Me.lvwImages.GridLines = True
        Me.lvwImages.HideSelection = False
        Me.lvwImages.Location = New System.Drawing.Point(8, 40)
        Me.lvwImages.Name = "lvwImages"
        Me.lvwImages.Size = New System.Drawing.Size(509, 173)
        Me.lvwImages.SmallImageList = Me.ImageList
        Me.lvwImages.TabIndex = 0
        Me.lvwImages.View = System.Windows.Forms.View.Details
        '
        'clmFilename
        '
        Me.clmFilename.Text = "Filename"
        Me.clmFilename.Width = 268
        '
        'clmUseSetting
        '
        Me.clmUseSetting.Text = "Setting"
        Me.clmUseSetting.Width = 0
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
        Me.clmDateModified.Width = 0
        '
        'clmFilepath
        '
        Me.clmFilepath.Text = "Filepath"
        Me.clmFilepath.Width = 0
        '
        'StatusBar
        '
        Me.StatusBar.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusBar.Location = New System.Drawing.Point(0, 380)
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1, Me.StatusBarPanel2, Me.StatusBarPanel3})
        Me.StatusBar.ShowPanels = True
        Me.StatusBar.Size = New System.Drawing.Size(527, 20)
        Me.StatusBar.SizingGrip = False
        Me.StatusBar.TabIndex = 29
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
        Me.StatusBarPanel2.Width = 314
        '
        'StatusBarPanel3
        '
        Me.StatusBarPanel3.Width = 125
        '
        'AddFilesContextMenu
        '
        Me.AddFilesContextMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuAddFilesContextMenu_AddFiles, Me.mnuAddFilesContextMenu_AddDirectory, Me.mnuAddFilesContextMenu_Separator1, Me.mnuAddFilesContextMenu_ImageFromClipboard})
        '
        'mnuAddFilesContextMenu_AddFiles
        '
        Me.mnuAddFilesContextMenu_AddFiles.Index = 0
        Me.mnuAddFilesContextMenu_AddFiles.Text = "&Add File(s)"
        '
        'mnuAddFilesContextMenu_AddDirectory
        '
        Me.mnuAddFilesContextMenu_AddDirectory.Index = 1
        Me.mnuAddFilesContextMenu_AddDirectory.Text = "&Add Directory"
        '
        'mnuAddFilesContextMenu_Separator1
        '
        Me.mnuAddFilesContextMenu_Separator1.Index = 2
        Me.mnuAddFilesContextMenu_Separator1.Text = "-"
        '
        'mnuAddFilesContextMenu_ImageFromClipboard
        '
        Me.mnuAddFilesContextMenu_ImageFromClipboard.Index = 3
        Me.mnuAddFilesContextMenu_ImageFromClipboard.Text = "&Add Image From Clipboard"
        '
        'RemoveContextMenu
        '
        Me.RemoveContextMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuRemoveContextMenu_RemoveItems, Me.mnuRemoveContextMenu_ClearList})
        '
        'mnuRemoveContextMenu_RemoveItems
        '
        Me.mnuRemoveContextMenu_RemoveItems.Index = 0
        Me.mnuRemoveContextMenu_RemoveItems.Shortcut = System.Windows.Forms.Shortcut.Del
        Me.mnuRemoveContextMenu_RemoveItems.Text = "&Remove Item(s)"
        '
        'mnuRemoveContextMenu_ClearList
        '
        Me.mnuRemoveContextMenu_ClearList.Index = 1
        Me.mnuRemoveContextMenu_ClearList.Text = "&Clear List"
        '
        'cmdHelp
        '
        Me.cmdHelp.Location = New System.Drawing.Point(10, 344)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(80, 28)
        Me.cmdHelp.TabIndex = 1
        Me.cmdHelp.Text = "&Help"
        '
        'pnlStep2
        '
        Me.pnlStep2.BackColor = System.Drawing.SystemColors.Control
        Me.pnlStep2.Controls.Add(Me.lblSelectOutputFormat)
        Me.pnlStep2.Controls.Add(Me.cmbJPEGQuality)
        Me.pnlStep2.Controls.Add(Me.lblJPEGQuality)
        Me.pnlStep2.Controls.Add(Me.lstOutputFormat)
        Me.pnlStep2.Controls.Add(Me.chkConvertImages)
        Me.pnlStep2.Controls.Add(Me.lblConvertImages)
        Me.pnlStep2.Location = New System.Drawing.Point(0, 64)
        Me.pnlStep2.Name = "pnlStep2"
        Me.pnlStep2.Size = New System.Drawing.Size(528, 270)
        Me.pnlStep2.TabIndex = 31
        Me.pnlStep2.Visible = False
        '
        'lblSelectOutputFormat
        '
        Me.lblSelectOutputFormat.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectOutputFormat.Location = New System.Drawing.Point(37, 160)
        Me.lblSelectOutputFormat.Name = "lblSelectOutputFormat"
        Me.lblSelectOutputFormat.Size = New System.Drawing.Size(339, 16)
        Me.lblSelectOutputFormat.TabIndex = 6
        Me.lblSelectOutputFormat.Text = "Please, select your desired output format in the list above."
        '
        'cmbJPEGQuality
        '
        Me.cmbJPEGQuality.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbJPEGQuality.Items.AddRange(New Object() {"Low", "Average", "High", "Maximum"})
        Me.cmbJPEGQuality.Location = New System.Drawing.Point(381, 192)
        Me.cmbJPEGQuality.Name = "cmbJPEGQuality"
        Me.cmbJPEGQuality.Size = New System.Drawing.Size(136, 24)
        Me.cmbJPEGQuality.TabIndex = 5
        Me.cmbJPEGQuality.Visible = False
        '
        'lblJPEGQuality
        '
        Me.lblJPEGQuality.BackColor = System.Drawing.Color.Transparent
        Me.lblJPEGQuality.Location = New System.Drawing.Point(224, 194)
        Me.lblJPEGQuality.Name = "lblJPEGQuality"
        Me.lblJPEGQuality.Size = New System.Drawing.Size(152, 16)
        Me.lblJPEGQuality.TabIndex = 4
        Me.lblJPEGQuality.Text = "Specify JPEG Quality:"
        Me.lblJPEGQuality.Visible = False
        '
        'lstOutputFormat
        '
        Me.lstOutputFormat.ItemHeight = 16
        Me.lstOutputFormat.Items.AddRange(New Object() {"Bitmap", "JPEG", "GIF", "TIFF", "PNG"})
        Me.lstOutputFormat.Location = New System.Drawing.Point(40, 72)
        Me.lstOutputFormat.Name = "lstOutputFormat"
        Me.lstOutputFormat.Size = New System.Drawing.Size(477, 84)
        Me.lstOutputFormat.TabIndex = 2
        '
        'chkConvertImages
        '
        Me.chkConvertImages.Location = New System.Drawing.Point(40, 40)
        Me.chkConvertImages.Name = "chkConvertImages"
        Me.chkConvertImages.Size = New System.Drawing.Size(312, 24)
        Me.chkConvertImages.TabIndex = 1
        Me.chkConvertImages.Text = "Yes, I would like to convert my images to:"
        '
        'lblConvertImages
        '
        Me.lblConvertImages.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConvertImages.Location = New System.Drawing.Point(8, 8)
        Me.lblConvertImages.Name = "lblConvertImages"
        Me.lblConvertImages.Size = New System.Drawing.Size(304, 16)
        Me.lblConvertImages.TabIndex = 0
        Me.lblConvertImages.Text = "Would you like to convert your images?"
        '
        'pnlStep3
        '
        Me.pnlStep3.BackColor = System.Drawing.SystemColors.Control
        Me.pnlStep3.Controls.Add(Me.cmbUnits)
        Me.pnlStep3.Controls.Add(Me.lblUnits)
        Me.pnlStep3.Controls.Add(Me.optSpecifyHeight)
        Me.pnlStep3.Controls.Add(Me.optSpecifyWidth)
        Me.pnlStep3.Controls.Add(Me.lblConstrainProportions)
        Me.pnlStep3.Controls.Add(Me.chkConstrainProportions)
        Me.pnlStep3.Controls.Add(Me.txtHeight)
        Me.pnlStep3.Controls.Add(Me.txtWidth)
        Me.pnlStep3.Controls.Add(Me.lblHeight)
        Me.pnlStep3.Controls.Add(Me.lblWidth)
        Me.pnlStep3.Controls.Add(Me.chkResizeImages)
        Me.pnlStep3.Controls.Add(Me.lblResizeImages)
        Me.pnlStep3.Location = New System.Drawing.Point(0, 64)
        Me.pnlStep3.Name = "pnlStep3"
        Me.pnlStep3.Size = New System.Drawing.Size(528, 270)
        Me.pnlStep3.TabIndex = 32
        Me.pnlStep3.Visible = False
        '
        'cmbUnits
        '
        Me.cmbUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUnits.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbUnits.Items.AddRange(New Object() {"Pixels", "Percent", "Centimeters", "Millimeters", "Inches"})
        Me.cmbUnits.Location = New System.Drawing.Point(176, 79)
        Me.cmbUnits.Name = "cmbUnits"
        Me.cmbUnits.Size = New System.Drawing.Size(96, 24)
        Me.cmbUnits.TabIndex = 11
        '
        'lblUnits
        '
        Me.lblUnits.BackColor = System.Drawing.SystemColors.Control
        Me.lblUnits.Location = New System.Drawing.Point(56, 82)
        Me.lblUnits.Name = "lblUnits"
        Me.lblUnits.Size = New System.Drawing.Size(120, 16)
        Me.lblUnits.TabIndex = 10
        Me.lblUnits.Text = "Units:"
        '
        'optSpecifyHeight
        '
        Me.optSpecifyHeight.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSpecifyHeight.Location = New System.Drawing.Point(232, 141)
        Me.optSpecifyHeight.Name = "optSpecifyHeight"
        Me.optSpecifyHeight.Size = New System.Drawing.Size(272, 32)
        Me.optSpecifyHeight.TabIndex = 9
        Me.optSpecifyHeight.Text = "Determine the width automatically"
        Me.optSpecifyHeight.Visible = False
        '
        'optSpecifyWidth
        '
        Me.optSpecifyWidth.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSpecifyWidth.Location = New System.Drawing.Point(232, 109)
        Me.optSpecifyWidth.Name = "optSpecifyWidth"
        Me.optSpecifyWidth.Size = New System.Drawing.Size(272, 32)
        Me.optSpecifyWidth.TabIndex = 8
        Me.optSpecifyWidth.Text = "Determine the height automatically"
        Me.optSpecifyWidth.Visible = False
        '
        'lblConstrainProportions
        '
        Me.lblConstrainProportions.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConstrainProportions.Location = New System.Drawing.Point(74, 200)
        Me.lblConstrainProportions.Name = "lblConstrainProportions"
        Me.lblConstrainProportions.Size = New System.Drawing.Size(408, 32)
        Me.lblConstrainProportions.TabIndex = 7
        Me.lblConstrainProportions.Text = "Enable this option to specify either the width or height.                  The other v" & _
            "alue will be determined automatically, based on the image."
        '
        'chkConstrainProportions
        '
        Me.chkConstrainProportions.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkConstrainProportions.Location = New System.Drawing.Point(59, 184)
        Me.chkConstrainProportions.Name = "chkConstrainProportions"
        Me.chkConstrainProportions.Size = New System.Drawing.Size(176, 16)
        Me.chkConstrainProportions.TabIndex = 6
        Me.chkConstrainProportions.Text = "Constrain Proportions"
        '
        'txtHeight
        '
        Me.txtHeight.Location = New System.Drawing.Point(176, 144)
        Me.txtHeight.Name = "txtHeight"
        Me.txtHeight.Size = New System.Drawing.Size(40, 23)
        Me.txtHeight.TabIndex = 5
        Me.txtHeight.Text = ""
        '
        'txtWidth
        '
        Me.txtWidth.Location = New System.Drawing.Point(176, 112)
        Me.txtWidth.Name = "txtWidth"
        Me.txtWidth.Size = New System.Drawing.Size(40, 23)
        Me.txtWidth.TabIndex = 4
        Me.txtWidth.Text = ""
        '
        'lblHeight
        '
        Me.lblHeight.BackColor = System.Drawing.SystemColors.Control
        Me.lblHeight.Location = New System.Drawing.Point(56, 147)
        Me.lblHeight.Name = "lblHeight"
        Me.lblHeight.Size = New System.Drawing.Size(120, 16)
        Me.lblHeight.TabIndex = 3
        Me.lblHeight.Text = "Desired Height:"
        '
        'lblWidth
        '
        Me.lblWidth.BackColor = System.Drawing.SystemColors.Control
        Me.lblWidth.Location = New System.Drawing.Point(56, 115)
        Me.lblWidth.Name = "lblWidth"
        Me.lblWidth.Size = New System.Drawing.Size(120, 16)
        Me.lblWidth.TabIndex = 2
        Me.lblWidth.Text = "Desired Width:"
        '
        'chkResizeImages
        '
        Me.chkResizeImages.Location = New System.Drawing.Point(40, 40)
        Me.chkResizeImages.Name = "chkResizeImages"
        Me.chkResizeImages.Size = New System.Drawing.Size(288, 24)
        Me.chkResizeImages.TabIndex = 1
        Me.chkResizeImages.Text = "Yes, I would like to resize my images:"
        '
        'lblResizeImages
        '
        Me.lblResizeImages.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResizeImages.Location = New System.Drawing.Point(8, 8)
        Me.lblResizeImages.Name = "lblResizeImages"
        Me.lblResizeImages.Size = New System.Drawing.Size(296, 16)
        Me.lblResizeImages.TabIndex = 0
        Me.lblResizeImages.Text = "Would you like to resize your images?"
        '
        'pnlStep4
        '
        Me.pnlStep4.BackColor = System.Drawing.SystemColors.Control
        Me.pnlStep4.Controls.Add(Me.cmdFilterSettings)
        Me.pnlStep4.Controls.Add(Me.lstFilters)
        Me.pnlStep4.Controls.Add(Me.lblCheckFilters)
        Me.pnlStep4.Controls.Add(Me.lblModifyImages)
        Me.pnlStep4.Location = New System.Drawing.Point(0, 64)
        Me.pnlStep4.Name = "pnlStep4"
        Me.pnlStep4.Size = New System.Drawing.Size(528, 270)
        Me.pnlStep4.TabIndex = 33
        Me.pnlStep4.Visible = False
        '
        'cmdFilterSettings
        '
        Me.cmdFilterSettings.Location = New System.Drawing.Point(397, 224)
        Me.cmdFilterSettings.Name = "cmdFilterSettings"
        Me.cmdFilterSettings.Size = New System.Drawing.Size(120, 28)
        Me.cmdFilterSettings.TabIndex = 6
        Me.cmdFilterSettings.Text = "&Filter Settings"
        '
        'lstFilters
        '
        Me.lstFilters.Location = New System.Drawing.Point(42, 64)
        Me.lstFilters.Name = "lstFilters"
        Me.lstFilters.Size = New System.Drawing.Size(475, 148)
        Me.lstFilters.TabIndex = 5
        '
        'lblCheckFilters
        '
        Me.lblCheckFilters.Location = New System.Drawing.Point(40, 40)
        Me.lblCheckFilters.Name = "lblCheckFilters"
        Me.lblCheckFilters.Size = New System.Drawing.Size(456, 16)
        Me.lblCheckFilters.TabIndex = 2
        Me.lblCheckFilters.Text = "Please, check the filters you would like to apply on your images..."
        '
        'lblModifyImages
        '
        Me.lblModifyImages.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModifyImages.Location = New System.Drawing.Point(8, 8)
        Me.lblModifyImages.Name = "lblModifyImages"
        Me.lblModifyImages.Size = New System.Drawing.Size(304, 16)
        Me.lblModifyImages.TabIndex = 0
        Me.lblModifyImages.Text = "Would you like to modify your images?"
        '
        'pnlStep5
        '
        Me.pnlStep5.BackColor = System.Drawing.SystemColors.Control
        Me.pnlStep5.Controls.Add(Me.chkOverwriteExistingImage)
        Me.pnlStep5.Controls.Add(Me.lnkOutputFilenameHelp)
        Me.pnlStep5.Controls.Add(Me.lblFinalNote)
        Me.pnlStep5.Controls.Add(Me.txtOutputFilename)
        Me.pnlStep5.Controls.Add(Me.lblOutputFileHelp)
        Me.pnlStep5.Controls.Add(Me.lblOutputFile)
        Me.pnlStep5.Controls.Add(Me.cmdChooseOutputLocation)
        Me.pnlStep5.Controls.Add(Me.chkUseOriginalLocation)
        Me.pnlStep5.Controls.Add(Me.txtOutputLocation)
        Me.pnlStep5.Controls.Add(Me.lblOutputLocationHelp)
        Me.pnlStep5.Controls.Add(Me.lblOutputLocation)
        Me.pnlStep5.Location = New System.Drawing.Point(0, 64)
        Me.pnlStep5.Name = "pnlStep5"
        Me.pnlStep5.Size = New System.Drawing.Size(528, 270)
        Me.pnlStep5.TabIndex = 34
        Me.pnlStep5.Visible = False
        '
        'chkOverwriteExistingImage
        '
        Me.chkOverwriteExistingImage.Location = New System.Drawing.Point(224, 88)
        Me.chkOverwriteExistingImage.Name = "chkOverwriteExistingImage"
        Me.chkOverwriteExistingImage.Size = New System.Drawing.Size(200, 24)
        Me.chkOverwriteExistingImage.TabIndex = 13
        Me.chkOverwriteExistingImage.Text = "Overwrite Existing Image"
        '
        'lnkOutputFilenameHelp
        '
        Me.lnkOutputFilenameHelp.Location = New System.Drawing.Point(487, 186)
        Me.lnkOutputFilenameHelp.Name = "lnkOutputFilenameHelp"
        Me.lnkOutputFilenameHelp.Size = New System.Drawing.Size(40, 16)
        Me.lnkOutputFilenameHelp.TabIndex = 12
        Me.lnkOutputFilenameHelp.TabStop = True
        Me.lnkOutputFilenameHelp.Text = "Help"
        '
        'lblFinalNote
        '
        Me.lblFinalNote.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFinalNote.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblFinalNote.Location = New System.Drawing.Point(8, 240)
        Me.lblFinalNote.Name = "lblFinalNote"
        Me.lblFinalNote.Size = New System.Drawing.Size(384, 16)
        Me.lblFinalNote.TabIndex = 11
        Me.lblFinalNote.Text = "Click the 'Process' button to process your images."
        '
        'txtOutputFilename
        '
        Me.txtOutputFilename.Location = New System.Drawing.Point(42, 184)
        Me.txtOutputFilename.Name = "txtOutputFilename"
        Me.txtOutputFilename.Size = New System.Drawing.Size(438, 23)
        Me.txtOutputFilename.TabIndex = 10
        Me.txtOutputFilename.Text = "%OriginalFilename% (Modified)"
        '
        'lblOutputFileHelp
        '
        Me.lblOutputFileHelp.Location = New System.Drawing.Point(40, 160)
        Me.lblOutputFileHelp.Name = "lblOutputFileHelp"
        Me.lblOutputFileHelp.Size = New System.Drawing.Size(296, 16)
        Me.lblOutputFileHelp.TabIndex = 7
        Me.lblOutputFileHelp.Text = "Please, enter a filename for your images:"
        '
        'lblOutputFile
        '
        Me.lblOutputFile.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutputFile.Location = New System.Drawing.Point(8, 128)
        Me.lblOutputFile.Name = "lblOutputFile"
        Me.lblOutputFile.Size = New System.Drawing.Size(328, 16)
        Me.lblOutputFile.TabIndex = 6
        Me.lblOutputFile.Text = "How would you like to name your images?"
        '
        'cmdChooseOutputLocation
        '
        Me.cmdChooseOutputLocation.Location = New System.Drawing.Point(488, 64)
        Me.cmdChooseOutputLocation.Name = "cmdChooseOutputLocation"
        Me.cmdChooseOutputLocation.Size = New System.Drawing.Size(32, 23)
        Me.cmdChooseOutputLocation.TabIndex = 5
        Me.cmdChooseOutputLocation.Text = "..."
        '
        'chkUseOriginalLocation
        '
        Me.chkUseOriginalLocation.Checked = True
        Me.chkUseOriginalLocation.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUseOriginalLocation.Location = New System.Drawing.Point(42, 88)
        Me.chkUseOriginalLocation.Name = "chkUseOriginalLocation"
        Me.chkUseOriginalLocation.Size = New System.Drawing.Size(184, 24)
        Me.chkUseOriginalLocation.TabIndex = 4
        Me.chkUseOriginalLocation.Text = "Use Original Location"
        '
        'txtOutputLocation
        '
        Me.txtOutputLocation.Location = New System.Drawing.Point(42, 64)
        Me.txtOutputLocation.Name = "txtOutputLocation"
        Me.txtOutputLocation.ReadOnly = True
        Me.txtOutputLocation.Size = New System.Drawing.Size(438, 23)
        Me.txtOutputLocation.TabIndex = 3
        Me.txtOutputLocation.Text = "%OriginalLocation%"
        '
        'lblOutputLocationHelp
        '
        Me.lblOutputLocationHelp.Location = New System.Drawing.Point(40, 40)
        Me.lblOutputLocationHelp.Name = "lblOutputLocationHelp"
        Me.lblOutputLocationHelp.Size = New System.Drawing.Size(304, 16)
        Me.lblOutputLocationHelp.TabIndex = 2
        Me.lblOutputLocationHelp.Text = "Please, enter a location for your image files:"
        '
        'lblOutputLocation
        '
        Me.lblOutputLocation.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutputLocation.Location = New System.Drawing.Point(8, 8)
        Me.lblOutputLocation.Name = "lblOutputLocation"
        Me.lblOutputLocation.Size = New System.Drawing.Size(336, 16)
        Me.lblOutputLocation.TabIndex = 0
        Me.lblOutputLocation.Text = "Where would you like to save your images?"
        '
        'lblLine
        '
        Me.lblLine.BackColor = System.Drawing.Color.Black
        Me.lblLine.Location = New System.Drawing.Point(0, 333)
        Me.lblLine.Name = "lblLine"
        Me.lblLine.Size = New System.Drawing.Size(552, 1)
        Me.lblLine.TabIndex = 35
        '
        'FocusButton
        '
        Me.FocusButton.Location = New System.Drawing.Point(-100, -100)
        Me.FocusButton.Name = "FocusButton"
        Me.FocusButton.Size = New System.Drawing.Size(92, 92)
        Me.FocusButton.TabIndex = 0
        '
        'pnlStep6
        '
        Me.pnlStep6.BackColor = System.Drawing.SystemColors.Control
        Me.pnlStep6.Controls.Add(Me.lblProcessingImages)
        Me.pnlStep6.Controls.Add(Me.lblTotalProgress)
        Me.pnlStep6.Controls.Add(Me.prbTotalProgress)
        Me.pnlStep6.Controls.Add(Me.prbCurrentImage)
        Me.pnlStep6.Controls.Add(Me.lblCurrentImage)
        Me.pnlStep6.Controls.Add(Me.lblCurrentImageHeading)
        Me.pnlStep6.Location = New System.Drawing.Point(0, 64)
        Me.pnlStep6.Name = "pnlStep6"
        Me.pnlStep6.Size = New System.Drawing.Size(528, 270)
        Me.pnlStep6.TabIndex = 36
        Me.pnlStep6.Visible = False
        '
        'lblProcessingImages
        '
        Me.lblProcessingImages.Location = New System.Drawing.Point(8, 8)
        Me.lblProcessingImages.Name = "lblProcessingImages"
        Me.lblProcessingImages.Size = New System.Drawing.Size(368, 16)
        Me.lblProcessingImages.TabIndex = 10
        Me.lblProcessingImages.Text = "Please, wait while your images are being processed..."
        '
        'lblTotalProgress
        '
        Me.lblTotalProgress.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalProgress.Location = New System.Drawing.Point(82, 143)
        Me.lblTotalProgress.Name = "lblTotalProgress"
        Me.lblTotalProgress.Size = New System.Drawing.Size(120, 16)
        Me.lblTotalProgress.TabIndex = 8
        Me.lblTotalProgress.Text = "Total Progress:"
        '
        'prbTotalProgress
        '
        Me.prbTotalProgress.Location = New System.Drawing.Point(84, 167)
        Me.prbTotalProgress.Name = "prbTotalProgress"
        Me.prbTotalProgress.Size = New System.Drawing.Size(360, 16)
        Me.prbTotalProgress.TabIndex = 9
        '
        'prbCurrentImage
        '
        Me.prbCurrentImage.Location = New System.Drawing.Point(84, 111)
        Me.prbCurrentImage.Maximum = 80
        Me.prbCurrentImage.Name = "prbCurrentImage"
        Me.prbCurrentImage.Size = New System.Drawing.Size(360, 16)
        Me.prbCurrentImage.TabIndex = 7
        '
        'lblCurrentImage
        '
        Me.lblCurrentImage.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentImage.Location = New System.Drawing.Point(205, 87)
        Me.lblCurrentImage.Name = "lblCurrentImage"
        Me.lblCurrentImage.Size = New System.Drawing.Size(240, 16)
        Me.lblCurrentImage.TabIndex = 6
        Me.lblCurrentImage.Text = "Unknown"
        '
        'lblCurrentImageHeading
        '
        Me.lblCurrentImageHeading.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentImageHeading.Location = New System.Drawing.Point(82, 87)
        Me.lblCurrentImageHeading.Name = "lblCurrentImageHeading"
        Me.lblCurrentImageHeading.Size = New System.Drawing.Size(128, 16)
        Me.lblCurrentImageHeading.TabIndex = 5
        Me.lblCurrentImageHeading.Text = "Current Image:"
        '
        'pnlOperationComplete
        '
        Me.pnlOperationComplete.BackColor = System.Drawing.SystemColors.Control
        Me.pnlOperationComplete.Controls.Add(Me.cmdOpenFolder)
        Me.pnlOperationComplete.Controls.Add(Me.lstOutputLocations)
        Me.pnlOperationComplete.Controls.Add(Me.lnkOpenOutputFolder)
        Me.pnlOperationComplete.Controls.Add(Me.lnkCloseApplication)
        Me.pnlOperationComplete.Controls.Add(Me.lnkCreateNewList)
        Me.pnlOperationComplete.Controls.Add(Me.lblWwyltd)
        Me.pnlOperationComplete.Controls.Add(Me.lblOperationComplete)
        Me.pnlOperationComplete.Location = New System.Drawing.Point(0, 64)
        Me.pnlOperationComplete.Name = "pnlOperationComplete"
        Me.pnlOperationComplete.Size = New System.Drawing.Size(528, 270)
        Me.pnlOperationComplete.TabIndex = 36
        Me.pnlOperationComplete.Visible = False
        '
        'cmdOpenFolder
        '
        Me.cmdOpenFolder.Location = New System.Drawing.Point(408, 224)
        Me.cmdOpenFolder.Name = "cmdOpenFolder"
        Me.cmdOpenFolder.Size = New System.Drawing.Size(104, 28)
        Me.cmdOpenFolder.TabIndex = 17
        Me.cmdOpenFolder.Text = "&Open Folder"
        Me.cmdOpenFolder.Visible = False
        '
        'lstOutputLocations
        '
        Me.lstOutputLocations.ItemHeight = 16
        Me.lstOutputLocations.Location = New System.Drawing.Point(56, 112)
        Me.lstOutputLocations.Name = "lstOutputLocations"
        Me.lstOutputLocations.Size = New System.Drawing.Size(456, 100)
        Me.lstOutputLocations.TabIndex = 16
        Me.lstOutputLocations.Visible = False
        '
        'lnkOpenOutputFolder
        '
        Me.lnkOpenOutputFolder.Location = New System.Drawing.Point(56, 88)
        Me.lnkOpenOutputFolder.Name = "lnkOpenOutputFolder"
        Me.lnkOpenOutputFolder.Size = New System.Drawing.Size(168, 16)
        Me.lnkOpenOutputFolder.TabIndex = 15
        Me.lnkOpenOutputFolder.TabStop = True
        Me.lnkOpenOutputFolder.Text = "» Open Output Location"
        '
        'lnkCloseApplication
        '
        Me.lnkCloseApplication.Location = New System.Drawing.Point(56, 120)
        Me.lnkCloseApplication.Name = "lnkCloseApplication"
        Me.lnkCloseApplication.Size = New System.Drawing.Size(248, 16)
        Me.lnkCloseApplication.TabIndex = 14
        Me.lnkCloseApplication.TabStop = True
        Me.lnkCloseApplication.Text = "» Close Image Converter && Resizer"
        '
        'lnkCreateNewList
        '
        Me.lnkCreateNewList.Location = New System.Drawing.Point(56, 56)
        Me.lnkCreateNewList.Name = "lnkCreateNewList"
        Me.lnkCreateNewList.Size = New System.Drawing.Size(136, 16)
        Me.lnkCreateNewList.TabIndex = 13
        Me.lnkCreateNewList.TabStop = True
        Me.lnkCreateNewList.Text = "» Create a new list"
        '
        'lblWwyltd
        '
        Me.lblWwyltd.Location = New System.Drawing.Point(8, 24)
        Me.lblWwyltd.Name = "lblWwyltd"
        Me.lblWwyltd.Size = New System.Drawing.Size(192, 16)
        Me.lblWwyltd.TabIndex = 12
        Me.lblWwyltd.Text = "What would you like to do?"
        '
        'lblOperationComplete
        '
        Me.lblOperationComplete.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOperationComplete.Location = New System.Drawing.Point(8, 8)
        Me.lblOperationComplete.Name = "lblOperationComplete"
        Me.lblOperationComplete.Size = New System.Drawing.Size(160, 16)
        Me.lblOperationComplete.TabIndex = 11
        Me.lblOperationComplete.Text = "Operation Complete!"
        '
        'HelpContextMenu
        '
        Me.HelpContextMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHelpContextMenu_HelpManual, Me.mnuHelpContextMenu_TipsandTricks, Me.mnuHelpContextMenu_Separator1, Me.mnuHelpContextMenu_HowToUseCommandLine, Me.mnuHelpContextMenu_Separator2, Me.mnuHelpContextMenu_Register, Me.mnuHelpContextMenu_Separator3, Me.mnuHelpContextMenu_CheckForUpdate, Me.mnuHelpContextMenu_Separator4, Me.mnuHelpContextMenu_About})
        '
        'mnuHelpContextMenu_HelpManual
        '
        Me.mnuHelpContextMenu_HelpManual.Index = 0
        Me.mnuHelpContextMenu_HelpManual.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.mnuHelpContextMenu_HelpManual.Text = "Help &Manual"
        '
        'mnuHelpContextMenu_TipsandTricks
        '
        Me.mnuHelpContextMenu_TipsandTricks.Index = 1
        Me.mnuHelpContextMenu_TipsandTricks.Shortcut = System.Windows.Forms.Shortcut.F2
        Me.mnuHelpContextMenu_TipsandTricks.Text = "&Tips and Tricks"
        '
        'mnuHelpContextMenu_Separator1
        '
        Me.mnuHelpContextMenu_Separator1.Index = 2
        Me.mnuHelpContextMenu_Separator1.Text = "-"
        '
        'mnuHelpContextMenu_HowToUseCommandLine
        '
        Me.mnuHelpContextMenu_HowToUseCommandLine.Index = 3
        Me.mnuHelpContextMenu_HowToUseCommandLine.Text = "&How to use CommandLine"
        '
        'mnuHelpContextMenu_Separator2
        '
        Me.mnuHelpContextMenu_Separator2.Index = 4
        Me.mnuHelpContextMenu_Separator2.Text = "-"
        '
        'mnuHelpContextMenu_Register
        '
        Me.mnuHelpContextMenu_Register.Index = 5
        Me.mnuHelpContextMenu_Register.Text = "&Register"
        '
        'mnuHelpContextMenu_Separator3
        '
        Me.mnuHelpContextMenu_Separator3.Index = 6
        Me.mnuHelpContextMenu_Separator3.Text = "-"
        '
        'mnuHelpContextMenu_CheckForUpdate
        '
        Me.mnuHelpContextMenu_CheckForUpdate.Index = 7
        Me.mnuHelpContextMenu_CheckForUpdate.Text = "&Check for Update"
        '
        'mnuHelpContextMenu_Separator4
        '
        Me.mnuHelpContextMenu_Separator4.Index = 8
        Me.mnuHelpContextMenu_Separator4.Text = "-"
        '
        'mnuHelpContextMenu_About
        '
        Me.mnuHelpContextMenu_About.Index = 9
        Me.mnuHelpContextMenu_About.Text = "&About"
        '
        'frmEasyMode
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 16)
        Me.ClientSize = New System.Drawing.Size(527, 400)
        Me.Controls.Add(Me.FocusButton)
        Me.Controls.Add(Me.lblLine)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.cmdPrevious)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.pnlWizardHeader)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.pnlStep1)
        Me.Controls.Add(Me.pnlStep5)
        Me.Controls.Add(Me.pnlStep4)
        Me.Controls.Add(Me.pnlStep3)
        Me.Controls.Add(Me.pnlStep2)
        Me.Controls.Add(Me.pnlOperationComplete)
        Me.Controls.Add(Me.pnlStep6)
        Me.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmEasyMode"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Image Converter & Resizer"
        Me.pnlWizardHeader.ResumeLayout(False)
        Me.pnlStep1.ResumeLayout(False)
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlStep2.ResumeLayout(False)
        Me.pnlStep3.ResumeLayout(False)
        Me.pnlStep4.ResumeLayout(False)
        Me.pnlStep5.ResumeLayout(False)
        Me.pnlStep6.ResumeLayout(False)
        Me.pnlOperationComplete.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
