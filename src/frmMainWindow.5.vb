Option Strict Off
Option Explicit On

Imports GIFConversion
Imports Image_Converter_and_Resizer.modCommonRoutines

Partial Public Class frmMainWindow
    Inherits System.Windows.Forms.Form

#Region "Status Bar Routines"
	''' <summary>
	''' Any panel whose text contains "Version" matches; InStr's position counts as True unless it
	''' is zero.
	''' </summary>
	Private Sub StatusBar_PanelClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.StatusBarPanelClickEventArgs) Handles StatusBar.PanelClick
		'PURPOSE: If they click on the version info then show the About window

        If InStr(e.StatusBarPanel.Text, "Version") Then
            ' The About handler gets Nothing as sender, so it must not rely on it.
            mnuHelp_About_Click(Nothing, System.EventArgs.Empty)
        End If

    End Sub

#End Region


End Class
