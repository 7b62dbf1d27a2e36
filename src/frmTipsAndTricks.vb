' Shows a fixed set of fourteen usage tips, one at a time, in a text box, with Next and Previous
' buttons that wrap around at either end. Load fills the array and then calls ShowNextTip so the
' first tip appears. Both navigation paths share CurrentTip and rewrite the window title as a
' position counter.
Option Strict Off
Option Explicit On

Public Class frmTipsAndTricks
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starting at 0 lets the first ShowNextTip call during load advance to tip 1; once shown, the
    ''' value always stays between 1 and 14.
    ''' </summary>
    Dim CurrentTip As Integer = 0
	''' <summary>
	''' Indices run 0 to 14, but index 0 is never filled or shown, so UBound (14) equals the number
	''' of tips.
	''' </summary>
	Dim TipsAndTricks(14) As String

	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub

	Private Sub frmTipsAndTricks_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		' The icon comes from a resource embedded in the assembly, so this name must match the
		' embedded resource name exactly.
		Me.Icon = New System.Drawing.Icon(System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream("Image_Converter_and_Resizer.Program Icon.ico"))

        TipsAndTricks(1) = "You can generate a preview of any image in your imagelist by double clicking on it. The preview shows you what the image will look like after it has been processed."
        TipsAndTricks(2) = "You can Drag & Drop Image Files to your imagelist."
        TipsAndTricks(3) = "You can resize your images by using predefined sizes. Click on the ""Select Predefined Size"" link in the Resize tab."
        TipsAndTricks(4) = "You can add image files directly from your clipboard to your imagelist, by choosing the ""From Clipboard"" option in the ""File -> Add File(s)"" menu."
        TipsAndTricks(5) = "You can apply filters to your images by selecting ""Filters"" from the left menu."
        TipsAndTricks(6) = "The %OriginalLocation% and %OriginalFilename% variables are replaced by the original filepath and filename of the images."
        TipsAndTricks(7) = "You can convert Icons to BMP, JPG, GIF, TIFF or PNG."
        TipsAndTricks(8) = "You can define 'Custom' settings per image, by selecting the desired images and choosing the ""Custom"" setting. By default, all settings will be obtained from the ""Default"" profile, so you can customize only those things needed."
        TipsAndTricks(9) = "You can select multiple items in your imagelist, by holding down the <CTRL> key while selecting."
        TipsAndTricks(10) = "You can use the ""Add File(s)"" dialog to add multiple files at the same time, by holding down the <CTRL> key while selecting files."
        TipsAndTricks(11) = "Image Converter & Resizer can automatically create the folders in your output-path. For example: ""%OriginalLocation%\Modified Files"", where the folder ""Modified Files"" doesn't have to exist and can be created automatically."
        TipsAndTricks(12) = "You can retain the image proportions while resizing, by enabling the function ""Contrain Proportions"" in the ""Settings Dialog"", by clicking ""Settings"" on the Resize tab."
        TipsAndTricks(13) = "You can use hotkeys to control Image Converter & Resizer. The supported hotkeys are shown behind menu items."
        TipsAndTricks(14) = "You can specify the JPG Quality by clicking the ""Settings"" button behind the ""Output Format"" box on the Convert tab."
		' This must run after the array is filled; it moves CurrentTip from 0 to 1 and sets the
		' title to "(1/14)".
		ShowNextTip()
		' Gives Next the focus, so pressing Enter or Space steps through the tips.
		cmdNext.Select()
	End Sub

	Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
		ShowNextTip()
	End Sub

	Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
		Me.Close()
	End Sub

	Private Sub cmdPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrevious.Click
		CurrentTip = CurrentTip - 1
		' Wraps backwards: from tip 1 the counter drops to 0, which is below 1, so it jumps to the
		' last tip, 14.
		If CurrentTip < 1 Then
			CurrentTip = UBound(TipsAndTricks)
		End If
		txtTip.Text = TipsAndTricks(CurrentTip)
		Me.Text = "Tips and Tricks (" & CurrentTip & "/" & UBound(TipsAndTricks) & ")"
	End Sub

    Sub ShowNextTip()
        CurrentTip = CurrentTip + 1
        ' Wraps forwards: from tip 14 the counter becomes 15, which is above UBound, so it returns
        ' to 1.
        If CurrentTip > UBound(TipsAndTricks) Then
            CurrentTip = 1
        End If
        txtTip.Text = TipsAndTricks(CurrentTip)
        Me.Text = "Tips and Tricks (" & CurrentTip & "/" & UBound(TipsAndTricks) & ")"
    End Sub
End Class
