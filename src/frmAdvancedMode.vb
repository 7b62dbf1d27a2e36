' Declares the Windows Forms controls of a form that inherits Form, as Friend WithEvents fields so
' other code in the assembly can reach them and handler methods can attach through Handles
' clauses. The fields only declare types; they stay Nothing until something assigns them. Panels
' group the controls by setting area: convert, resize, rename and filters, each with its own
' "obtain settings from defaults" check box.
Partial Public Class frmAdvancedMode
    Inherits System.Windows.Forms.Form

#Region "Control Declarations"

    ''' <summary>
    ''' ColumnHeader objects are the columns of a ListView, so these three fields take effect only
    ''' once added to a list view's Columns collection.
    ''' </summary>
    Friend WithEvents clmDimensions As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmUseSetting As System.Windows.Forms.ColumnHeader
    Friend WithEvents pnlConfigureSettings As System.Windows.Forms.Panel
    Friend WithEvents lblConfigureSettings As System.Windows.Forms.Label
    Friend WithEvents pnlLeftMenu As System.Windows.Forms.Panel
    Friend WithEvents BottomLine As System.Windows.Forms.Label
    Friend WithEvents pnlConvert As System.Windows.Forms.Panel
    ''' <summary>
    ''' MenuItem is the classic menu type used with MainMenu or ContextMenu, not the
    ''' ToolStripMenuItem of MenuStrip.
    ''' </summary>
    Friend WithEvents mnuEdit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuView As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    ''' <summary>
    ''' These command fields are PictureBox controls, not Buttons, so clicks arrive through Click
    ''' events and they get no button focus or Enter-key behavior.
    ''' </summary>
    Friend WithEvents cmdAdd As System.Windows.Forms.PictureBox
    Friend WithEvents cmdDel As System.Windows.Forms.PictureBox
    Friend WithEvents cmdInfo As System.Windows.Forms.PictureBox
    Friend WithEvents cmdFilters As System.Windows.Forms.PictureBox
    Friend WithEvents cmdRename As System.Windows.Forms.PictureBox
    Friend WithEvents cmdResize As System.Windows.Forms.PictureBox
    Friend WithEvents cmdConvert As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Radio buttons that share one parent container uncheck each other automatically.
    ''' </summary>
    Friend WithEvents optDefault As System.Windows.Forms.RadioButton
    Friend WithEvents optCustom As System.Windows.Forms.RadioButton
    Friend WithEvents chkObtainConvertSettingsFromDefaults As System.Windows.Forms.CheckBox
    Friend WithEvents chkConvertImage As System.Windows.Forms.CheckBox
    Friend WithEvents lblOutputFormat As System.Windows.Forms.Label
    Friend WithEvents cmdConvertSettings As System.Windows.Forms.Button
    Friend WithEvents cmbOutputFormat As System.Windows.Forms.ComboBox
    Friend WithEvents chkResizeImage As System.Windows.Forms.CheckBox
    Friend WithEvents pnlResize As System.Windows.Forms.Panel
    Friend WithEvents chkObtainResizeSettingsFromDefaults As System.Windows.Forms.CheckBox
    Friend WithEvents cmdResizeSettings As System.Windows.Forms.Button
    Friend WithEvents lblUnits As System.Windows.Forms.Label
    Friend WithEvents lblHeight As System.Windows.Forms.Label
    Friend WithEvents cmbUnits As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Width and height are free-text boxes, so any numeric use needs parsing and may meet empty or
    ''' non-numeric text.
    ''' </summary>
    Friend WithEvents txtHeight As System.Windows.Forms.TextBox
    Friend WithEvents txtWidth As System.Windows.Forms.TextBox
    Friend WithEvents lblWidth As System.Windows.Forms.Label
    Friend WithEvents lblUseSetting As System.Windows.Forms.Label
    Friend WithEvents chkObtainRenameSettingsFromDefaults As System.Windows.Forms.CheckBox
    Friend WithEvents lblLocation As System.Windows.Forms.Label
    Friend WithEvents txtLocation As System.Windows.Forms.TextBox
    Friend WithEvents txtFilename As System.Windows.Forms.TextBox
    Friend WithEvents lblFilename As System.Windows.Forms.Label
    ''' <summary>
    ''' A LinkLabel raises LinkClicked when its link area is clicked.
    ''' </summary>
    Friend WithEvents hlpRename As System.Windows.Forms.LinkLabel
    Friend WithEvents pnlRename As System.Windows.Forms.Panel
    Friend WithEvents chkOverwriteExistingImage As System.Windows.Forms.CheckBox
    Friend WithEvents chkObtainFilterSettingsFromDefaults As System.Windows.Forms.CheckBox
    Friend WithEvents hlpFilters As System.Windows.Forms.LinkLabel
    Friend WithEvents lblFiltersHelp As System.Windows.Forms.Label
    ''' <summary>
    ''' A CheckedListBox tracks each item's check state separately from its selection.
    ''' </summary>
    Friend WithEvents lstFilters As System.Windows.Forms.CheckedListBox
    Friend WithEvents cmdFilterSettings As System.Windows.Forms.Button
    Friend WithEvents cmdFilterInfo As System.Windows.Forms.Button
    Friend WithEvents pnlFilters As System.Windows.Forms.Panel
    Friend WithEvents clmFilepath As System.Windows.Forms.ColumnHeader

#End Region
End Class
