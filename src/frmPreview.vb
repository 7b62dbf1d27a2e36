Option Strict On
Option Explicit On 
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Threading


Public Class frmPreview

	Private MainWindowRef As frmAdvancedMode
	Private ListIndex As Integer
	Private Thread As System.Threading.Thread
	Private ThreadEnded As Boolean = False
	Private OriginalImage As Image = Nothing
	Private PreviewImage As System.Drawing.Bitmap = Nothing
	Private pnlOriginalPercentageUsed As Integer = 50

	Public Sub New(ByVal objMainWindow As frmAdvancedMode, ByVal intListIndex As Integer)
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call.
		MainWindowRef = objMainWindow
		ListIndex = intListIndex
	End Sub

	Private Sub frmPreview_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Me.Icon = New System.Drawing.Icon(System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream("Image_Converter_and_Resizer.Program Icon.ico"))

		' Any leftover preview file is removed first, so a stale result is never loaded if
		' generation does not write a new one.
		If File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Image Converter & Resizer\Preview.img") Then
			Dim info As FileInfo = New FileInfo(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Image Converter & Resizer\Preview.img")
			info.Delete()
		End If

		Thread = New System.Threading.Thread(AddressOf GeneratePreview)
		Thread.Name = "GeneratePreview"
		' Started once the window is up: Mono raises Load before it notes the window's thread, and
		' until then Invoke runs the call on the thread that makes it.
		Me.BeginInvoke(New MethodInvoker(AddressOf Thread.Start))
	End Sub

	Private Sub frmPreview_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		If e.KeyCode = Keys.Escape Then
			Me.Close()
		End If
	End Sub

	''' <summary>
	''' This runs on the thread started in Load. Any failure shows the message and closes the
	''' window.
	''' </summary>
	Public Sub GeneratePreview()
		Try
			Dim ImageFunctionsReference As ImageFunctions = New ImageFunctions()
			ImageFunctionsReference.GeneratePreview(MainWindowRef, ListIndex)

			OriginalImage = Bitmap.FromFile(MainWindowRef.lvwImages.Items(ListIndex).SubItems(6).Text)
			PreviewImage = CType(Bitmap.FromFile(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Image Converter & Resizer", "Preview.img")), System.Drawing.Bitmap)

			' The window's controls are set on the window's own thread.
			Me.Invoke(New MethodInvoker(Sub()
											' The panes show 32bpp copies: Mono paints no 24bpp image (JPEG, BMP) that FromFile loaded.
											imgOriginal.Image = New Bitmap(OriginalImage)
											imgPreview.Image = New Bitmap(PreviewImage)
											pnlProgress.Visible = False
										End Sub))
		Catch ex As Exception
			' The message box and the closing too: the box disables the program's other windows while it shows.
			Me.Invoke(New MethodInvoker(Sub() MsgBox("Error Occured!" & ControlChars.NewLine & ControlChars.NewLine & "Error Details: " & ControlChars.NewLine & ex.Message, MsgBoxStyle.Critical)))
			ThreadEnded = True
			Me.Invoke(New MethodInvoker(AddressOf Close))
		End Try
	End Sub

	' Shown too: Mono scales the form's controls after Load, which leaves the panels overlapping.
	Private Sub frmPreview_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize, MyBase.Shown
		pnlOriginal.Width = CInt(Me.Width / 100 * pnlOriginalPercentageUsed)
	End Sub

	Private Sub Splitter_SplitterMoved(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles Splitter.SplitterMoved
		' Stored as a whole percent of the form width, so resizing keeps the split. For example,
		' 300 / 600 * 100 = 50, and a form 800 wide then gives 400.
		pnlOriginalPercentageUsed = CInt((pnlOriginal.Width / Me.Width) * 100)
	End Sub

	Private Sub pnlOriginal_Scroll(ByVal sender As Object) Handles pnlOriginal.Scroll
		' AutoScrollPosition reads back as negative offsets but is set with positive ones, so the
		' values are negated to keep both panels scrolled to the same spot.
		pnlPreview.AutoScrollPosition = New Drawing.Point(-pnlOriginal.AutoScrollPosition.X, -pnlOriginal.AutoScrollPosition.Y)
	End Sub

	Private Sub pnlPreview_Scroll(ByVal sender As Object) Handles pnlPreview.Scroll
		pnlOriginal.AutoScrollPosition = New Drawing.Point(-pnlPreview.AutoScrollPosition.X, -pnlPreview.AutoScrollPosition.Y)
	End Sub

	Private Sub frmPreview_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
		' ThreadEnded is set only when generation fails, so the worker's own Close call is not
		' cancelled by this prompt.
		If Thread.IsAlive And ThreadEnded = False Then
			MsgBox("Generating Preview. Please, wait...", MsgBoxStyle.Exclamation)
			e.Cancel = True
		Else
			If Not imgOriginal Is Nothing Then
				imgOriginal.Dispose()
				imgOriginal = Nothing
			End If

			' Images loaded with FromFile keep their files open until they are disposed.
			If Not OriginalImage Is Nothing Then
				OriginalImage.Dispose()
				OriginalImage = Nothing
			End If

			If Not PreviewImage Is Nothing Then
				PreviewImage.Dispose()
				PreviewImage = Nothing
			End If
		End If
	End Sub

	Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		Me.Close()
	End Sub
End Class
