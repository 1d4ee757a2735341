' Handles menu, button, tab and tray events on the main Mouse form. Most handlers do one of three
' things: open a topic in the compiled help file beside the executable, hand a web address to
' ShellExecuteURL, or show another form. A few do more: they print the selected API profile,
' switch between the basic and dictation panels, restrict the Options tab for unregistered copies,
' count uses on the trial manager, and load a double-clicked API command into its editing form.
' Several handlers index a list with a control's selected index, so lAPIS must match lboxApis and
' lAPICommandsInListBox must match lstViewAPI row for row. Errors in the guarded handlers go to
' RuntimeError with a short tag naming the handler.
#Region "Imports"
Imports System.Math
Imports System.Convert
Imports System.Runtime.InteropServices
Imports daltavo.Utilities
Imports daltavo.Macro
Imports Microsoft.Win32
Imports System.ComponentModel
Imports System.Runtime.Serialization.Formatters.Binary
Imports Devart.Data.SQLite
#End Region

Partial Friend Class Mouse
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fields of 4, 2, 2 and 8 bytes give the 16-byte GUID layout. Data4 is declared with
    ''' VBFixedArray(7) but holds no array until Initialize runs.
    ''' </summary>
    Private Structure GUID
        Dim Data1 As Integer
        Dim Data2 As Short
        Dim Data3 As Short
        <VBFixedArray(7)> Dim Data4() As Byte

        Public Sub Initialize()
            ' An upper bound of 7 gives eight bytes, indices 0 to 7, which matches the declared
            ' fixed size.
            ReDim Data4(7)
        End Sub
    End Structure

    ''' <summary>
    ''' Four Integer edges in left, top, right, bottom order, the layout of a Win32 RECT.
    ''' </summary>
    Private Structure RECT
        Dim Left_Renamed As Integer
        Dim Top_Renamed As Integer
        Dim Right_Renamed As Integer
        Dim Bottom_Renamed As Integer
    End Structure

#Region "APIs"
    ''' <summary>
    ''' Checks for an empty list first, then for no selection, showing a five-second dialog and
    ''' returning in either case. Only when a profile is selected does it go on to print.
    ''' </summary>
    Private Sub btnPrintAPI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintAPI.Click
        Try
            If lboxApis.Items.Count = 0 Then
                callTimedDialog("Cannot Print an API Profile", "You must create an API Profile first", 5000, True)
                Exit Sub
            End If
            If lboxApis.SelectedItems.Count = 0 Then
                callTimedDialog("Cannot Print an API Profile", "You must select an API Profile from the list first", 5000, True)
                Exit Sub
            End If
            ' The lboxApis selected index is used directly on lAPIS, so both must hold the
            ' profiles in the same order. The profile's voice and quit commands are passed
            ' alongside the profile itself.
            PrintCommandsFunctions.printApiProfile(lAPIS(lboxApis.SelectedIndex), lAPIS(lboxApis.SelectedIndex).voiceCommand, lAPIS(lboxApis.SelectedIndex).quitCommand)
        Catch exc As Exception
            ' The tag inside the message identifies this handler in the error report, and the
            ' stack trace is passed along with it.
            RuntimeError("daltavo Error", exc.Message & vbNewLine & "fmou_BPA_C" & vbNewLine & "err", "", "", exc.StackTrace, "", False)
        End Try
    End Sub
#End Region

    Private Sub mnuTurnOffCommands_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTurnOffCommands.Click
        frmTabOptionsControl.Show()
    End Sub

    Private Sub mnuMoreGameProfiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMoreGameProfiles.Click
        ' Switches the main form to TabPage11 before opening the import and export form, so that
        ' tab is showing behind it.
        TabStrip1.SelectTab(TabPage11)
        frmImportExportProfile.Show()
    End Sub

#Region "Help Level 2 (Help Phase 2)"

    Private Sub Command5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command5.Click
        Dim hwnd, VarWinHelpVar As Integer
        ' Each help handler passes the form's window handle as owner and a path of the form
        ' file.chm::/page.html, sometimes with an anchor. HH_DISPLAY_TOPIC asks HtmlHelp to open
        ' that page.
        hwnd = Me.Handle.ToInt32()
        VarWinHelpVar = HtmlHelp(hwnd, My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/tab_search.html#search_regular", HH_DISPLAY_TOPIC, 0)
    End Sub

    Private Sub Label50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label50.Click
    End Sub

    Private Sub mnuAPI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAPI.Click
        Dim hwnd, VarWinHelpVar As Integer
        hwnd = Me.Handle.ToInt32()
        VarWinHelpVar = HtmlHelp(hwnd, My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/tab_api.html", HH_DISPLAY_TOPIC, 0)
    End Sub

#End Region


    Private Sub btnOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOption.Click
        Try
            frmOptionsAudio.Show()
            ' The form is shown first so its window exists before SetTopMostWindow pins it above
            ' other windows.
            SetTopMostWindow(frmOptionsAudio, True)
        Catch exc As Exception
            RuntimeError("daltavo Error", exc.Message & vbNewLine & "fmou_BO_C" & vbNewLine & "err", "", "", exc.StackTrace, "", False)
        End Try

    End Sub


    Private Sub tabBasicBasic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabBasicBasic.Click
        fmBasicBasic.Visible = True
        fmBasicDictation.Visible = False
    End Sub

    Private Sub tabBasicJotANote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabBasicJotANote.Click
        fmBasicBasic.Visible = False
        fmBasicDictation.Visible = True
    End Sub

    ''' <summary>
    ''' Index 0 shows the basic panel and index 1 shows the dictation panel. Any other index leaves
    ''' both panels as they were.
    ''' </summary>
    Private Sub tabStripBasic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabStripBasic.Click
        If tabStripBasic.SelectedIndex = 0 Then
            fmBasicBasic.Visible = True
            fmBasicDictation.Visible = False
        ElseIf tabStripBasic.SelectedIndex = 1 Then
            fmBasicDictation.Visible = True
            fmBasicBasic.Visible = False
        End If
    End Sub


    Private Sub mnuTellAFriend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTellAFriend.Click
        Dim sURL As String = "http://speechcommands.example/tellafriend.html"
        ' The address goes to ShellExecuteURL with no verb, parameters or working directory; the
        ' other link handlers below follow the same pattern.
        ShellExecuteURL(0, Nothing, sURL, Nothing, Nothing, 1)
    End Sub


    Private Sub ContactUsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContactUsToolStripMenuItem.Click
        ShellExecuteURL(0, Nothing, "http://speechcommands.example/contactus.html", Nothing, Nothing, 1)
    End Sub

    Private Sub TakeASurveyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TakeASurveyToolStripMenuItem.Click
        Dim sURL As String = "http://www.surveymonkey.com/s/YOUR_SURVEY_ID"
        ShellExecuteURL(0, Nothing, sURL, Nothing, Nothing, 1)
    End Sub

#Region "Gaming Level 2 (Help Phase 2)"

    Private Sub mnuGamingDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGamingDownload.Click
        Dim hwnd, VarWinHelpVar As Integer
        hwnd = Me.Handle.ToInt32()
        VarWinHelpVar = HtmlHelp(hwnd, My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/tab_gaming_share.html", HH_DISPLAY_TOPIC, 0)
    End Sub

    Private Sub mnuVoIP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVoIP.Click
        Dim hwnd, VarWinHelpVar As Integer
        hwnd = Me.Handle.ToInt32()
        VarWinHelpVar = HtmlHelp(hwnd, My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/tab_ventrilo.html", HH_DISPLAY_TOPIC, 0)
    End Sub

#End Region

#Region "Help Level 1 (Help Phase 2)"

    Private Sub mnuTurningOffCommands_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTurningOffCommands.Click
        Dim hwnd, VarWinHelpVar As Integer
        hwnd = Me.Handle.ToInt32()
        VarWinHelpVar = HtmlHelp(hwnd, My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/tab_turning_on_off.html", HH_DISPLAY_TOPIC, 0)
    End Sub

    Private Sub mnuAudioOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAudioOptions.Click
        Dim hwnd, VarWinHelpVar As Integer
        hwnd = Me.Handle.ToInt32()
        VarWinHelpVar = HtmlHelp(hwnd, My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/tab_audio.html", HH_DISPLAY_TOPIC, 0)
    End Sub

    Private Sub mnuWebcam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWebcam.Click
        Dim hwnd, VarWinHelpVar As Integer
        hwnd = Me.Handle.ToInt32()
        VarWinHelpVar = HtmlHelp(hwnd, My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/tab_web_camera_chat.html", HH_DISPLAY_TOPIC, 0)
    End Sub

#End Region


    Private Sub pctCoverUpFlashForBeta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pctCoverUpFlashForBeta.Click
        Dim sURL As String = "http://beta.speechcommands.example/beta_share.html"
        ShellExecuteURL(0, Nothing, sURL, Nothing, Nothing, 1)
    End Sub
    Private Sub pctCoverUpFlashForBeta_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles pctCoverUpFlashForBeta.MouseHover
        Cursor.Current = Cursors.Hand
    End Sub
    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' Opens the same page as the picture click above.
        Dim sURL As String = "http://beta.speechcommands.example/beta_share.html"
        ShellExecuteURL(0, Nothing, sURL, Nothing, Nothing, 1)
    End Sub

    Private Sub mnuUpgradeUpgrade_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUpgradeUpgrade.Click
        Dim sURL As String = "http://www.speechcommands.example/purchaseupgrade.php"
        ShellExecuteURL(0, Nothing, sURL, Nothing, Nothing, 1)
    End Sub

    Private Sub mnuUpgradeActivateHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUpgradeActivateHelp.Click
        Dim hwnd, VarWinHelpVar As Integer
        hwnd = Me.Handle.ToInt32()
        VarWinHelpVar = HtmlHelp(hwnd, My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/activation.html", HH_DISPLAY_TOPIC, 0)
    End Sub

    Private Sub mnuUpgradeActivate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUpgradeActivate.Click
        frmActivation.Show()
    End Sub

    Private Sub DeactivateThisComputerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeactivateThisComputerToolStripMenuItem.Click
        deactivateThisCopy()
    End Sub

    Private Sub TabStrip1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabStrip1.SelectedIndexChanged
        Try
            ' Matches on the tab caption, so renaming the Options tab stops this check from
            ' firing. It only turns option controls off for unregistered copies and never turns
            ' them back on here. If no tab is selected, SelectedTab is Nothing and the exception
            ' goes to the Catch.
            If TabStrip1.SelectedTab.Text = "Options" AndAlso Not oManageTrial.isRegistered() Then
                manageOptionControls(False)
            End If
        Catch exc As Exception
            RuntimeError("daltavo Error", exc.Message & vbNewLine & "fMou_TS_SIC" & vbNewLine & "err", "", "", exc.StackTrace, "", False)
        End Try
    End Sub


    Private Sub NotifyIcon1_BalloonTipClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotifyIcon1.BalloonTipClicked
        ' The site opens only when balloons are off and the copy is unregistered. If either flag
        ' is True, the click does nothing.
        If Not bShowBalloons And Not bIsRegistered Then
            ShellExecuteURL(0, Nothing, "http://www.speechcommands.example/", Nothing, Nothing, 1)
        End If
    End Sub

    Private Sub ckBalloons_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckBalloons.CheckedChanged
        ' Every change of the check box, whether to on or off, records one use with the trial
        ' manager.
        oManageTrial.addUse()
    End Sub

    Private Sub lstViewAPI_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstViewAPI.DoubleClick
        frmAPIListCommands.Show()
        ' Expects a selected row and reads only the first one. Its index must point at the same
        ' command in lAPICommandsInListBox, since all five text fields are filled from that entry.
        Dim iItem As Integer = lstViewAPI.SelectedItems(0).Index
        frmAPIListCommands.txtDescription.Text = lAPICommandsInListBox(iItem).description
        frmAPIListCommands.txtParam.Text = lAPICommandsInListBox(iItem).param
        frmAPIListCommands.txtProgram.Text = lAPICommandsInListBox(iItem).programPathFile
        frmAPIListCommands.txtUrlParam.Text = lAPICommandsInListBox(iItem).urlParameter
        frmAPIListCommands.txtVoiceCommand.Text = lAPICommandsInListBox(iItem).voiceCommand
        ' The form's Save edits its own focused row, which its list holds in the same order.
        frmAPIListCommands.lstViewAPI.FocusedItem = frmAPIListCommands.lstViewAPI.Items(iItem)
        frmAPIListCommands.pctNew.Visible = True
        ' A command whose description is exactly "quit command" gets the message panel instead of
        ' the new-command panel. The message is the voice command in upper case followed by "exits
        ' the API", so a voice command of "stop" shows "STOP exits the API".
        If lAPICommandsInListBox(iItem).description = "quit command" Then
            frmAPIListCommands.lblMessageTitle.Text = "Quit Command"
            frmAPIListCommands.lblMessage.Text = UCase(frmAPIListCommands.txtVoiceCommand.Text) & " " & "exits the API"
            frmAPIListCommands.pctNew.Visible = False
            frmAPIListCommands.pctMessage.Visible = True
            frmAPIListCommands.pctDefault.Visible = False
        Else
            frmAPIListCommands.pctNew.Visible = True
            frmAPIListCommands.pctMessage.Visible = False
            frmAPIListCommands.pctDefault.Visible = False

        End If

        ' Delete is enabled for both kinds of command, quit commands included.
        frmAPIListCommands.btnDelete.Enabled = True
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        frmTranscribe.Show()
    End Sub

    Private Sub lstViewDictation_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstViewDictation.DoubleClick
    End Sub
End Class
