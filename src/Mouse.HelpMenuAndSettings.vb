' Handles the Mouse form's help and profile menus and the settings controls on its tabs. Help
' items open topics inside a compiled HTML Help file in the application folder, and support and
' tutorial items pass a web address to the shell. Settings handlers save choices to mouse.ini
' under dataFilesLoc, either directly with WritePrivateProfileString or through writeINI. They
' also update shared globals such as gMouseClick and sChatClient. Profile and import items hide
' this form before showing another one, and most settings handlers pass caught exceptions to
' RuntimeError with a tag naming the handler.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class Mouse
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Each help handler builds a path of the form file.chm::/page.html, which HTML Help reads as a
    ''' topic inside the compiled file. Passing this form's handle makes the help window owned by
    ''' it, and command 0 asks for that topic to be displayed.
    ''' </summary>
    Public Sub mnuHelpOverview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpOverview.Click
        Dim aa As Integer
        Dim sFileSpec As String

        sFileSpec = My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/using.html"
        aa = HtmlHelp(Me.Handle.ToInt32, sFileSpec, 0, 0)
    End Sub

    Public Sub mnuHelpPlaces_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpPlaces.Click
        Dim aa As Integer
        Dim sFileSpec As String

        sFileSpec = My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/tab_places.html"
        aa = HtmlHelp(Me.Handle.ToInt32, sFileSpec, 0, 0)
    End Sub

    Public Sub mnuHelpQuickstart_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpQuickstart.Click
        Dim aa As Integer
        Dim sFileSpec As String
        sFileSpec = My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/quickstart.html"
        aa = HtmlHelp(Me.Handle.ToInt32, sFileSpec, 0, 0)
    End Sub

    Public Sub mnuHelpSearches_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpSearches.Click
        Dim aa As Integer
        Dim sFileSpec As String

        sFileSpec = My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/tab_search.html"
        aa = HtmlHelp(Me.Handle.ToInt32, sFileSpec, 0, 0)
    End Sub

    Public Sub mnuHelpSocial_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpSocial.Click
        Dim aa As Integer
        Dim sFileSpec As String

        sFileSpec = My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/tab_social.html"
        aa = HtmlHelp(Me.Handle.ToInt32, sFileSpec, 0, 0)
    End Sub

    Public Sub mnuHelpStuff_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpStuff.Click
        Dim aa As Integer
        Dim sFileSpec As String

        sFileSpec = My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/tab_stuff.html"
        aa = HtmlHelp(Me.Handle.ToInt32, sFileSpec, 0, 0)
    End Sub

    Public Sub mnuHelpTips_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpTips.Click
        Dim aa As Integer
        Dim sFileSpec As String

        sFileSpec = My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/tips.html"
        aa = HtmlHelp(Me.Handle.ToInt32, sFileSpec, 0, 0)
    End Sub

    Public Sub mnuJotANote_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuJotANote.Click
        Dim aa As Integer
        Dim sFileSpec As String

        sFileSpec = My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/tab_Jot_a_note.html"
        aa = HtmlHelp(Me.Handle.ToInt32, sFileSpec, 0, 0)

    End Sub

    ''' <summary>
    ''' Hiding this form first leaves only the profile window in view; this handler never shows the
    ''' Mouse form again.
    ''' </summary>
    Public Sub mnuProfileSettings_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuProfileSettings.Click
        Me.Hide()
        frmProfileProperties.Show()

    End Sub

    Public Sub mnuSelectProfile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSelectProfile.Click
        Me.Hide()
        frmProfileSelectProfile.Show()

    End Sub

    Public Sub mnuSupport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSupport.Click
        ' The shell opens the address with its default handler; the last argument 1 is the normal
        ' show-window command, and the null strings leave verb, parameters and directory at their
        ' defaults.
        ShellExecuteURL(0, vbNullString, "http://www.speech-app.example/", vbNullString, vbNullString, 1)

    End Sub

    Public Sub mnuTrainProfile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTrainProfile.Click
        Me.Hide()
        frmProfileTrainProfile.Show()

    End Sub

    Public Sub mnuTutorial_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTutorial.Click
        ShellExecuteURL(0, vbNullString, "http://www.speech-app.example/demo_tutorial.php?view=tutorial1", vbNullString, vbNullString, 1)

    End Sub


    Public Sub loadLocalList()

    End Sub


    Private Sub btnHide_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnHide.Click
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Reads the live system state rather than the saved INI value, so each click flips whatever
    ''' Windows currently has. GetSystemMetrics index 23 is nonzero when the primary and secondary
    ''' buttons are swapped, and a value other than 0 or 1 changes nothing.
    ''' </summary>
    Private Sub btnApplyNewSetting_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnApplyNewSetting.Click
        Try

            l = GetSystemMetrics(23)

            If l = 0 Then
                ' Not swapped (0) records Left, sets gMouseClick to 2 and swaps the buttons, so a
                ' right-handed setup reports 1 afterwards and the next click takes the other
                ' branch. The INI write and the swap come before the bitmap load, so a missing
                ' image still leaves the new setting applied and only skips the label and picture
                ' update.
                glngSuccess = WritePrivateProfileString("Mouse", "LeftRightHand", "Left", dataFilesLoc & "\mouse.ini")
                gMouseClick = 2
                glngSuccess = SwapMouseButton(1)
                ' The button now offers the opposite choice; only English and Espanol are matched,
                ' so any other strLang keeps the old text and picture.
                If strLang = "English" Then
                    btnApplyNewSetting.Text = "Click Here For Right Handed Mouse"
                    Picture2.Image = System.Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/Lefthanded.bmp")
                ElseIf strLang = "Espanol" Then
                    btnApplyNewSetting.Text = "sp Click Here For Right Handed Mouse"
                    Picture2.Image = System.Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/spLefthanded.bmp")
                End If
            ElseIf l = 1 Then
                ' Swapped (1) records Right, sets gMouseClick to 1 and restores normal button
                ' order with SwapMouseButton(0).
                glngSuccess = WritePrivateProfileString("Mouse", "LeftRightHand", "Right", dataFilesLoc & "\mouse.ini")
                gMouseClick = 1
                glngSuccess = SwapMouseButton(0)
                If strLang = "English" Then
                    btnApplyNewSetting.Text = "Click Here For Left Handed Mouse"
                    Picture2.Image = System.Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/Righthanded.bmp")
                ElseIf strLang = "Espanol" Then
                    btnApplyNewSetting.Text = "sp Click Here For Left Handed Mouse"
                    Picture2.Image = System.Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/spRighthanded.bmp")
                End If
            End If

        Catch ex As Exception
            ' The tag inside the message names this handler, so the error report shows where the
            ' failure happened.
            Call RuntimeError("daltavo Error", ex.Message & vbNewLine & "fmou_BANS_C" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
        End Try

    End Sub

    Private Sub ckAutoStart_click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ckAutoStart.Click
        Dim aa As Integer
        Try

            ' Checked stores the string True under Splash/DisplayOnStart and copies the shortcut
            ' into strLocStartUpDir. An indeterminate state matches neither branch and writes
            ' nothing.
            If ckAutoStart.CheckState = System.Windows.Forms.CheckState.Checked Then
                aa = WritePrivateProfileString("Splash", "DisplayOnStart", CStr(True), dataFilesLoc & "\mouse.ini")
                FileCopy(My.Application.Info.DirectoryPath & "\daltavo.lnk", strLocStartUpDir & "\daltavo.lnk")
            ElseIf ckAutoStart.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                aa = WritePrivateProfileString("Splash", "DisplayOnStart", CStr(False), dataFilesLoc & "\mouse.ini")
                ' Dir returns an empty string when no file matches; checking first keeps Kill from
                ' raising an error for a shortcut that was never copied.
                If Dir(strLocStartUpDir & "\daltavo.lnk") <> "" Then
                    Kill(strLocStartUpDir & "\daltavo.lnk")
                End If
            End If

        Catch ex As Exception
            Call RuntimeError("daltavo Error", ex.Message & vbNewLine & "fmou_CAS_C" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
        End Try

    End Sub
    Private Sub ckShowMain_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ckShowMain.Click
        Dim aa As Integer
        Try

            ' Same scheme as the auto-start box, under the Main section and with no file to copy.
            If ckShowMain.CheckState = System.Windows.Forms.CheckState.Checked Then
                aa = WritePrivateProfileString("Main", "DisplayOnStart", CStr(True), dataFilesLoc & "\mouse.ini")
            ElseIf ckShowMain.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                aa = WritePrivateProfileString("Main", "DisplayOnStart", CStr(False), dataFilesLoc & "\mouse.ini")
            End If

        Catch ex As Exception
            Call RuntimeError("daltavo Error", ex.Message & vbNewLine & "fmou_CSM_C" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
        End Try

    End Sub

    Private Sub cmdAddChat_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAddChat.Click
        Try
            ' A cancelled dialog returns before anything is written, so the stored client and the
            ' combo keep their previous values.
            CommonDialog1Open.InitialDirectory = strProgramFilesDir
            If CommonDialog1Open.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If
            ' A browsed file has no separate display name, so its full path goes into both Webcam
            ' keys and becomes the combo text.
            writeINI("Webcam", "Webcam", CommonDialog1Open.FileName)
            writeINI("Webcam", "WebcamName", CommonDialog1Open.FileName)
            cboChatList.Text = CommonDialog1Open.FileName
            ' sChatClient is set last, so if either INI write throws, the Catch runs and the
            ' global keeps the previous client.
            sChatClient = CommonDialog1Open.FileName

        Catch ex As Exception
            Call RuntimeError("daltavo Error", ex.Message & vbNewLine & "fmou_CAC_C" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
        End Try

    End Sub

    ''' <summary>
    ''' A client chosen from the list is stored under the Webcam keys that Mouse_Load reads back:
    ''' column 1 of arChatClients is its path, column 0 its name, in the combo's order.
    ''' </summary>
    Private Sub cboChatList_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboChatList.SelectedIndexChanged
        Try
            ' cmdAddChat's text that is no list entry leaves no index.
            If cboChatList.SelectedIndex = -1 Then Exit Sub
            sChatClient = arChatClients(1, cboChatList.SelectedIndex)
            sChatClientName = arChatClients(0, cboChatList.SelectedIndex)
            writeINI("Webcam", "Webcam", sChatClient)
            writeINI("Webcam", "WebcamName", sChatClientName)
            lblWebcamSelected.Text = "Opens the program: " & sChatClientName
        Catch ex As Exception
            Call RuntimeError("daltavo Error", ex.Message & vbNewLine & "fmou_CCL_SIC" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Sub

    Private Sub cmdAddCommand_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAddCommand.Click


        ' Puts the shared edit form into add mode by showing the new label and hiding the edit
        ' label; Show is non-modal, so this handler returns at once.
        frmCustomEdit.Text = "Add Custom Voice Command"
        frmCustomEdit.lblNew.Visible = True
        frmCustomEdit.lblEdit.Visible = False
        frmCustomEdit.Show()

    End Sub

    Private Sub cmdJajah_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdJajah.Click


    End Sub

    Private Sub cmdLocalSearchSettings_Click()

        frmLocalSearchSettings.Show()
    End Sub


    Private Sub cmdPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint.Click
        Call printCommands()
    End Sub

    Private Sub cmdRemoveCommand_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRemoveCommand.Click
        Try

            ' The focused item, not the selection, is what gets removed; with none focused, the
            ' user is told and no dialog opens.
            If lvwCustCommands1.FocusedItem Is Nothing Then
                iGeneric = openCustomMsgbox("Unable To Remove Command", "ok", "An item was not selected.", "", False)
                Exit Sub
            End If

            ' With one item left the removal is refused, so the list can't become empty from here.
            If lvwCustCommands1.Items.Count = 1 Then
                iGeneric = openCustomMsgbox("Unable To Remove Command", "ok", "There must be at least one custom command in the list.", "", False)
                Exit Sub
            End If

            ' The item's text reaches the delete dialog through its Tag; ShowDialog blocks until
            ' that dialog closes.
            frmDeleteCommand.Tag = lvwCustCommands1.FocusedItem.Text
            frmDeleteCommand.ShowDialog()

        Catch ex As Exception
            Call RuntimeError("daltavo Error", ex.Message & vbNewLine & "fmou_CRC_C" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
        End Try


    End Sub

    Private Sub cmdSkype_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSkype.Click

    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        ' ShowDialog blocks until the import dialog closes, so SendToBack runs only after that,
        ' and this form stays hidden.
        Me.Hide()
        frmImport.ShowDialog()
        frmImport.SendToBack()

    End Sub

End Class
