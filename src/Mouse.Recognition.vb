' Routes each final speech recognition result to exactly one action on the main form, and also
' holds several menu, label and list handlers. UpdateEventList tries a fixed chain of handlers in
' order: custom profiles, microphone mute, game profiles, tab-specific checks, API and custom
' commands, tab navigation, a pending search, a pending location, and finally the sorted voice
' command list. The first one that accepts the phrase acts and returns, so moving a check changes
' which handler wins. Searches take two utterances: a type "2" command stores its settings in
' daltavo.Load.oVoiceCommandSearch and switches the recognizer to dictation, and the next
' utterance becomes the search phrase. That shared object, together with sSetLocation, carries
' state between recognition events.
Partial Friend Class Mouse
	Inherits System.Windows.Forms.Form
	
#Region "Events"
	
	
	''' <summary>
	''' Handles one recognizer event, where result is the recognized text. Because result is ByRef,
	''' the zip-code rewrite further down also changes the caller's variable. Any exception is
	''' reported through RuntimeError and swallowed, so one failed phrase does not stop later
	''' recognitions.
	''' </summary>
	Private Sub UpdateEventList(ByRef StreamNum As Integer, ByRef StreamPos As Object, ByRef szEvent As String, ByRef szEventInfo As String, ByRef result As String, ByRef resultobject As SpeechLib.ISpeechRecoResult)
		Try
			'=========================================================
			'Event Information
			'=========================================================
			
			'It appears that the power is hidden in plain sight.  All text spoken is captured
			'in the def above, and the corresponding menu/page is loaded and the spoken text is
			'compared with the loaded definitions to determine if a command was compared with
			'our environment.  This environment has a number of phrases.  So, the thing to do is 
			'to assign a def to a screen.
			
			Dim a() As String
			Dim i As Short
			Dim oVoiceCommand As cVoiceCommand
			Dim iIndex As Integer
			Dim sURL As String
			Dim sSearch As String
			Dim sConcatenate As String
			Dim oControl As System.Windows.Forms.ListView
			
			' Hypothesis and FalseRecognition events are ignored, so only a final recognition can
			' trigger an action.
			If szEvent = "Hypothesis" Then Exit Sub
			If szEvent = "FalseRecognition" Then Exit Sub
			
			System.Diagnostics.Debug.WriteLine(result)
			
			sURL = ""
			sConcatenate = ""
			sSearch = ""
			' Phrases are processed only while bDemoExpired is False; otherwise the Else branch at
			' the end runs and nothing else happens.
			If bDemoExpired = False Then
				TimeTests.i5 = Utilities.GetTickCount
				
				'Add custom profiles here - Start
				If gaming.checkCustomProfile(result) = True Then Exit Sub
				
				' Three spellings are accepted because the recognizer can return "microphone" as
				' two words or run the phrase together. This phrase passes -1 to muteUnmute, the
				' activate phrase passes 1, and the menu item passes 0.
				If result = "mute computer microphone" Or result = "mute computer micro phone" Or result = "mutecomputermicrophone" Then
					Utilities.AddToCounter()
					giveFeedback_Renamed("mute computer microphone")
					muteUnmute(-1)
					Exit Sub
				End If
				
				If result = "activate computer microphone" Or result = "activate computer micro phone" Then
					Utilities.AddToCounter()
					giveFeedback_Renamed("activate computer microphone")
					muteUnmute(1)
					Exit Sub
				End If
				
				' The loop variable is the shared module field oGameProfile. After a match and
				' Exit Sub it still holds the matched profile; after a loop with no match it holds
				' the last profile in the list.
				For Each modPublicClassDeclarations.oGameProfile In modPublicClassDeclarations.lGameProfiles
					' Start commands are compared case-insensitively. An unregistered user who
					' speaks a matching start command gets no action at all, because the Exit Sub
					' ends the event before any later check runs.
					If modPublicClassDeclarations.oGameProfile.startCommand.ToLower = LCase(result) Then
						If Utilities.oManageTrial.isRegistered = False Then Exit Sub
						Utilities.oManageTrial.addUse()
						
						' The list view is passed to LoadProfile through a local variable and then
						' assigned back. Whatever LoadProfile leaves in the variable replaces the
						' form's lstViewGaming.
						oControl = lstViewGaming
						gaming.LoadProfile("\" & modPublicClassDeclarations.oGameProfile.cpc, oControl)
						lstViewGaming = oControl
						' The grammar path gets a leading backslash just like the profile path.
						' Recording it in sCurrentlyLoadedGrammar and clearing commandCounter
						' starts the profile with a fresh count.
						LoadDifferentGrammar("\" & modPublicClassDeclarations.oGameProfile.cpg)
						sCurrentlyLoadedGrammar = "\" & modPublicClassDeclarations.oGameProfile.cpg
						commandCounter = 0
						bUsingProfile = True
						giveFeedback_Renamed((result))
						Exit Sub
					End If
					
				Next
				'Add custom profiles here - End
				
				'Begin basic tab
				
				If cUsingTabs.music Then
					' Music, social, dictation and basic checks run only when their tab is enabled
					' in cUsingTabs, and each one resets the grammar when it accepts the phrase.
					Debug.debuglist("----using music tab")
					If checkiTunes(result) = True Then
						resetGrammarDueToCounter()
						Exit Sub
					End If
				End If
				
				If cUsingTabs.social Then
					If socialnetworking(result) = True Then
						resetGrammarDueToCounter()
						Exit Sub
					End If
				End If
				
				If cUsingTabs.bookmark Then
					' The bookmark search never ends the event, so the phrase still falls through
					' to every later check.
					Bookmarks.searchBookmarks((result))
				End If
				tmpCtr = tmpCtr + 1
				
				If cUsingTabs.dictation = True Then
					If checkDictation(result) Then
						resetGrammarDueToCounter()
						Exit Sub
					End If
				End If
				
				' checkAPI is not gated by any tab flag and runs for every phrase that reaches
				' this point.
				If checkAPI(result) = True Then
					resetGrammarDueToCounter()
					Exit Sub
				End If
				
				'If actual command exists in lVoiceCommands do action.
				If checkCustomCommands(result) = True Then Exit Sub
				
				If cUsingTabs.basic = True Then
					If checkBasicCommands(result) = True Then
						resetGrammarDueToCounter()
						Exit Sub
					End If
				End If
				
				' The "go ... tab" phrases select a page by its caption. The basic, gaming,
				' options, custom and API phrases work even when tabs are disabled; the others
				' need their cUsingTabs flag.
				If result = "go basic tab" Then
					Utilities.AddToCounter()
					giveFeedback_Renamed((result))
					fmBasicBasic.Visible = True
					fmBasicDictation.Visible = False
					' The basic and jot-a-note phrases both show the Basic page of TabStrip1. They
					' differ in which frame is made visible and which sub-tab of tabStripBasic is
					' selected.
					clickTab("Basic Commands", (tabStripBasic))
					clickTab("Basic", (TabStrip1))
					Exit Sub
				End If
				
				If result = "go jot a note tab" And cUsingTabs.dictation = True Then
					Utilities.AddToCounter()
					giveFeedback_Renamed((result))
					fmBasicBasic.Visible = False
					fmBasicDictation.Visible = True
					clickTab("Jot-A-Note Commands", (tabStripBasic))
					clickTab("Basic", (TabStrip1))
					Exit Sub
				End If
				
				If result = "go fun tab" And cUsingTabs.fun = True Then
					Utilities.AddToCounter()
					giveFeedback_Renamed((result))
					clickTab("Fun", (TabStrip1))
					Exit Sub
				End If
				
				If result = "go stuff tab" And cUsingTabs.stuff = True Then
					Utilities.AddToCounter()
					giveFeedback_Renamed((result))
					clickTab("Stuff", (TabStrip1))
					Exit Sub
				End If
				
				If result = "go gaming tab" Then
					Utilities.AddToCounter()
					giveFeedback_Renamed((result))
					clickTab("Gaming", (TabStrip1))
					Exit Sub
				End If
				
				If (result = "go places tab" Or result = "go place tab") And cUsingTabs.places = True Then
					Utilities.AddToCounter()
					giveFeedback_Renamed((result))
					clickTab("Places", (TabStrip1))
					Exit Sub
				End If
				
				If (result = "go searches tab" Or result = "go search tab") And cUsingTabs.search = True Then
					Utilities.AddToCounter()
					giveFeedback_Renamed((result))
					clickTab("Searches", (TabStrip1))
					Exit Sub
				End If
				
				If result = "go music tab" And cUsingTabs.music = True Then
					Utilities.AddToCounter()
					giveFeedback_Renamed((result))
					clickTab("Music", (TabStrip1))
					Exit Sub
				End If
				
				If (result = "go bookmarks tab" Or result = "go bookmark tab") And cUsingTabs.bookmark = True Then
					Utilities.AddToCounter()
					giveFeedback_Renamed((result))
					clickTab("Bookmarks", (TabStrip1))
					Exit Sub
				End If
				
				If result = "go social tab" And cUsingTabs.social = True Then
					Utilities.AddToCounter()
					giveFeedback_Renamed((result))
					clickTab("Social", (TabStrip1))
					Exit Sub
				End If
				
				If result = "go options tab" Then
					Utilities.AddToCounter()
					giveFeedback_Renamed((result))
					clickTab("Options", (TabStrip1))
					Exit Sub
				End If
				
				If result = "go custom tab" Then
					Utilities.AddToCounter()
					giveFeedback_Renamed((result))
					clickTab("Custom", (TabStrip1))
					Exit Sub
				End If
				
				' The recognizer returns the spelled letters "a p i", so the feedback is given in
				' the readable form "go API tab".
				If result = "go a p i tab" Then
					Utilities.AddToCounter()
					giveFeedback_Renamed("go API tab")
					clickTab("API", (TabStrip1))
					Exit Sub
				End If
				
				' A search command stored by an earlier utterance is waiting, so this whole
				' utterance becomes the search phrase rather than a command.
				If daltavo.Load.oVoiceCommandSearch IsNot Nothing AndAlso daltavo.Load.oVoiceCommandSearch.voiceCommand <> "" Then
					giveFeedback_Renamed(result)
					
					gsSearchPhrase = result
					
					Select Case daltavo.Load.oVoiceCommandSearch.searchType
						'respond to searchType
						Case 1, 3
							Utilities.AddToCounter()
							sConcatenate = Replace(gsSearchPhrase, " ", daltavo.Load.oVoiceCommandSearch.concatenator)
							gsSearchPhrase = sConcatenate
							Grammar.DictationSetState(SpeechLib.SpeechRuleState.SGDSInactive)
							Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSActive)
							sURL = Replace(daltavo.Load.oVoiceCommandSearch.url, daltavo.Load.oVoiceCommandSearch.pattern, gsSearchPhrase)
							
						Case 2, 4
							Utilities.AddToCounter()
							
							' Types 2 and 4 insert the phrase without concatenation and also fill
							' pattern2 with the location stored in the INI file. An empty location
							' or "x" counts as unset.
							sZypLocation = readINI("Lobuteha", "location", "", 150)
							If sZypLocation <> "" And sZypLocation <> "x" Then
								Grammar.DictationSetState(SpeechLib.SpeechRuleState.SGDSInactive)
								Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSActive)
								sURL = Replace(daltavo.Load.oVoiceCommandSearch.url, daltavo.Load.oVoiceCommandSearch.pattern, gsSearchPhrase)
								sURL = Replace(sURL, daltavo.Load.oVoiceCommandSearch.pattern2, sZypLocation)
							Else
								' Without a location the pending search is dropped and the form is
								' hidden. A timed message and the local search settings screen are
								' shown instead of opening a URL.
								daltavo.Load.oVoiceCommandSearch = Nothing
								Grammar.DictationSetState(SpeechLib.SpeechRuleState.SGDSInactive)
								Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSActive)
								Me.Hide()
								callTimedDialog("daltavo does not know your current location", "Please review the Local Search Settings screen for details and instructions.", 5000, True)
								frmLocalSearchSettings.Show()
								Exit Sub
							End If
					End Select
					
					' For a searchType other than 1 to 4, sURL is still empty here. Clearing the
					' pending search afterward sends the next utterance back to normal command
					' lookup.
					ShellExecuteURL(0, Nothing, sURL, Nothing, Nothing, 1)
					daltavo.Load.oVoiceCommandSearch = Nothing
					resetGrammarDueToCounter()
					Exit Sub
				End If
				
				'If something was set as the location run this.
				If sSetLocation <> "" Then
					giveFeedback_Renamed((result))
					If sSetLocation = "zip" Then
						' For a zip code, each spoken word is passed through NumOrLetter and the
						' results are joined without spaces. Because result is ByRef, the joined
						' value replaces result, including for the caller.
						a = Split(result)
						For i = 0 To UBound(a)
							sSearch = sSearch & NumOrLetter(a(i))
						Next i
						result = sSearch
					End If
					
					giveLocationFeedback(result)
					
					Grammar.DictationSetState(SpeechLib.SpeechRuleState.SGDSInactive)
					Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSActive)
					sSetLocation = ""
				Else
					oVoiceCommand = New cVoiceCommand
					oVoiceCommand.voiceCommand = result
					' BinarySearch with the SortByVoiceCommand comparer finds the command only if
					' lVoiceCommandList is sorted by that same comparer. A negative index means no
					' match, and the event then only reaches the grammar reset.
					iIndex = daltavo.Load.lVoiceCommandList.BinarySearch(oVoiceCommand, New cVoiceCommand.SortByVoiceCommand)
					
					'bind the information to a command object
					If iIndex >= 0 Then
						oVoiceCommand = daltavo.Load.lVoiceCommandList(iIndex)
						
						Select Case oVoiceCommand.commandType
							Case "1"
								Utilities.AddToCounter()
								
								'raw command id, display name, url
								displayText = oVoiceCommand.displayName
								giveFeedback_Renamed((displayText))
								ShellExecuteURL(0, Nothing, oVoiceCommand.url, Nothing, Nothing, 1)
								
							' This is the first half of the two-step search. The command's fields
							' are copied into a new pending object, command rule 0 is disabled, a
							' beep signals the user to speak, and dictation is activated. Search
							' types 3 and 4 load the "Spelling" dictation topic; the other types
							' load the default topic.
							Case "2"
								'search command, url, com1, concatenated, init_command, pattern, pattern2
								If daltavo.Load.oVoiceCommandSearch Is Nothing Then
									daltavo.Load.oVoiceCommandSearch = New cVoiceCommand
									Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSInactive)
									
									daltavo.Load.oVoiceCommandSearch.voiceCommand = oVoiceCommand.voiceCommand
									daltavo.Load.oVoiceCommandSearch.pattern = oVoiceCommand.pattern
									daltavo.Load.oVoiceCommandSearch.commandType = oVoiceCommand.commandType
									daltavo.Load.oVoiceCommandSearch.pattern2 = oVoiceCommand.pattern2
									daltavo.Load.oVoiceCommandSearch.pattern3 = oVoiceCommand.pattern3
									daltavo.Load.oVoiceCommandSearch.pattern4 = oVoiceCommand.pattern4
									daltavo.Load.oVoiceCommandSearch.searchType = oVoiceCommand.searchType
									daltavo.Load.oVoiceCommandSearch.formAction = oVoiceCommand.formAction
									daltavo.Load.oVoiceCommandSearch.concatenator = oVoiceCommand.concatenator
									daltavo.Load.oVoiceCommandSearch.url = oVoiceCommand.url
									
									displayText = oVoiceCommand.displayName
									giveFeedback_Renamed(displayText)
									
									MakeBeep(500, 200)
									
									' DoEvents lets the form process pending messages, such as the
									' feedback display, before the grammar is switched.
									System.Windows.Forms.Application.DoEvents()
									If daltavo.Load.oVoiceCommandSearch.searchType = 3 Or daltavo.Load.oVoiceCommandSearch.searchType = 4 Then
										Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSInactive)
										Grammar.DictationLoad("Spelling", SpeechLib.SpeechLoadOption.SLOStatic)
										Grammar.DictationSetState(SpeechLib.SpeechRuleState.SGDSActive)
									Else
										Grammar.DictationLoad("", SpeechLib.SpeechLoadOption.SLOStatic)
										Grammar.DictationSetState(SpeechLib.SpeechRuleState.SGDSActive)
									End If
									
									resetGrammarDueToCounter()
									Exit Sub
								End If
							Case Else
								' For other command types, only webCommandType "3" gets counted
								' and acknowledged; the rest do nothing here.
								If oVoiceCommand.webCommandType = "3" Then
									Utilities.AddToCounter()
									giveFeedback_Renamed((result))
								End If
						End Select
					End If
				End If
				resetGrammarDueToCounter()
			Else
				If Utilities.oManageTrial.isRegistered = False Then bDemoExpired = True
			End If
			
		Catch ex As Exception
			Utilities.RuntimeError("daltavo Error", ex.Message & vbNewLine & "MfUEL" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
		End Try
		
	End Sub
	
	
	''' <summary>
	''' Selects the first page whose caption exactly equals sTab and leaves the selection unchanged
	''' if no page matches. Callers wrap the argument in parentheses, which passes a copy, so the
	''' ByRef never reassigns their variable.
	''' </summary>
	Sub clickTab(ByVal sTab As String, ByRef tab1 As TabControl)
		Try
			For Each tp As TabPage In tab1.TabPages 'Steps through tabs in tab control
				If tp.Text = sTab Then
					tab1.SelectedTab = tp
					Exit For
				End If
			Next
		Catch ex As Exception
			Utilities.RuntimeError("daltavo Error", ex.Message & vbNewLine & "FmouCTb" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
		End Try
		
	End Sub
	
#End Region
	
	''' <summary>
	''' The tray icon is hidden, and messages are pumped, before the quit command is set and
	''' shutdownProcess runs.
	''' </summary>
	Private Sub Mouse_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		Try
			NotifyIcon1.Visible = False
			System.Windows.Forms.Application.DoEvents()
			strQuitCommand = "Quit"
			shutdownProcess()
			Exit Sub
		Catch ex As Exception
			RuntimeError("daltavo Error", ex.Message & vbNewLine & "FmouFCl" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
		End Try
	End Sub
	
	Private Sub lblLocation_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblLocation.Click
		frmLocalSearchSettings.Show()
	End Sub
	
	Private Sub lblUpgrade_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblUpgrade.Click
		ShellExecuteURL(0, Nothing, "http://www.voicecommands.example", Nothing, Nothing, 1)
	End Sub
	
	''' <summary>
	''' Opens the same upgrade page as lblUpgrade_Click.
	''' </summary>
	Private Sub lblupgrade2_Click()
		ShellExecuteURL(0, Nothing, "http://www.voicecommands.example", Nothing, Nothing, 1)
	End Sub
	
	''' <summary>
	''' Fills the edit form from the focused custom command and opens it with the command name
	''' locked read-only. If no item has focus, a message box is shown instead.
	''' </summary>
	Private Sub ListView1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lvwCustCommands1.DoubleClick
		Try
			'this should list the values for the user to see/modify.
			If lvwCustCommands1.FocusedItem Is Nothing Then
				iGeneric = openCustomMsgbox("Unable To Remove A Command", "ok", "An item was not selected.", "", False)
				Exit Sub
			End If
			
			frmCustomEdit.txtCommand.Text = lvwCustCommands1.FocusedItem.Text
			frmCustomEdit.txtCommand.BackColor = System.Drawing.ColorTranslator.FromOle(&H8000000F)
			frmCustomEdit.txtCommand.ReadOnly = True
			frmCustomEdit.txtWebsite.Text = lvwCustCommands1.FocusedItem.SubItems(1).Text
			
			' The target text decides which option button is checked, and the order of the checks
			' matters. A target starting with "ftp" or "htt" counts as web even if it contains "
			' /". Otherwise a target containing " /" (for example "C:\Tools\app.exe /x") gets
			' Option4 and the parameters button. A target ending in "\" gets Option3, and anything
			' else gets Option1.
			If Microsoft.VisualBasic.Left(lvwCustCommands1.FocusedItem.SubItems(1).Text, 3) = "ftp" Or Microsoft.VisualBasic.Left(lvwCustCommands1.FocusedItem.SubItems(1).Text, 3) = "htt" Then
				frmCustomEdit.Option2.Checked = True
				frmCustomEdit.Option1.Checked = False
				frmCustomEdit.Option3.Checked = False
				frmCustomEdit.Option4.Checked = False
				frmCustomEdit.cmdBrowse.Visible = False
				frmCustomEdit.cmdParameters.Visible = False
			ElseIf InStr(lvwCustCommands1.FocusedItem.SubItems(1).Text, " /") Then
				frmCustomEdit.Option2.Checked = False
				frmCustomEdit.Option1.Checked = False
				frmCustomEdit.Option3.Checked = False
				frmCustomEdit.Option4.Checked = True
				frmCustomEdit.cmdBrowse.Visible = True
				frmCustomEdit.cmdParameters.Visible = True
			ElseIf Microsoft.VisualBasic.Right(lvwCustCommands1.FocusedItem.SubItems(1).Text, 1) = "\" Then
				frmCustomEdit.Option2.Checked = False
				frmCustomEdit.Option1.Checked = False
				frmCustomEdit.Option3.Checked = True
				frmCustomEdit.Option4.Checked = False
				frmCustomEdit.cmdBrowse.Visible = True
				frmCustomEdit.cmdParameters.Visible = False
			Else
				frmCustomEdit.Option2.Checked = False
				frmCustomEdit.Option1.Checked = True
				frmCustomEdit.Option3.Checked = False
				frmCustomEdit.Option4.Checked = False
				frmCustomEdit.cmdBrowse.Visible = True
				frmCustomEdit.cmdParameters.Visible = False
			End If
			
			frmCustomEdit.Text = "Edit Custom Voice Command"
			frmCustomEdit.lblNew.Visible = False
			frmCustomEdit.lblEdit.Visible = True
			
			frmCustomEdit.Show()
		Catch ex As Exception
			RuntimeError("daltavo Error", ex.Message & vbNewLine & "FmouLVWCC1" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
		End Try
		
	End Sub
	
	Public Sub mnuAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAbout.Click
		Me.Hide()
		frmAbout.Show()
	End Sub
	
	
	
	Private Sub mnuActivationHelp_Click()
		ShellExecuteURL(0, Nothing, My.Application.Info.DirectoryPath & "\html_documentation\ActivationInstructions.html", Nothing, Nothing, 1)
	End Sub
	
	''' <summary>
	''' The "::/" suffix makes HtmlHelp open that page inside the compiled help file rather than its
	''' default page. The return value is stored but never checked.
	''' </summary>
	Private Sub mnuActivationHelp2_Click()
		Dim HelpFile As String
		Dim HelpResult As Integer
		HelpFile = My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/activation.html"
		HelpResult = HtmlHelp(Me.Handle.ToInt32, HelpFile, 0, 0)
	End Sub
	
	''' <summary>
	''' Reuses the hide button's handler so the menu item and the button behave identically.
	''' </summary>
	Private Sub mnuHideTheMouse_Click()
		btnHide_Click(btnHide, New System.EventArgs())
	End Sub
	
	Friend Sub mnuMenuHelp_Click()
		Dim iResult As Integer
		Dim sHelpFile As String
		
		sHelpFile = My.Application.Info.DirectoryPath & "\daltavo_r1.chm"
		iResult = HtmlHelp(Me.Handle.ToInt32, sHelpFile, 0, 0)
	End Sub
	
	Private Sub mnuPrintHelp_Click()
		Dim hResult As Integer
		
		' Asks the shell to print help.rtf using the "Print" verb, passing the WordPad path from
		' the Program Files folder as the next argument.
		hResult = ShellExecuteURL(Me.Handle.ToInt32, "Print", My.Application.Info.DirectoryPath & "\help.rtf", strProgramFilesDir & "\Windows NT\Accessories\wordpad.exe", 1, 0)
	End Sub
	
	''' <summary>
	''' Passes 0 to muteUnmute, unlike the spoken mute and activate phrases, which pass -1 and 1.
	''' </summary>
	Public Sub mnuMuteDaltavo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		muteUnmute(0)
	End Sub
	
	
End Class
