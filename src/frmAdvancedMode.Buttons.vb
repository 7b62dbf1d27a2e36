' Handles the process, exit and status-bar clicks of the advanced-mode form, with processing gated
' by the shared CheckTrial routine. CheckTrial compares a licence name and code from the registry;
' when they don't match, it counts runs in two places that must agree: the seconds of a data
' file's UTC write time, and a registry value holding that count plus 596. The process handler
' reads the three ByRef results, then shows either the expired-trial help page or the modal
' progress window.
#Region " Option Statements "
 
Option Explicit On 
 
#End Region

Imports System.IO

Partial Public Class frmAdvancedMode
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Friend WithEvents lvwImages As System.Windows.Forms.ListView

#End Region

#Region " - Process Button - "
    Private Sub cmdProcess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProcess.Click, mnuFile_ProcessImages.Click
        'Declare Variables
        Dim lInt_WinCount As Integer
        Dim lBln_TrialCrap As Boolean = False
        Dim lBln_Check As Boolean = False

        ' The exact status text is set while files are still being added, so processing is refused
        ' until it changes.
        If StatusBar.Panels(1).Text = " Adding File(s)..." Then 'Check if user is trying to 'Process' while adding files
            MsgBox("Adding File(s). Please, wait...", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If lvwImages.Items.Count = 0 Then 'Check if user is trying to 'Process' with no items in list
            MsgBox("Please, add some images to your list first!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        CheckTrial(lInt_WinCount, lBln_Check, lBln_TrialCrap)

        ' A refusal only counts when the trial path ran. A registered licence leaves lBln_Check
        ' False and skips this branch.
        If lBln_Check And lBln_TrialCrap Then
            Dim help As New frmHelp(Application.StartupPath & "\Content\TrialExpired.htm")
            help.ShowDialog(Me)
            help.Dispose()
        Else
            Dim frmProgressWindow_Load As New frmProgressWindow(Me) 'Load up "Process Window"
            If lBln_Check Then
                ' The count after this run is shown, so a count of 20 reads as 5 uses left.
                frmProgressWindow_Load.lblUsesLeft.Text = "You have " + CStr(25 - lInt_WinCount) + " uses left in your Trial Period."
                frmProgressWindow_Load.Height = 248
                frmProgressWindow_Load.lblUsesLeft.Visible = True
                frmProgressWindow_Load.lnkMoreInfo.Visible = True
                ' Above 19 the label turns orange. At 25 the red line below overrides it, with 0
                ' uses left.
                If lInt_WinCount > 19 Then : frmProgressWindow_Load.lblUsesLeft.ForeColor = Color.Orange : End If
                If lInt_WinCount = 25 Then : frmProgressWindow_Load.lblUsesLeft.ForeColor = Color.Red : End If
            End If
            frmProgressWindow_Load.ShowDialog(Me)
            ' Hide leaves the window behind its tray icon, whose click shows it again.
            If Not frmProgressWindow_Load.NotifyIcon.Visible Then frmProgressWindow_Load.Dispose()
            ' An Abort result from the progress window closes the whole application.
            If frmProgressWindow_Load.DialogResult = DialogResult.Abort Then cmdExit_Click(Nothing, EventArgs.Empty)
        End If
    End Sub

    ''' <summary>
    ''' The licence and trial check that processing runs behind, in Advanced and in Easy mode.
    ''' lBln_Check tells whether the trial path ran, lBln_TrialCrap whether it refused this run,
    ''' and lInt_WinCount is the run it counted.
    ''' </summary>
    Public Shared Sub CheckTrial(ByRef lInt_WinCount As Integer, ByRef lBln_Check As Boolean, ByRef lBln_TrialCrap As Boolean)
        'if Registered, skip over the trial code and go to "frmProgressWindow"
        If Registration.EncryptText(CStr(RegistryFunctions.LoadSetting("LicenseName", "", "Software\Image Converter & Resizer\Settings", False))) = RegistryFunctions.LoadSetting("LicenseCode", "", "Software\Image Converter & Resizer\Settings", False) _
        Then
            ' The name and code match, but a name with no inner space is still rejected. The
            ' stored name is overwritten with "Invalid", so the next check no longer matches.
            lBln_Check = False
            If InStr(Trim(CStr(RegistryFunctions.LoadSetting("LicenseName", "", "Software\Image Converter & Resizer\Settings", False))), " ") = 0 Then
                RegistryFunctions.SaveSetting("LicenseName", "Invalid", 0, "", "Software\Image Converter & Resizer\Settings", False, False)
                lBln_Check = True
                lBln_TrialCrap = True
            End If
        Else 'if they aren't registered, check if they have reached their limit of 'Processes'
            Try
                lBln_Check = True

                Dim confFile As FileInfo = New FileInfo(System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Image Converter & Resizer\icr.conf")
                If confFile.Exists Then
                    ' The run count lives in the seconds field of the file's write time, so it can
                    ' only range from 0 to 59.
                    lInt_WinCount = confFile.LastWriteTimeUtc.Second
                    ' The file and registry counts must agree. For example, seconds 3 with pSize
                    ' 599 passes, while any mismatch refuses the run.
                    If lInt_WinCount = (CInt(RegistryFunctions.LoadSetting("pSize", 0, "Software\Image Converter & Resizer\Settings", False)) - 596) Then
                        ' A count of 24 still passes and becomes 25. A count of 25 is refused.
                        If lInt_WinCount > 24 Then
                            lBln_TrialCrap = True
                        Else
                            lInt_WinCount = lInt_WinCount + 1
                            ' The timestamp and registry are advanced together so the next run
                            ' finds them equal again.
                            confFile.LastWriteTimeUtc = confFile.LastWriteTimeUtc.AddSeconds(1)
                            RegistryFunctions.SaveSetting("pSize", CStr(lInt_WinCount + 596), 0, "", "Software\Image Converter & Resizer\Settings", False, False)
                        End If
                    Else
                        lBln_TrialCrap = True
                    End If
                Else
                    Dim objStreamWriter As StreamWriter
                    ' A pSize of -1 means the setting is absent, which is treated as the first
                    ' run. If pSize exists but the file is gone, the run is refused instead.
                    If RegistryFunctions.LoadSetting("pSize", -1, "Software\Image Converter & Resizer\Settings", False) = -1 Then
                        Dim dir As DirectoryInfo = New DirectoryInfo(System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Image Converter & Resizer")
                        If dir.Exists = False Then
                            dir.Create()
                        End If
                        objStreamWriter = File.CreateText(confFile.FullName)
                        objStreamWriter.WriteLine("ÿÿÿßÿÿÿ" & ChrW(1) & "f   " & ChrW(27) & "   " & ChrW(6) & ChrW(14) & ChrW(1) & "  HGÿÿÿßÿÿÿPSubItem" & ChrW(1) & "µ   " & ChrW(27) & "  U" & ChrW(1) & " 0" & ChrW(1) & "c   " & ChrW(27) & "ÿÿÿßÿÿ " & ChrW(6) & ChrW(11) & ChrW(1) & " \" & ChrW(6) & " KBµ   " & vbTab & "¶   " & ChrW(1) & "Iÿÿÿßÿÿÿ        " & ChrW(24) & " " & ChrW(1) & "   " & ChrW(1) & "Gÿÿÿßÿÿÿ ")
                        objStreamWriter.Close()
                        ' The file gets a fixed write time whose seconds field is 1. This matches
                        ' the stored 597 (596 + 1) and the count of 1 below.
                        confFile.LastWriteTimeUtc = New Date(2004, 5, 10, 20, 9, 1)
                        RegistryFunctions.SaveSetting("pSize", "597", 0, "", "Software\Image Converter & Resizer\Settings", False, False)
                        lInt_WinCount = 1
                    Else
                        lBln_TrialCrap = True
                    End If
                End If
            Catch
                ' Any failure while reading or writing the file or the registry refuses the run
                ' rather than allowing it.
                lBln_TrialCrap = True
            End Try
        End If
    End Sub
#End Region

#Region " - Exit Button - "
    Public Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFile_Exit.Click, cmdExit.Click
        Application.Exit() ' Exit Program
    End Sub
#End Region


#Region " - About Button - "
    Private Sub StatusBar_PanelClick(ByVal sender As Object, ByVal e As System.Windows.Forms.StatusBarPanelClickEventArgs) Handles StatusBar.PanelClick
        ' InStr returns the match position, so any panel whose text contains "Version" opens the
        ' About box.
        If InStr(e.StatusBarPanel.Text, "Version") Then
            mnuHelp_About_Click(Nothing, EventArgs.Empty)
        End If
    End Sub
#End Region

End Class
