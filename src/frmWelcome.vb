Option Explicit On 

Imports System.ComponentModel
Imports System.Drawing
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms

Public Class frmWelcome

#Region " Windows Form Designer generated code "

	Private QuickTourSelected As Boolean = False	'Determines if user chose to view Quick-Tour at exit

#End Region

	Private Sub frmWelcome_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		'----------------------------------------------------------------------------------------------------------------
		'   Loads the form
		'----------------------------------------------------------------------------------------------------------------

		Icon = New Icon(Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream("Image_Converter_and_Resizer.Program Icon.ico"))
		' Any failure to read or parse the file falls through to the fallback text below.
		Try : RichTextBox.LoadFile(Application.StartupPath & "\Content\Welcome.rtf", RichTextBoxStreamType.RichText)	'Load Help information from file
		Catch : Me.RichTextBox.Text = "Unable to load content!" & vbCrLf & vbCrLf & _
				"Please, re-install Image Converter & Resizer from our website at:" & vbCrLf & _
				"http://www.velsator.com"
				' Selects exactly the 23 characters of "Unable to load content!", so this count
				' must change if that first line's wording changes.
				Me.RichTextBox.Select(0, 23)																			'Selects first line
				Me.RichTextBox.SelectionColor = Color.Red																'Sets first line to red

		End Try
	End Sub


	Private Sub cmdStartProgram_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStartProgram.Click
		'----------------------------------------------------------------------------------------------------------------
		'   Close form (and load program)
		'----------------------------------------------------------------------------------------------------------------
		Me.Close()
	End Sub

	Private Sub frmWelcome_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing
		'----------------------------------------------------------------------------------------------------------------
		'   Determines whether the user is aware of Quick-Tour
		'----------------------------------------------------------------------------------------------------------------

		If QuickTourSelected = False Then
			' Shown on every close, including the title-bar button, unless the tour link was used.
			MsgBox("You can view the Quick-Tour later by opening the Help Manual (F1)" & vbCrLf & "and choosing ""Getting Started"" from the left menu.", MsgBoxStyle.Information Or MsgBoxStyle.OKOnly)
		End If
	End Sub

	Private Sub lnkStartQuickTour_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lnkStartQuickTour.LinkClicked
		'------------------------------------------------------------------------------------------
		'   Displays help information in a separate form
		'	If this is the very first launch, starts the program after closing help
		'------------------------------------------------------------------------------------------

		QuickTourSelected = True																				'Help opened
		Dim HelpForm As New frmHelp("mk:@MSITStore:" & Application.StartupPath & "\Image Converter & Resizer.chm::/Pages/Getting%20Started.htm")
		HelpForm.WindowState = FormWindowState.Maximized														'Maximizes the form
		' ShowDialog blocks until the help form closes, so this form closes only after the tour
		' ends.
		HelpForm.ShowDialog(Me)																					'Displays form as a modal
		HelpForm.Dispose()
		' Closing runs from here with QuickTourSelected already True, so the reminder is skipped.
		cmdStartProgram_Click(Nothing, EventArgs.Empty)															'Force start the program

	End Sub

	Private Sub lnkWebsite_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lnkWebsite.LinkClicked
		' A failure to start the browser is ignored and the form stays open.
		On Error Resume Next
		Process.Start("http://www.velsator.com")
	End Sub

End Class
