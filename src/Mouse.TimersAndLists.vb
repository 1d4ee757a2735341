' Handlers and helpers for the main form: speech-recognizer training prompts, two periodic timers,
' the mute/unmute switch for the recognizer grammar, the startup beep, and filling the command
' list views. muteUnmute and rc_RequestUI share the grammar state: bMuteStatus and gMute record
' whether the mute grammar is active, and sCurrentlyLoadedGrammar records which command file is
' loaded, so training can restore the right grammar afterwards. timerGaming drains lGameActions
' tick by tick, turning queued keystrokes into timed key presses and releases. Each method catches
' its own exceptions and passes them to Utilities.RuntimeError with a short tag that identifies
' where the error came from.
Option Strict Off
Option Explicit On
Partial Friend Class Mouse
	Inherits System.Windows.Forms.Form

''' <summary>
''' Raised by the recognizer when it asks for a UI. For "UserTraining" the user is asked first, and
''' 6 is the Yes result of the yes/no dialog. For "MicTraining" the training starts without asking.
''' Any other UIType is ignored.
''' </summary>
Private Sub rc_RequestUI(ByVal StreamNumber As Integer, ByVal StreamPosition As Object, ByVal UIType As String) Handles rc.RequestUI
        Try
            If UIType = "UserTraining" Then 'or UserTraining or AdaptationSources

                Dim val As Integer = Utilities.openCustomMsgbox("Voice Recognition Quality Alert", "yesno", "Daltavo is having problems understanding what you are saying.  This may be due to background noise, the microphone needing adjustment, or leaving it running for long periods without using it.  If you re-train your voice profile, it may correct the problem.  Would like to re-train your voice profile now?", "", True)
                If val = 6 Then
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                    ' The training menu stays disabled until training returns, so it cannot be
                    ' started twice.
                    mnuTraining.Enabled = False

                    ' A minimal grammar is loaded while the training UI runs. Afterwards the
                    ' grammar that matches the current mute state is reloaded, so a muted session
                    ' stays muted.
                    LoadDifferentGrammar("\min.xml")
                    rc.Recognizer.DisplayUI(CType(Me.Handle, System.Int32), "Voice Profile Training", "UserTraining")
                    If bMuteStatus = False Then
                        LoadDifferentGrammar(sGrammarFile)
                    Else
                        LoadDifferentGrammar("\en_CLICK_mute.XML")
                    End If
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                    mnuTraining.Enabled = True

                End If
            ElseIf UIType = "MicTraining" Then
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                mnuTraining.Enabled = False

                LoadDifferentGrammar("\min.xml")
                rc.Recognizer.DisplayUI(CType(Form1.Handle, System.Int32), "My User Training", "MicTraining")
                If bMuteStatus = False Then
                    LoadDifferentGrammar(sGrammarFile)
                Else
                    LoadDifferentGrammar("\en_CLICK_mute.XML")
                End If
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                mnuTraining.Enabled = True

            End If
        Catch excep As Exception
            Utilities.RuntimeError("daltavo Error", excep.Message & vbCrLf & "FmouRCRUI" & vbCrLf & "err", , , excep.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the custom commands, profiles list, API file and dictation file in that order, then
    ''' stops the process with End. Because End ends execution at once, every save has to come
    ''' before it.
    ''' </summary>
    Public Sub shutdownProcess()
        'shuts down application
        Try
            'experimental to see if this fixes the unload form error when xp shut down click call is used
            Utilities.saveCustomCommandsFile()
            Utilities.saveProfilesList()
            Utilities.saveApiFile()
            Utilities.saveDictationFile()
            End
        Catch excep As Exception
            Utilities.RuntimeError("daltavo Error", excep.Message & vbCrLf & "FmouSDPRoc" & vbCrLf & "err", , , excep.StackTrace)
        End Try
    End Sub

	''' <summary>
	''' Shows only the frame that belongs to the selected tab. A tab with any other caption leaves
	''' both frames as they are.
	''' </summary>
	Private Sub tabStripBasic_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Select Case Me.tabStripBasic.SelectedTab.Text
            Case "Basic"
                fmBasicBasic.Visible = True
                fmBasicDictation.Visible = False
            Case "Dictation"
                fmBasicDictation.Visible = True
                fmBasicBasic.Visible = False
        End Select
    End Sub

    ''' <summary>
    ''' The counter makes the file rewrite happen every third tick: 0 becomes 1, 1 becomes 2, and
    ''' the tick that sees 2 rewrites the files and resets the counter to 0. While bJajahSWF is set,
    ''' reaching 2 navigates the browser once instead and clears the flag without resetting the
    ''' counter, so the next tick does the rewrite.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick

        Try
            If bJajahSWF = True And iTimerCycles >= 2 Then
                WebBrowser1.Navigate(New Uri(dataFilesLoc & "\logo.html"))
                bJajahSWF = False
            Else
                If iTimerCycles >= 2 Then
                    ' Dir returns an empty string when the file is missing, so a page is only
                    ' overwritten if it already exists. Each one is replaced with a retry message.
                    If Dir(dataFilesLoc & "\myspace.html") <> "" Then
                        FileOpen(1, dataFilesLoc & "\myspace.html", OpenMode.Output)
                        WriteLine(1, "Please try logging into MySpace again using the speech command 'Login To MySpace' again.")
                        FileClose(1)
                    End If
                    If Dir(dataFilesLoc & "\facebook.html") <> "" Then
                        FileOpen(1, dataFilesLoc & "\facebook.html", OpenMode.Output)
                        WriteLine(1, "Please try logging into Facebook again using the speech command 'Login To Facebook' again.")
                        FileClose(1)
                    End If
                    iTimerCycles = 0
                Else
                    iTimerCycles = iTimerCycles + 1
                    If iTimerCycles > 2 Then iTimerCycles = 0
                End If
            End If
        Catch excep As Exception
            Utilities.RuntimeError("daltavo Error", excep.Message & vbCrLf & "FmouT1TT" & vbCrLf & "err", , , excep.StackTrace)
        End Try

    End Sub

	''' <summary>
	''' Steps every queued game action once per tick. Finished actions are collected in removes and
	''' taken out after the loop, because removing items from a List during For Each over it throws.
	''' Example with startFrame 0 and endFrame 2: on tick 1 the key goes down and decrement is set.
	''' On tick 2 (start -1, end 1) no branch matches. On tick 3 (start -2, end 0) the key goes up,
	''' and the action is removed.
	''' </summary>
	Private Sub timerGaming_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles timerGaming.Tick
		
		Dim removes As New List(Of cGameAction)
		Dim x As Short
		
		Try
            If lGameActions.Count > 0 Then


                For Each oGameAction In lGameActions
                    System.Diagnostics.Debug.Print(oGameAction.startFrame & ":" & oGameAction.endFrame)
                    ' Both frames at 0 means the action runs immediately. It sends an up and then
                    ' a down for the key, and the action is removed in the same tick because its
                    ' endFrame is 0.
                    If oGameAction.startFrame = 0 And oGameAction.endFrame = 0 Then
                        'do keystroke
                        System.Diagnostics.Debug.Print("immediate:" & oGameAction.keystroke)
                        x = DxCode(oGameAction.keystroke)
                        dx_up(x)
                        x = DxCode(oGameAction.keystroke)
                        dx_down(x)
                    ElseIf oGameAction.startFrame < 0 And oGameAction.endFrame = 0 Then
                        System.Diagnostics.Debug.Print("up:" & oGameAction.keystroke)
                        x = DxCode(oGameAction.keystroke)
                        dx_up(x)
                    ElseIf oGameAction.startFrame = 0 And oGameAction.endFrame > 0 Then
                        System.Diagnostics.Debug.Print("down:" & oGameAction.keystroke)
                        x = DxCode(oGameAction.keystroke)
                        dx_down(x)
                        oGameAction.decrement = True
                    End If

                    ' startFrame drops on every tick, so after the first tick it is negative and
                    ' only the release branch can match, once endFrame reaches 0.
                    oGameAction.startFrame = oGameAction.startFrame - 1
                    ' Any action whose endFrame is 0 or less is removed at the end of the tick in
                    ' which it is seen, whether or not a branch fired.
                    If oGameAction.endFrame <= 0 Then removes.Add(oGameAction)
                    If oGameAction.decrement = True Then oGameAction.endFrame -= 1
                Next
                For Each oGameAction In removes
                    System.Diagnostics.Debug.Print(oGameAction.keystroke)
                    lGameActions.Remove(oGameAction)
                Next
            End If
        Catch excep As Exception
            Utilities.RuntimeError("daltavo Error", excep.Message & vbCrLf & "FmouTGT" & vbCrLf & "err", , , excep.StackTrace)
        End Try
    End Sub

    Private Sub WebBrowser2_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WebBrowser2.GotFocus

    End Sub

    Private Sub WebBrowser3_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WebBrowser3.GotFocus

    End Sub

    Private Sub WebBrowser4_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WebBrowser4.GotFocus

    End Sub

	''' <summary>
	''' Has no body, so calls return at once and leave their ByRef arguments unchanged.
	''' </summary>
	Private Sub tryToUpdate(ByRef sType As String, ByRef sLastMod As Date, ByRef sFileName As String)
		
	End Sub


    ''' <summary>
    ''' i = 1 unmutes, i = -1 mutes, and i = 0 toggles according to gMute. Muting is refused unless
    ''' one of the two click grammars is loaded, so gaming or API grammars are never swapped out by
    ''' a mute. Any other value of i still runs the deactivation steps below and matches no Case.
    ''' </summary>
    Public Sub muteUnmute(ByVal i As Short)
        Try
            If i = -1 Or (i = 0 And gMute = False) Then
                If sCurrentlyLoadedGrammar <> "\en_CLICK.XML" And sCurrentlyLoadedGrammar <> "\en_CLICK_mute.XML" Then
                    Utilities.callTimedDialog("Cannot Mute", "You cannot mute daltavo while using a gaming or API profile", 4000, True)
                    Exit Sub
                End If
            End If
            ' The command rule and dictation are deactivated and dictation is reset before a new
            ' command file is loaded. DoEvents lets pending recognizer events be processed between
            ' these steps.
            Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSInactive)
            System.Windows.Forms.Application.DoEvents()
            Grammar.DictationSetState(SpeechLib.SpeechRuleState.SGDSInactive)
            Grammar.DictationLoad("", SpeechLib.SpeechLoadOption.SLOStatic)
            System.Windows.Forms.Application.DoEvents()
            Select Case i
                Case 1
                    ' After loading, rule 0 is set inactive and then active again, so the freshly
                    ' loaded grammar is the one listening.
                    Grammar.CmdLoadFromFile(dataFilesLoc & sGrammarFile, SpeechLib.SpeechLoadOption.SLODynamic)
                    Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSInactive)
                    System.Windows.Forms.Application.DoEvents()
                    Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSActive)
                    ' gMute, bMuteStatus, the listening image, the tray icon and
                    ' sCurrentlyLoadedGrammar are all updated together. The mute guard and
                    ' rc_RequestUI both read this state.
                    gMute = False
                    pctListening.Image = ImageList1.Images.Item(1)
                    NotifyIcon1.Icon = Me.Icon
                    NotifyIcon1.ShowBalloonTip(5000, "Daltavo Is Listening", "Daltavo Is Now Awake And Listening", ToolTipIcon.None)
                    bMuteStatus = False
                    sCurrentlyLoadedGrammar = sGrammarFile
                    ' Dictation is switched back on only when unmuting into a dictation session.
                    ' Muting always leaves it off.
                    If gaming.DictSettings.bInDictation = True Then
                        Grammar.DictationLoad("", SpeechLib.SpeechLoadOption.SLOStatic)
                        Grammar.DictationSetState(SpeechLib.SpeechRuleState.SGDSActive)
                    End If
                Case -1
                    Grammar.CmdLoadFromFile(dataFilesLoc & "\en_CLICK_mute.XML", SpeechLib.SpeechLoadOption.SLODynamic)
                    Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSInactive)
                    System.Windows.Forms.Application.DoEvents()
                    Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSActive)
                    gMute = True
                    pctListening.Image = ImageList1.Images.Item(3)
                    NotifyIcon1.ShowBalloonTip(5000, "Daltavo is Asleep", "Daltavo Is Asleep & No Longer Listening", ToolTipIcon.None)
                    NotifyIcon1.Icon = frmMute.Icon
                    bMuteStatus = True
                    sCurrentlyLoadedGrammar = "\en_CLICK_mute.XML"
                ' The toggle repeats the mute branch or the unmute branch depending on the current
                ' gMute value.
                Case 0
                    If gMute = False Then
                        Grammar.CmdLoadFromFile(dataFilesLoc & "\en_CLICK_mute.XML", SpeechLib.SpeechLoadOption.SLODynamic)
                        Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSInactive)
                        System.Windows.Forms.Application.DoEvents()
                        Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSActive)
                        gMute = True
                        pctListening.Image = ImageList1.Images.Item(3)
                        NotifyIcon1.ShowBalloonTip(5000, "Daltavo is Asleep", "Daltavo Is Asleep & No Longer Listening", ToolTipIcon.None)
                        NotifyIcon1.Icon = frmMute.Icon
                        bMuteStatus = True
                        sCurrentlyLoadedGrammar = "\en_CLICK_mute.XML"
                    Else
                        Grammar.CmdLoadFromFile(dataFilesLoc & sGrammarFile, SpeechLib.SpeechLoadOption.SLODynamic)
                        Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSInactive)
                        System.Windows.Forms.Application.DoEvents()
                        Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSActive)
                        gMute = False
                        pctListening.Image = ImageList1.Images.Item(1)
                        NotifyIcon1.Icon = Me.Icon
                        NotifyIcon1.ShowBalloonTip(5000, "Daltavo Is Listening", "Daltavo Is Now Awake And Listening", ToolTipIcon.None)

                        bMuteStatus = False
                        sCurrentlyLoadedGrammar = sGrammarFile
                        If gaming.DictSettings.bInDictation = True Then
                            Grammar.DictationLoad("", SpeechLib.SpeechLoadOption.SLOStatic)
                            Grammar.DictationSetState(SpeechLib.SpeechRuleState.SGDSActive)
                        End If
                    End If
            End Select
        Catch excep As Exception
            Utilities.RuntimeError("daltavo Error", excep.Message & vbCrLf & "FmouMUM" & vbCrLf & "err", , , excep.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' The setting read first chooses the sound: "0", "x" and any unlisted value give a 500 Hz beep
    ''' for 200 ms, "1" plays a WAV file named by a second setting, and "2" stays silent.
    ''' </summary>
    Public Sub MakeBeep(ByRef a As Integer, ByRef b As Integer)
        Dim wavFile As String
        Dim sAnswer As String
        Try
            sAnswer = readINI("Auglaize", "benedict", "x", 10)
            If sAnswer = "x" Then
                Console.Beep(500, 200)
            Else
                Select Case sAnswer
                    Case "0"
                        Console.Beep(500, 200)
                    Case "1"
                        wavFile = readINI("Auglaize", "franklin", "x", 250)
                        If wavFile <> "" And wavFile <> "x" Then
                            If findFile(wavFile) Then
                                ' Playing in the background returns at once instead of waiting for
                                ' the sound to finish.
                                My.Computer.Audio.Play(wavFile, AudioPlayMode.Background)
                            Else
                                Utilities.callTimedDialog("Missing WAV File", "Could not find the Intro WAV file", 5000, True)
                            End If
                        Else
                            ' An empty or "x" path is reported as missing, the same way as a path
                            ' that findFile cannot find.
                            Utilities.callTimedDialog("Missing WAV File", "Could not find the Intro WAV file", 5000, True)
                        End If
                    Case "2"
                        'do nothing
                    Case Else
                        Console.Beep(500, 200)
                End Select
            End If
        Catch excep As Exception
            Utilities.RuntimeError("daltavo Error", excep.Message & vbCrLf & "FmouMB" & vbCrLf & "err", , , excep.StackTrace)
        End Try
    End Sub


    ''' <summary>
    ''' Only a completed load whose URL string exactly equals the fixed address in the Case,
    ''' including the trailing "?", is passed to ShellExecuteURL. Other pages are ignored.
    ''' </summary>
    Private Sub WebBrowser6_DocumentCompleted(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser6.DocumentCompleted
        Select Case eventArgs.Url.ToString
            Case "http://www.facebook.com/home.php?"
                ShellExecuteURL(0, vbNullString, "http://www.facebook.com/home.php?", vbNullString, vbNullString, 1)
        End Select

    End Sub

    ''' <summary>
    ''' Each list view is cleared, including its columns, before it is refilled, so repeated calls
    ''' do not add duplicate rows.
    ''' </summary>
    Public Sub loadSocialList()
        Dim item As ListViewItem
        Try

            lstViewFacebook.Items.Clear()
            lstViewFacebook.Columns.Clear()
            lstViewFacebook.Columns.Insert(0, "Voice Commands", "Voice Commands", 167)

            item = lstViewFacebook.Items.Add("go facebook home")
            item = lstViewFacebook.Items.Add("go facebook profile")
            item = lstViewFacebook.Items.Add("go facebook edit")
            item = lstViewFacebook.Items.Add("go facebook friends")
            item = lstViewFacebook.Items.Add("go facebook games")
            item = lstViewFacebook.Items.Add("go facebook inbox")
            item = lstViewFacebook.Items.Add("go facebook photos")
            item = lstViewFacebook.Items.Add("go facebook groups")
            item = lstViewFacebook.Items.Add("go facebook events")
            item = lstViewFacebook.Items.Add("go facebook marketplace")
            item = lstViewFacebook.Items.Add("go facebook help")

            lstviewMySpace.Items.Clear()
            lstviewMySpace.Columns.Clear()
            lstviewMySpace.Columns.Insert(0, "More Voice Commands", "More Voice Commands", 166)
            item = lstviewMySpace.Items.Add("go myspace home")
            item = lstviewMySpace.Items.Add("go myspace browse")
            item = lstviewMySpace.Items.Add("go myspace mail")
            item = lstviewMySpace.Items.Add("go myspace blogs")
            item = lstviewMySpace.Items.Add("go myspace favorites")
            item = lstviewMySpace.Items.Add("go myspace forums")
            item = lstviewMySpace.Items.Add("go myspace groups")
            item = lstviewMySpace.Items.Add("go myspace film")
            item = lstviewMySpace.Items.Add("go myspace TV")
            item = lstviewMySpace.Items.Add("go myspace music home")
            ' Setting Text again after Add gives the same text the item already has.
            item.Text = "go myspace music home"
            item = lstviewMySpace.Items.Add("go myspace music forum")
            item.Text = "go myspace music forum"
            item = lstviewMySpace.Items.Add("go myspace music shows")
            item.Text = "go myspace music shows"
            item = lstviewMySpace.Items.Add("go myspace comedy")
            item.Text = "go myspace comedy"
            item = lstviewMySpace.Items.Add("go myspace events")
            item.Text = "go myspace events"
            item = lstviewMySpace.Items.Add("go myspace invite")
            item.Text = "go myspace invite"
            item = lstviewMySpace.Items.Add("go myspace classifieds")
            item.Text = "go myspace classifieds"
            item = lstviewMySpace.Items.Add("go myspace help")
            item.Text = "go myspace help"


            lstViewLogin.Items.Clear()
            lstViewLogin.Columns.Clear()
            lstViewLogin.Columns.Insert(0, "Login Voice Commands", "Login Voice Commands", 160)

            ' Each login is offered only when its decrypted setting equals "1". The flags are only
            ' ever set to True here, so a login that was offered once stays offered on later
            ' calls.
            If decryptXML(readINI("Flatrock", "l", "", 10)) = "1" Then bFacebook = True 'facebook  'read the INI file
            If decryptXML(readINI("Miami", "l", "", 10)) = "1" Then bMySpace = True 'myspace  'read the INI file 

            If bFacebook Then item = lstViewLogin.Items.Add("login to facebook")
            If bMySpace Then item = lstViewLogin.Items.Add("login to myspace")
            ' The login list is disabled when neither login is available.
            lstViewLogin.Enabled = bMySpace Or bFacebook


        Catch excep As Exception
            Utilities.RuntimeError("daltavo Error", excep.Message & vbCrLf & "fmou_LSL" & vbCrLf & "err", , , excep.StackTrace)
        End Try
    End Sub

    Public Sub loadBasicList()
        Dim item As ListViewItem

        Try
            lstViewBasic.Items.Clear()
            lstViewBasic.Columns.Clear()
			lstViewBasic.Columns.Insert(0, " Word(s)", " Word(s)", 163)
			lstViewBasic.Columns.Insert(1, " Action", " Action", 343)

            ' The shared lBasicCommands list is sorted in place, so other code that reads it
            ' afterwards also sees it in name order. Entries with an empty Name are not shown.
            lBasicCommands.Sort(New cBasicCommand.SortByName())
            For Each oBasicCommand In lBasicCommands
                If oBasicCommand.Name <> "" Then
                    item = lstViewBasic.Items.Add(oBasicCommand.Name)
                    item.SubItems.Add(oBasicCommand.description)
                End If
            Next
        Catch excep As Exception
            Utilities.RuntimeError("daltavo Error", excep.Message & vbCrLf & "fmou_LBL" & vbCrLf & "err", , , excep.StackTrace)
        End Try
    End Sub

    Public Sub loadDictationList()
        Dim item As ListViewItem

        Try
            lstViewDictation.Items.Clear()
            lstViewDictation.Columns.Clear()
            lstViewDictation.Columns.Insert(0, " Word(s)", " Word(s)", 163)
            lstViewDictation.Columns.Insert(1, " Action", " Action", 343)


            ' The list is sorted by command and rows show the command text. Entries are still
            ' filtered on Name, so one with an empty Name is skipped even if it has a command.
            lDictationCommands.Sort(New cDictationCommand.SortByCommand())
            For Each oDictationCommand In lDictationCommands
                If oDictationCommand.Name <> "" Then
                    item = lstViewDictation.Items.Add(oDictationCommand.command)
                    item.SubItems.Add(oDictationCommand.description)
                End If
            Next
        Catch excep As Exception
            Utilities.RuntimeError("daltavo Error", excep.Message & vbCrLf & "fmou_LDL" & vbCrLf & "err", , , excep.StackTrace)
        End Try
    End Sub

End Class
