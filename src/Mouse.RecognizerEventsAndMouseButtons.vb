' Runs the menu and system-tray commands, the speech recognizer's events, synthesized mouse
' buttons, tab-panel switching and checks that an external program exists. Menu items open
' compiled help pages, launch programs through the shell, or call the matching button handler, so
' a menu item and its button behave the same. Events from the recognizer rc are formatted into a
' bracketed summary and passed to UpdateEventList. SoundStart and Recognition each store a
' GetTickCount stamp in TimeTests, marking the start and end of one utterance. Most handlers catch
' exceptions and pass them to RuntimeError, with a short tag in the message that names the
' handler.
Partial Friend Class Mouse
	Inherits System.Windows.Forms.Form

    Private Sub mnuPrintVoiceCommands_Click()
        ' Passes cmdPrint as the sender so the print code runs exactly as it would for a click on
        ' the button.
        cmdPrint_Click(cmdPrint, New System.EventArgs())
    End Sub

    Private Sub mnuQuickstartDirections_Click()
        Dim lResult As Integer
        ' The path uses the chm::/topic form, so quickstart.html must be a page compiled into
        ' daltavo_r1.chm. The file itself must sit in the application directory.
        lResult = htmlhelp(Me.Handle.ToInt32, My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/quickstart.html", 0, 0)
    End Sub

    Private Sub mnuQuitTheMouse_Click()
        ' Goes through the exit button's handler, so quitting from the menu sets strQuitCommand
        ' the same way.
        BtnExit_Click(BtnExit, New System.EventArgs())
    End Sub

    Public Sub mnuSysTrayClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        ' Exit_Click sets the same quit command as BtnExit_Click, so closing from the tray and
        ' closing from the form end the same way.
        Exit_Click()

    End Sub

    Private Sub mnuSysTrayHide_Click()
        ' Hides the form without closing it; mnuSysTrayShow_Click brings it back.
        Me.Hide()
    End Sub

    Public Sub mnuSysTrayShow_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Me.Show()
    End Sub

    Public Sub mnuDaltavoHome_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDaltavoHome.Click
        ShellExecuteURL(0, Nothing, "http://www.daltavo.example/", Nothing, Nothing, 1)
    End Sub

    Private Sub mnuTips_Click()

        Dim lResult As Integer

        ' Uses the same compiled help file as the quickstart item, with a different page inside
        ' it.
        lResult = htmlhelp(Me.Handle.ToInt32, My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/tips.html", 0, 0)
    End Sub

    Public Sub mnuTrainingHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTrainingHelp.Click
        Dim lResult As Integer

        lResult = htmlhelp(Me.Handle.ToInt32, My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/training.html", 0, 0)
    End Sub

    Public Sub mnuTroubleshootMic_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTroubleshootMic.Click
        Dim lResult As Integer

        ' Three steps start one after another without waiting for each other: the microphone help
        ' page, the mic_config program from the application directory, and the Sound control
        ' panel.
        lResult = htmlhelp(Me.Handle.ToInt32, My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/mic.html", 0, 0)
        ShellExecuteURL(0, vbNullString, My.Application.Info.DirectoryPath & "\mic_config.EXE", vbNullString, vbNullString, 1)
        ' The second argument 1 is SW_SHOWNORMAL, so the control panel window opens at its normal
        ' size.
        Call WinExec("control.exe /name Microsoft.AudioDevicesAndSoundThemes", 1)
    End Sub

    Private Sub pctListening_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles pctListening.Click
        muteUnmute(0)
    End Sub

    Private Sub pctListeningBound_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles pctListeningBound.MouseMove
        Try
            ' Integer division scales the WinForms flags down to small numbers: MouseButtons.Left
            ' (&H100000) gives 1 and MouseButtons.Right (&H200000) gives 2. ModifierKeys divided
            ' by &H10000 gives Shift 1, Control 2 and Alt 4, and these add together, so Shift+Alt
            ' gives 5.
            Dim Button As Short = eventArgs.Button \ &H100000
            Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
            Dim X As Single = eventArgs.X
            Dim Y As Single = eventArgs.Y
            ' X and Y are in pctListeningBound's client coordinates and are compared with
            ' pctListening's Left/Top edges. The edges count as inside: with Left=10 and Width=32,
            ' X from 10 to 42 is inside, and 9 or 43 is outside.
            If X < pctListening.Left Or X > pctListening.Left + pctListening.Width Or Y < pctListening.Top Or Y > pctListening.Top + pctListening.Height Then
                ' Runs only when m_in is still True. Clearing it below makes the image swap happen
                ' once for each time the pointer leaves, not on every move outside.
                If m_in = True Then
                    ' Picks the image that matches the current mute state: index 1 when not muted,
                    ' index 3 when muted.
                    If gMute = False Then
                        pctListening.Image = ImageList1.Images(1)

                    Else
                        pctListening.Image = ImageList1.Images(3)

                    End If
                    m_in = False
                End If
            End If
        Catch excep As Exception
            ' If an error happens during mouse movement, it is reported and the pointer state
            ' stays unchanged.
            RuntimeError("daltavo Error", excep.Message & vbCrLf & "FmouPctLB_MM" & vbCrLf & "err", "", "", excep.StackTrace, "", False)
        End Try
    End Sub

    Private Sub pictjajah_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles pictjajah.Click
        ShellExecuteURL(0, vbNullString, "http://jajah.com/", vbNullString, vbNullString, 1)
    End Sub

    Private Sub pictJajahOuter_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles pictJajahOuter.MouseMove
        ' Uses the same conversion of buttons and modifier keys as pctListeningBound_MouseMove.
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = eventArgs.X
        Dim Y As Single = eventArgs.Y
    End Sub

    ''' <summary>
    ''' Fires when the recognizer could not match the audio to the grammar. The text passed on is
    ''' the engine's best guess.
    ''' </summary>
    Private Sub rc_FalseRecognition(ByVal StreamNumber As Integer, ByVal StreamPosition As Object, ByVal result As SpeechLib.ISpeechRecoResult) Handles rc.FalseRecognition
        Try
            ' In GetText(0, -1, True), 0 is the first element, -1 means all elements, and True
            ' applies the engine's display replacements. The literal "junk" fills the RecoType
            ' slot because this event carries no recognition type.
            UpdateEventList(StreamNumber, StreamPosition, "FalseRecognition", " [" & "Text=" & result.PhraseInfo.GetText(0, -1, True) & ", " & "RecoType=" & "junk" & "]", result.PhraseInfo.GetText(0, -1, True), result)
        Catch excep As Exception
            RuntimeError("daltavo Error", excep.Message & vbCrLf & "fmou_RC_FR" & vbCrLf & "err", "", "", excep.StackTrace, "", False)
        End Try

    End Sub

    Private Sub rc_Interference(ByVal StreamNumber As Integer, ByVal StreamPosition As Object, ByVal Interference As SpeechLib.SpeechInterference) Handles rc.Interference
        Try
            ' Starts empty, so SINoSignal and any interference value not listed below add
            ' "interference: " with no text after it to the debug list.
            Dim lblPlease As String = ""
            Select Case Interference
                Case SpeechLib.SpeechInterference.SINoSignal
                    ' Only the no-signal case is shown to the user on Label2. The other cases go
                    ' only to the debug list below.
                    Me.Label2.Text = "No signal - check mic"
                Case SpeechLib.SpeechInterference.SINoise
                    lblPlease = "Noise. turn off background noise."
                Case SpeechLib.SpeechInterference.SITooFast
                    lblPlease = "Too fast. Speak more slowly."
                Case SpeechLib.SpeechInterference.SITooLoud
                    lblPlease = "Too loud. Speak softly."
                Case SpeechLib.SpeechInterference.SITooQuiet
                    lblPlease = "Too quiet. Speak louder."
                Case SpeechLib.SpeechInterference.SITooSlow

                    lblPlease = "too slow. speak faster."
            End Select
            frmdebug.List2.Items.Add("interference: " & lblPlease)
        Catch excep As Exception
            RuntimeError("daltavo Error", excep.Message & vbCrLf & "fmou_RC_I" & vbCrLf & "err", "", "", excep.StackTrace, "", False)
        End Try
    End Sub

    Private Sub RC_Recognition(ByVal StreamNumber As Integer, ByVal StreamPosition As Object, ByVal RecognitionType As SpeechLib.SpeechRecognitionType, ByVal result As SpeechLib.ISpeechRecoResult) Handles rc.Recognition
        Try
            ' Paired with the TimeTests.i1 stamp from RC_SoundStart. Both are GetTickCount
            ' milliseconds, so i2 - i1 is the time from the start of the sound to the final
            ' result. For example, 5320 - 4100 = 1220 ms.
            TimeTests.i2 = GetTickCount()

            ' RecognitionType is added to the string as its number. The plain phrase text is also
            ' passed on its own as the fifth argument, together with the full result.
            UpdateEventList(StreamNumber, StreamPosition, "Recognition", " [" & "Text=" & result.PhraseInfo.GetText(0, -1, True) & ", " & "RecoType=" & RecognitionType & "]", result.PhraseInfo.GetText(0, -1, True), result)

        Catch excep As Exception
            RuntimeError("daltavo Error", excep.Message & vbCrLf & "fmou_RC_R" & vbCrLf & "err", "", "", excep.StackTrace, "", False)
        End Try
    End Sub
    ''' <summary>
    ''' Hypotheses are partial guesses made while speech is still going on, so this can run several
    ''' times before one Recognition.
    ''' </summary>
    Private Sub RC_Hypothesis(ByVal StreamNumber As Integer, ByVal StreamPosition As Object, ByVal result As SpeechLib.ISpeechRecoResult) Handles rc.Hypothesis
        Try
            UpdateEventList(StreamNumber, StreamPosition, "Hypothesis", " [" & "Text=" & result.PhraseInfo.GetText(0, -1, True) & ", " & "RecoType=" & "junk" & "]", result.PhraseInfo.GetText(0, -1, True), result)
        Catch excep As Exception
            RuntimeError("daltavo Error", excep.Message & vbCrLf & "fmou_RC_H" & vbCrLf & "err", "", "", excep.StackTrace, "", False)
        End Try
    End Sub

    ''' <summary>
    ''' This handler has no Try/Catch, so an error here is not passed to RuntimeError.
    ''' </summary>
    Private Sub RC_SoundStart(ByVal StreamNumber As Integer, ByVal StreamPosition As Object) Handles rc.SoundStart

        ' Start stamp for the latency measurement that RC_Recognition completes.
        TimeTests.i1 = GetTickCount()
        Label2.Text = "Sound start"
    End Sub

    ''' <summary>
    ''' EventInterest is passed ByRef but only read. The method only adds interest in an event and
    ''' cannot remove one.
    ''' </summary>
    Private Sub SetEventInterest(ByRef EventInterest As SpeechLib.SpeechRecoEvents, ByRef EventCheckBox As System.Windows.Forms.CheckBox)
        Try

            ' The bitwise Or keeps every event already turned on and adds the new flag. Calling it
            ' twice with the same flag leaves the mask unchanged.
            rc.EventInterests = rc.EventInterests Or EventInterest
        Catch excep As Exception
            RuntimeError("daltavo Error", excep.Message & vbCrLf & "fmou_SEI" & vbCrLf & "err", "", "", excep.StackTrace, "", False)
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnExit.Click
        ' strQuitCommand is set before Close, so the value is already in place when the form
        ' starts closing.
        strQuitCommand = "Quit"
        Me.Close()
    End Sub
    Private Sub Exit_Click()
        strQuitCommand = "Quit"
        Me.Close()
    End Sub

    ''' <summary>
    ''' Button 1 means the left button and 2 means the right button. Any other value sends no event
    ''' and raises no error.
    ''' </summary>
    Public Sub ButtonDown(Optional ByVal Button As Integer = 1)
        Try

            If Button = 1 Then
                ' The press goes through cKS.classMouseSynthesize. The release is sent separately
                ' by ButtonUp, so a caller that holds a button down, for example to drag, must
                ' call ButtonUp later.
                cKS.classMouseSynthesize.mouseLeftDown()

            ElseIf Button = 2 Then
                cKS.classMouseSynthesize.mouseRightDown()

            End If
        Catch excep As Exception
            RuntimeError("daltavo Error", excep.Message & vbCrLf & "fmou_BD" & vbCrLf & "err", "", "", excep.StackTrace, "", False)
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same button numbers as ButtonDown. Calling it with no matching press sends a
    ''' release anyway.
    ''' </summary>
    Private Sub ButtonUp(Optional ByVal Button As Integer = 1)
        Try
            If Button = 1 Then
                cKS.classMouseSynthesize.mouseLeftUp()

            ElseIf Button = 2 Then
                cKS.classMouseSynthesize.mouseRightUp()

            End If
        Catch excep As Exception
            RuntimeError("daltavo Error", excep.Message & vbCrLf & "fmou_BU" & vbCrLf & "err", "", "", excep.StackTrace, "", False)
        End Try

    End Sub

    Public Sub ButtonClick(Optional ByVal Button As Integer = 1)
        Try
            ' ButtonDown and ButtonUp catch and report their own errors. If the press fails, the
            ' release is still sent, and this outer Catch does not see either error.
            ButtonDown(Button)
            ButtonUp(Button)
        Catch excep As Exception
            RuntimeError("daltavo Error", excep.Message & vbCrLf & "fmou_BC" & vbCrLf & "err", "", "", excep.StackTrace, "", False)
        End Try
    End Sub

    Public Sub ButtonDblClick(Optional ByVal Button As Integer = 1)
        Try
            ' Sends two full down/up pairs back to back with no pause. Whether the target sees a
            ' double-click depends on them arriving within the system's double-click time.
            ButtonClick(Button)
            ButtonClick(Button)
        Catch excep As Exception
            RuntimeError("daltavo Error", excep.Message & vbCrLf & "fmou_DBC" & vbCrLf & "err", "", "", excep.StackTrace, "", False)
        End Try
    End Sub

    Private Sub TabStrip1_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Try
            ' While the demo has expired, changing tabs leaves the visible panel as it is.
            If bDemoExpired Then
                Exit Sub
            End If

            Dim Caption As String

            ' Cases are matched on the exact, case-sensitive tab caption. If a tab is renamed, or
            ' a caption is not listed below, no case matches and the panels stay as they were.
            Caption = TabStrip1.SelectedTab.Text
            'we can assume this from the index the tabs and frames need to correspond with each other when designing, but this is a safer way , this loads all the things we have set as visible=false
            Select Case Caption
                ' Each case shows one panel and hides all the others. fmFirstTime is hidden in
                ' every case and shown by none, so changing tabs always closes it.
                Case "Basic"

                    fmvoiceCommands.Visible = True

                    fmMouseConfig.Visible = False
                    fmwebCommands.Visible = False
                    fmcustomCommands.Visible = False
                    fmClientCommands.Visible = False
                    fmFirstTime.Visible = False
                    fmMusic.Visible = False
                    fmBookmarks.Visible = False
                    fmSearches.Visible = False
                    fmSocial.Visible = False
                    fmStuff.Visible = False
                    fmFun.Visible = False
                    fmGaming.Visible = False
                    fmFun.Visible = False
                    fmAPI.Visible = False
                Case "Places"

                    fmwebCommands.Visible = True

                    fmvoiceCommands.Visible = False
                    fmMouseConfig.Visible = False
                    fmcustomCommands.Visible = False
                    fmClientCommands.Visible = False
                    fmFirstTime.Visible = False
                    fmMusic.Visible = False
                    fmBookmarks.Visible = False
                    fmSearches.Visible = False
                    fmSocial.Visible = False
                    fmStuff.Visible = False
                    fmFun.Visible = False
                    fmGaming.Visible = False
                    fmAPI.Visible = False
                Case "Custom"

                    fmcustomCommands.Visible = True

                    fmvoiceCommands.Visible = False
                    fmMouseConfig.Visible = False
                    fmwebCommands.Visible = False
                    fmClientCommands.Visible = False
                    fmFirstTime.Visible = False
                    fmMusic.Visible = False
                    fmBookmarks.Visible = False
                    fmSearches.Visible = False
                    fmSocial.Visible = False
                    fmStuff.Visible = False
                    fmFun.Visible = False
                    fmGaming.Visible = False
                    fmAPI.Visible = False
                Case "Music"

                    fmMusic.Visible = True

                    fmvoiceCommands.Visible = False
                    fmMouseConfig.Visible = False
                    fmwebCommands.Visible = False
                    fmcustomCommands.Visible = False
                    fmClientCommands.Visible = False
                    fmFirstTime.Visible = False
                    fmBookmarks.Visible = False
                    fmSearches.Visible = False
                    fmSocial.Visible = False
                    fmStuff.Visible = False
                    fmFun.Visible = False
                    fmGaming.Visible = False
                    fmAPI.Visible = False
                Case "Options"

                    fmMouseConfig.Visible = True

                    fmvoiceCommands.Visible = False
                    fmwebCommands.Visible = False
                    fmcustomCommands.Visible = False
                    fmClientCommands.Visible = False
                    fmFirstTime.Visible = False
                    fmMusic.Visible = False
                    fmBookmarks.Visible = False
                    fmSearches.Visible = False
                    fmSocial.Visible = False
                    fmStuff.Visible = False
                    fmFun.Visible = False
                    fmGaming.Visible = False
                    fmAPI.Visible = False
                Case "Client"

                    fmClientCommands.Visible = True

                    fmvoiceCommands.Visible = False
                    fmMouseConfig.Visible = False
                    fmwebCommands.Visible = False
                    fmcustomCommands.Visible = False
                    fmFirstTime.Visible = False
                    fmMusic.Visible = False
                    fmBookmarks.Visible = False
                    fmSearches.Visible = False
                    fmSocial.Visible = False
                    fmStuff.Visible = False
                    fmFun.Visible = False
                    fmGaming.Visible = False
                    fmAPI.Visible = False
                Case "Bookmarks"

                    fmBookmarks.Visible = True

                    fmvoiceCommands.Visible = False
                    fmMouseConfig.Visible = False
                    fmwebCommands.Visible = False
                    fmcustomCommands.Visible = False
                    fmClientCommands.Visible = False
                    fmFirstTime.Visible = False
                    fmMusic.Visible = False
                    fmSearches.Visible = False
                    fmSocial.Visible = False
                    fmStuff.Visible = False
                    fmFun.Visible = False
                    fmGaming.Visible = False
                    fmAPI.Visible = False
                Case "Searches"

                    fmSearches.Visible = True

                    fmvoiceCommands.Visible = False
                    fmMouseConfig.Visible = False
                    fmwebCommands.Visible = False
                    fmcustomCommands.Visible = False
                    fmClientCommands.Visible = False
                    fmFirstTime.Visible = False
                    fmMusic.Visible = False
                    fmBookmarks.Visible = False
                    fmSocial.Visible = False
                    fmStuff.Visible = False
                    fmFun.Visible = False
                    fmGaming.Visible = False
                    fmAPI.Visible = False
                Case "Social"

                    fmSocial.Visible = True

                    fmvoiceCommands.Visible = False
                    fmMouseConfig.Visible = False
                    fmwebCommands.Visible = False
                    fmcustomCommands.Visible = False
                    fmClientCommands.Visible = False
                    fmFirstTime.Visible = False
                    fmMusic.Visible = False
                    fmBookmarks.Visible = False
                    fmSearches.Visible = False
                    fmStuff.Visible = False
                    fmFun.Visible = False
                    fmGaming.Visible = False
                    fmAPI.Visible = False
                Case "Stuff"

                    fmStuff.Visible = True

                    fmvoiceCommands.Visible = False
                    fmMouseConfig.Visible = False
                    fmwebCommands.Visible = False
                    fmcustomCommands.Visible = False
                    fmClientCommands.Visible = False
                    fmFirstTime.Visible = False
                    fmMusic.Visible = False
                    fmBookmarks.Visible = False
                    fmSearches.Visible = False
                    fmSocial.Visible = False
                    fmFun.Visible = False
                    fmGaming.Visible = False
                    fmAPI.Visible = False
                Case "Fun"

                    fmFun.Visible = True

                    fmvoiceCommands.Visible = False
                    fmMouseConfig.Visible = False
                    fmwebCommands.Visible = False
                    fmcustomCommands.Visible = False
                    fmClientCommands.Visible = False
                    fmFirstTime.Visible = False
                    fmMusic.Visible = False
                    fmBookmarks.Visible = False
                    fmSearches.Visible = False
                    fmSocial.Visible = False
                    fmStuff.Visible = False
                    fmGaming.Visible = False
                    fmAPI.Visible = False
                Case "Gaming"

                    fmGaming.Visible = True

                    fmvoiceCommands.Visible = False
                    fmMouseConfig.Visible = False
                    fmwebCommands.Visible = False
                    fmcustomCommands.Visible = False
                    fmClientCommands.Visible = False
                    fmFirstTime.Visible = False
                    fmMusic.Visible = False
                    fmBookmarks.Visible = False
                    fmSearches.Visible = False
                    fmSocial.Visible = False
                    fmStuff.Visible = False
                    fmFun.Visible = False
                    fmAPI.Visible = False
                Case "API"

                    fmAPI.Visible = True

                    fmvoiceCommands.Visible = False
                    fmMouseConfig.Visible = False
                    fmwebCommands.Visible = False
                    fmcustomCommands.Visible = False
                    fmClientCommands.Visible = False
                    fmFirstTime.Visible = False
                    fmMusic.Visible = False
                    fmBookmarks.Visible = False
                    fmSearches.Visible = False
                    fmSocial.Visible = False
                    fmStuff.Visible = False
                    fmFun.Visible = False
                    fmGaming.Visible = False

            End Select

        Catch excep As Exception
            RuntimeError("daltavo Error", excep.Message & vbCrLf & "FmouTS1_CE" & vbCrLf & "err", "", "", excep.StackTrace, "", False)
        End Try
    End Sub

    Public Function lookForApp(ByRef strPath As String, ByRef strappname As String) As Boolean
        Try
            ' Dir returns an empty string when nothing exists at strPath, so a missing file shows
            ' the message box and returns False. The message box result goes into the shared
            ' iGeneric.
            If Dir(strPath) = "" Then
                iGeneric = openCustomMsgbox("Can't Open Program", "ok", "Unable to find " & strappname & " on your computer", "", False)
                lookForApp = False
                Exit Function
            End If
            ' If an exception is caught, the function ends without setting a result, so the caller
            ' gets the default False.
            lookForApp = True
        Catch excep As Exception
            RuntimeError("daltavo Error", excep.Message & vbCrLf & "FmouLFAp" & vbCrLf & "err", "", "", excep.StackTrace, "", False)
        End Try
    End Function

    ''' <summary>
    ''' strPath can be a full command line, quoted and with arguments. Only the executable part is
    ''' checked.
    ''' </summary>
    Public Function lookForWebChat(ByRef strPath As String, ByRef strappname As Object) As Boolean
        Dim index As Short
        Dim newstr As String
        Try

            ' CompareMethod.Text makes the search case-insensitive, so ".EXE" also matches. InStr
            ' returns the 1-based position of the dot. If ".exe" is missing it returns 0, and
            ' Left(strPath, 3) keeps only the first three characters.
            index = InStr(strPath, ".exe", CompareMethod.Text)
            ' Adding 3 keeps the text up to and including "exe". For "\"C:\a.exe\" -m" the dot is
            ' at 6, Left(..., 9) gives "\"C:\a.exe", and the quote check below turns it into
            ' C:\a.exe.
            newstr = Microsoft.VisualBasic.Left(strPath, index + 3)
            ' Only a leading quote is removed. A closing quote can't remain, because the cut made
            ' above ends at "exe".
            If Microsoft.VisualBasic.Left(newstr, 1) = Chr(34) Then
                newstr = Microsoft.VisualBasic.Right(newstr, Microsoft.VisualBasic.Len(newstr) - 1)
            End If
            If Dir(newstr) = "" Then
                ' strappname is an Object and is joined into the message as text.
                iGeneric = openCustomMsgbox("Can't Open Program", "ok", "Unable to find " & strappname & " on your computer", "", False)

                Return False
            End If
            ' Like lookForApp, an exception caught below ends the function without a Return, so it
            ' gives False.
            Return True
        Catch excep As Exception
            RuntimeError("daltavo Error", excep.Message & vbCrLf & "FmouLFWC" & vbCrLf & "err", "", "", excep.StackTrace, "", False)
        End Try
    End Function
End Class
