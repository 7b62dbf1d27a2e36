' Starts the program and defines the advanced-mode window: Main runs a message loop on a new
' instance, the constructor builds its controls, and Dispose frees the designer's container before
' the base form. The form also holds helper objects, each given this form, plus shared state such
' as the current list name.
Partial Public Class frmAdvancedMode
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment for COM-based features such as the clipboard
    ''' and drag and drop.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        Application.Run(New frmAdvancedMode)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit Dispose, not during finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlImageFiles As System.Windows.Forms.Panel
    Friend WithEvents MainMenu As System.Windows.Forms.MainMenu
    Friend WithEvents lblImageFiles As System.Windows.Forms.Label
    Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
    Friend WithEvents clmFilename As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmSize As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmType As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmDateModified As System.Windows.Forms.ColumnHeader

    Public CurrentList As String = "<Untitled List>", ImageProfilesList As New ArrayList, AllowChanges As Boolean = True, PreviousViewMode As String = "Convert"

    ''' <summary>
    ''' These initializers run after MyBase.New but before InitializeComponent, so the helpers
    ''' receive a form whose controls do not exist yet.
    ''' </summary>
    Public LoadSettings As New LoadSettings(Me)
    Public SaveSettings As New SaveSettings(Me)
    Public UpdateGUI As New UpdateGUI(Me)
    Public ListviewFunctions As New ListviewFunctions(Me)
    ''' <summary>
    ''' This field stays Nothing until other code assigns it.
    ''' </summary>
    Public CustomStatusBarPanel As CustomStatusBarPanel

End Class
