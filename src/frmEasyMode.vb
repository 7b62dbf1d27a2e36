' Declares the form's controls and menu items as Friend WithEvents fields in this part of the
' partial class frmEasyMode, so handler methods in the class can bind to their events with Handles
' clauses. Each field is Nothing until assigned. Reassigning a WithEvents field moves its Handles
' wiring from the old object to the new one.
Imports System.Drawing.Imaging
Imports Microsoft.Win32
Imports System.Runtime.CompilerServices
Imports System.Windows.Forms

Partial Public Class frmEasyMode
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' MenuItem and ContextMenu are the classic Windows Forms menu types, and their Click events
    ''' reach handlers through these WithEvents fields.
    ''' </summary>
    Friend WithEvents mnuAddFilesContextMenu_AddFiles As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAddFilesContextMenu_AddDirectory As System.Windows.Forms.MenuItem

    Friend WithEvents RemoveContextMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuRemoveContextMenu_RemoveItems As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRemoveContextMenu_ClearList As System.Windows.Forms.MenuItem
    Friend WithEvents lblConvertImages As System.Windows.Forms.Label
    Friend WithEvents chkConvertImages As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A ListBox reports its choice through SelectedIndex, which is -1 when nothing is selected, so
    ''' code that reads the chosen format must handle that case.
    ''' </summary>
    Friend WithEvents lstOutputFormat As System.Windows.Forms.ListBox
    Friend WithEvents lblJPEGQuality As System.Windows.Forms.Label
    Friend WithEvents cmbJPEGQuality As System.Windows.Forms.ComboBox
    Friend WithEvents pnlStep2 As System.Windows.Forms.Panel
    Friend WithEvents pnlStep3 As System.Windows.Forms.Panel
    Friend WithEvents chkResizeImages As System.Windows.Forms.CheckBox
    Friend WithEvents lblResizeImages As System.Windows.Forms.Label
    Friend WithEvents lblWidth As System.Windows.Forms.Label
    Friend WithEvents lblHeight As System.Windows.Forms.Label
    ''' <summary>
    ''' TextBox.Text is a string, so using it as a pixel size needs parsing that copes with empty or
    ''' non-numeric input.
    ''' </summary>
    Friend WithEvents txtWidth As System.Windows.Forms.TextBox
    Friend WithEvents txtHeight As System.Windows.Forms.TextBox
    Friend WithEvents chkConstrainProportions As System.Windows.Forms.CheckBox
    Friend WithEvents lblConstrainProportions As System.Windows.Forms.Label
    Friend WithEvents pnlStep4 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Radio buttons that share one parent container uncheck each other automatically, so within
    ''' that container only one of these two can be checked.
    ''' </summary>
    Friend WithEvents optSpecifyWidth As System.Windows.Forms.RadioButton
    Friend WithEvents optSpecifyHeight As System.Windows.Forms.RadioButton
    Friend WithEvents lblModifyImages As System.Windows.Forms.Label
    Friend WithEvents lblCheckFilters As System.Windows.Forms.Label
    ''' <summary>
    ''' In a CheckedListBox the checked items (CheckedItems) are separate from the selected item, so
    ''' code that reads which filters apply must use the checked set.
    ''' </summary>
    Friend WithEvents lstFilters As System.Windows.Forms.CheckedListBox
    Friend WithEvents cmdFilterSettings As System.Windows.Forms.Button
    Friend WithEvents pnlStep5 As System.Windows.Forms.Panel
    Friend WithEvents lblOutputLocationHelp As System.Windows.Forms.Label
    Friend WithEvents lblOutputLocation As System.Windows.Forms.Label
    Friend WithEvents txtOutputLocation As System.Windows.Forms.TextBox
    Friend WithEvents chkUseOriginalLocation As System.Windows.Forms.CheckBox
    Friend WithEvents cmdChooseOutputLocation As System.Windows.Forms.Button
    Friend WithEvents lblOutputFile As System.Windows.Forms.Label
    Friend WithEvents lblOutputFileHelp As System.Windows.Forms.Label
    Friend WithEvents FocusButton As System.Windows.Forms.Button
    Friend WithEvents txtOutputFilename As System.Windows.Forms.TextBox
    Friend WithEvents mnuAddFilesContextMenu_Separator1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAddFilesContextMenu_ImageFromClipboard As System.Windows.Forms.MenuItem
    Friend WithEvents pnlStep6 As System.Windows.Forms.Panel
    Friend WithEvents lblTotalProgress As System.Windows.Forms.Label
    ''' <summary>
    ''' A ProgressBar throws ArgumentOutOfRangeException when Value is set outside Minimum to
    ''' Maximum, so updates must stay within that range.
    ''' </summary>
    Friend WithEvents prbTotalProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents prbCurrentImage As System.Windows.Forms.ProgressBar
    Friend WithEvents lblCurrentImage As System.Windows.Forms.Label
    Friend WithEvents lblCurrentImageHeading As System.Windows.Forms.Label
    Friend WithEvents pnlOperationComplete As System.Windows.Forms.Panel
    Friend WithEvents lblOperationComplete As System.Windows.Forms.Label
    ''' <summary>
    ''' LinkLabel raises LinkClicked when its link text is clicked, and that is the event handlers
    ''' normally attach to.
    ''' </summary>
    Friend WithEvents lnkCloseApplication As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkCreateNewList As System.Windows.Forms.LinkLabel
    Friend WithEvents lblWwyltd As System.Windows.Forms.Label
    Friend WithEvents cmdHelp As System.Windows.Forms.Button
    Friend WithEvents lblLine As System.Windows.Forms.Label
    ''' <summary>
    ''' Menu items appear in a ContextMenu only once they are added to its MenuItems collection.
    ''' </summary>
    Friend WithEvents HelpContextMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuHelpContextMenu_HelpManual As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelpContextMenu_TipsandTricks As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelpContextMenu_Register As System.Windows.Forms.MenuItem

#End Region

End Class
