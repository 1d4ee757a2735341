' Click and selection handlers for the Mouse form's buttons, list boxes and menus. Most of them
' open another form, open a topic in the compiled help file kept in the application folder, or
' open a web page through ShellExecuteURL. The list box handlers pair the selected row with an
' entry in the shared Api.lAPIS or lGameProfiles list by index, show that entry's start phrase in
' a label and fill a list view with its commands. The speech handlers work on the form's shared
' Grammar and objRecognizer objects: they swap in a reduced grammar while the microphone wizard
' runs, then restore the mute or full grammar. Errors are reported through Utilities.RuntimeError
' with a short location tag and are not rethrown.
Imports VB = Microsoft.VisualBasic
Imports SpeechLib

Imports System.Math
Imports System.Xml

Imports cKS.clsGlobalKeyboardShortcuts
Imports System.Runtime.InteropServices
Imports System.ComponentModel


Partial Friend Class Mouse
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Hides this form so that only the modal local search settings dialog is on screen while it is
	''' open.
	''' </summary>
	Private Sub cmdSearchHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSearchHelp.Click
		Try
			Me.Hide()
			' ShowDialog blocks until frmLocalSearchSettings is closed, so the three lines below
			' run only after it closes; its FormClosed shows this form again.
			frmLocalSearchSettings.ShowDialog()
			
			' Making the settings form topmost, clearing that flag, then calling SendToBack leaves
			' it behind other windows once the dialog has closed.
			foreGroundWindow.SetTopMostWindow(frmLocalSearchSettings, True)
			foreGroundWindow.SetTopMostWindow(frmLocalSearchSettings, False)
			frmLocalSearchSettings.SendToBack()
		Catch ex As Exception
			' The message joins the exception text and a location tag. Every Try block in this
			' file reports errors this same way.
			Call Utilities.RuntimeError("daltavo Error", ex.Message & vbCrLf & "FmouCSH_C" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
		End Try
	End Sub
	
	Private Sub cmdSocialSetup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSocialSetup.Click
		
		' Show is non-modal, so the handler returns at once with this form hidden and the social
		' setup form on screen.
		Me.Hide()
		frmSocialSetup.Show()
		
	End Sub

	Private Sub cmdTabControl_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTabControl.Click
		Try
			' Unlike the other setup buttons, this one leaves the main form visible and makes the
			' tab options form topmost so it stays above it.
			frmTabOptionsControl.Show()
			
			foreGroundWindow.SetTopMostWindow(frmTabOptionsControl, True)
		Catch ex As Exception
			Call Utilities.RuntimeError("daltavo Error", ex.Message & vbCrLf & "fMou_CTC_C" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
		End Try
	End Sub

	Private Sub Command10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command10.Click
		
		Dim ret As Integer
		' Each numbered help button opens one topic of the compiled help file beside the
		' executable, using the file::/topic path form. HtmlHelp command 0 displays the named
		' topic.
		ret = HtmlHelp(Me.Handle.ToInt32, My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/tab_customcommands.html", 0, 0)
		
	End Sub

	Private Sub Command11_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command11.Click
	
		Dim ret As Integer
		ret = HtmlHelp(Me.Handle.ToInt32, My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/tab_music.html", 0, 0)
		
	End Sub

	Private Sub Command12_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command12.Click
	
		Dim ret As Integer
		ret = HtmlHelp(Me.Handle.ToInt32, My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/tab_options.html", 0, 0)
	
	End Sub

	Private Sub Command15_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command15.Click
		
		' Reuses the tutorial menu handler and passes the menu item as sender, so the button acts
		' exactly like the menu entry.
		Call mnuTutorial_Click(mnuTutorial, New System.EventArgs)
		
	End Sub

	Private Sub Command16_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command16.Click

		' ShellExecuteURL is given the text "dir /p" as the item to open, with show command 1 for
		' a normal window.
		Call ShellExecuteURL(0, vbNullString, "dir /p", vbNullString, vbNullString, 1)

	End Sub
	
	Private Sub Command18_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command18.Click
		Try
			' Loads the mute grammar first and the full click grammar second, both with the
			' dynamic option, which lets a SAPI grammar be changed at run time.
			Grammar.CmdLoadFromFile(VersionControl.dataFilesLoc + "\en_CLICK_mute.XML", SpeechLib.SpeechLoadOption.SLODynamic)
			' Rule id 0 is switched off and back on with a DoEvents in between, so queued window
			' messages are handled while the rule is inactive.
			Grammar.CmdSetRuleIdState(0, SpeechRuleState.SGDSInactive)
			System.Windows.Forms.Application.DoEvents()
			Grammar.CmdSetRuleIdState(0, SpeechRuleState.SGDSActive)
			
			' Because this grammar is loaded last, the click grammar is the one left in place when
			' the handler ends, whatever the mute flag says.
			Grammar.CmdLoadFromFile(VersionControl.dataFilesLoc + "\en_CLICK.XML", SpeechLib.SpeechLoadOption.SLODynamic)
			Grammar.CmdSetRuleIdState(0, SpeechRuleState.SGDSInactive)
			System.Windows.Forms.Application.DoEvents()
			Grammar.CmdSetRuleIdState(0, SpeechRuleState.SGDSActive)
		Catch ex As Exception
			Call Utilities.RuntimeError("daltavo Error", ex.Message & vbCrLf & "fmoucC18_C" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
		End Try
	End Sub
	
	Private Sub Command20_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command20.Click
		
		frmGamingNewProfile.Show()
	
	End Sub
	
	Private Sub btnDeleteProfile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnDeleteProfile.Click
		
		frmPopupDeleteProfile.Show()
		' Tag is set to "gaming" only after the popup is visible, marking the request as coming
		' from the gaming profile list.
		frmPopupDeleteProfile.Tag = "gaming"

	End Sub
	
	Private Sub Command23_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command23.Click
		
		Call Me.Hide()
		Call frmImportExportProfile.Show()
	
	End Sub

	Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
		
		ModKillProcess.KillProcess("itunes.exe")
	
	End Sub
	
	''' <summary>
	''' Command5 to Command8 open anchors inside the search help topic. Command7 and Command8 both
	''' open the same local search anchor.
	''' </summary>
	Private Sub Command5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		
		Dim ret As Integer
		ret = HtmlHelp(Me.Handle.ToInt32, My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/tab_search.html#search_regular", 0, 0)
		
	End Sub

	Private Sub Command6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		
		Dim ret As Integer
		ret = HtmlHelp(Me.Handle.ToInt32, My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/tab_search.html#search_spell", 0, 0)
		
	End Sub

	Private Sub Command7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		
		Dim ret As Integer
		ret = HtmlHelp(Me.Handle.ToInt32, My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/tab_search.html#search_local", 0, 0)
	
	End Sub
	
	Private Sub Command8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		
		Dim ret As Integer
		ret = HtmlHelp(Me.Handle.ToInt32, My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/tab_search.html#search_local", 0, 0)
		
	End Sub

	Private Sub Command9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command9.Click
	
		Dim ret As Integer
		ret = HtmlHelp(Me.Handle.ToInt32, My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/tab_bookmark.html#bookmark_search", 0, 0)
	
	End Sub
	
	''' <summary>
	''' Finds the api element in api.xml whose name attribute matches the list box text, ignoring
	''' case. It then fills lstViewAPI with the command list named by that element's cpc attribute.
	''' </summary>
	Public Sub getAPICommandsForListbox()
		
		Dim test As String
		Dim xmlDoc As New XmlDocument
		
		Dim nl As XmlNodeList
		Dim xNode As XmlNode
		Dim apinfo As XmlElement
		
		Dim commandlistname As String
		
		commandlistname = ""
		
		' Uses unstructured error handling. The variable test holds a progress marker that is
		' added to the error report, so the failing stage can be located.
		On Error GoTo test_error
		
		test = ""
		
		test = "a1"
		xmlDoc.Load(VersionControl.dataFilesAPI & "\api.xml")
		test = "a2"
		
		
		nl = xmlDoc.GetElementsByTagName("api")
		
		' Only the first match is used. With no match, commandlistname stays empty and is still
		' passed on. GetAttribute also returns an empty string when the attribute is absent.
		For Each xNode In nl
			test = "a3"
			' GetElementsByTagName returns only element nodes, so assigning the node to an
			' XmlElement holds.
			apinfo = xNode
			
			If LCase(apinfo.GetAttribute("name").ToString) = LCase(lboxApis.Text) Then
				test = "a3"
				apinfo = xNode
				commandlistname = apinfo.GetAttribute("cpc").ToString
				Exit For
			End If
		Next 
		
		test = "a4"
		Call Api.loadApiCommandsIntoListBox(commandlistname, lstViewAPI)
		test = "a5"
		
		xmlDoc = Nothing
		
		Exit Sub
		
test_error: 
		
		' VB runtime error 55 is the file-already-open error. File number 1 is closed and Resume
		' retries the statement that failed.
		If Err.Number = 55 Then
			FileClose(1)
			Resume
		End If
		' Any other error is reported with the last marker. Resume Next then continues after the
		' failed statement. For example, a failed Load leaves an empty document, finds no api
		' elements, and still fills the list view using an empty list name.
		Call Utilities.RuntimeError("daltavo Error", Err.Number & ": " & Err.Description & vbCrLf & "fAPICFLB" & vbCrLf & test, "", "", "", "", False)
		Resume Next
		
	End Sub

	Private Sub lboxApis_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lboxApis.SelectedIndexChanged
		
		Dim current_profile As String
		Dim current_token As String
		
		Try
			' Refreshes the command list first, then reads Api.lAPIS at the selected index. This
			' relies on the list box rows being in the same order as lAPIS.
			Call getAPICommandsForListbox()

			current_token = Api.lAPIS(lboxApis.SelectedIndex).voiceCommand
			current_profile = Api.lAPIS(lboxApis.SelectedIndex).name
			
			' For example, token "open mail" and name "Mail" give: Say 'open mail' to start API
			' 'Mail'.
			lblApiTrigger.Text = String.Format("Say '{0}' to start API '{1}'", current_token, current_profile)
		Catch ex As Exception
			Call Utilities.RuntimeError("daltavo Error", ex.Message & vbCrLf & "FmouLbA_SIC" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
		End Try

	End Sub

	Private Sub lboxApis_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lboxApis.DoubleClick
	
		frmAPIListCommands.Show()

	End Sub
	
	Private Sub lboxGamingProfiles_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lboxGamingProfiles.SelectedIndexChanged
		
		Dim current_profile As String
		Dim current_token As String
		
		Try
			' Uses the same index pairing as the API list, here against lGameProfiles.
			current_token = modPublicClassDeclarations.lGameProfiles(lboxGamingProfiles.SelectedIndex).startCommand
			current_profile = modPublicClassDeclarations.lGameProfiles(lboxGamingProfiles.SelectedIndex).displayName
			' Built by concatenation, with a space before the closing quote of the token. Token
			' "go" and name "Racing" give: Say 'go ' to start using profile 'Racing' .
			lblProfileTrigger.Text = "Say '" & current_token & " ' to start using profile '" & current_profile & "' "
			
			' Hands the profile's cpc value and lstViewGaming to gaming.LoadProfile. This runs
			' after the label is set, so if it fails the new label still shows.
			Call gaming.LoadProfile(modPublicClassDeclarations.lGameProfiles(lboxGamingProfiles.SelectedIndex).cpc, lstViewGaming)
		Catch ex As Exception
			Call Utilities.RuntimeError("daltavo Error", ex.Message & vbCrLf & "FmouLbxGP_SIC" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
		End Try
	
	End Sub
	
	Private Sub lboxGamingProfiles_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lboxGamingProfiles.DoubleClick
		
		frmGamingProfileCommands.Show()

	End Sub
	
	Private Sub lstViewGaming_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstViewGaming.DoubleClick
		
		' Double-clicking either the profile list or its command view opens the same profile
		' commands form.
		frmGamingProfileCommands.Show()
		
	End Sub
	
	
	Public Sub mnuBetaBug_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuBetaBug.Click
		Dim strURL As String
		strURL = "http://beta.speechapp.example/beta2_contactus.html"
		' Each beta menu handler opens one fixed web page through ShellExecuteURL with show
		' command 1, a normal window. Several of them open the same contact page.
		Call ShellExecuteURL(0, vbNullString, strURL, vbNullString, vbNullString, 1)

	End Sub

	Public Sub mnuBetaBugs_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuBetaBugs.Click
		Dim strURL As String
		strURL = "http://beta.speechapp.example/beta2_bug.html"
		Call ShellExecuteURL(0, vbNullString, strURL, vbNullString, vbNullString, 1)

	End Sub
	
	Private Sub mnuBetaImprove_Click()
		Dim strURL As String
		strURL = "http://beta.speechapp.example/beta2_contactus.html"
		Call ShellExecuteURL(0, vbNullString, strURL, vbNullString, vbNullString, 1)
	
	End Sub
	
	Public Sub mnuBetaHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim ret As Integer
		ret = HtmlHelp(Me.Handle.ToInt32, My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/tab_beta_instructions.html", 0, 0)
		
	End Sub
	
	Public Sub mnuBetaHome_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuBetaHome.Click
		Dim strURL As String
		strURL = "http://beta.speechapp.example/"
		Call ShellExecuteURL(0, vbNullString, strURL, vbNullString, vbNullString, 1)

	End Sub
	
	Public Sub mnuBetaInviteFriend_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuBetaInviteFriend.Click
		Dim strURL As String
		strURL = "http://beta.speechapp.example/beta_share.html"
		Call ShellExecuteURL(0, vbNullString, strURL, vbNullString, vbNullString, 1)

	End Sub
	
	Public Sub mnuBetaNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuBetaNew.Click
		Dim strURL As String
		strURL = "http://beta.speechapp.example/beta2_contactus.html"
		Call ShellExecuteURL(0, vbNullString, strURL, vbNullString, vbNullString, 1)

	End Sub
	
	Public Sub mnuBetaNews_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuBetaNews.Click
		Dim strURL As String
		strURL = "http://beta.speechapp.example/beta2_faq.html"
		Call ShellExecuteURL(0, vbNullString, strURL, vbNullString, vbNullString, 1)

	End Sub
	
	Public Sub mnuBetaOther_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuBetaOther.Click
		Dim strURL As String
		strURL = "http://beta.speechapp.example/beta2_contactus.html"
		Call ShellExecuteURL(0, vbNullString, strURL, vbNullString, vbNullString, 1)

	End Sub

	Public Sub mnuBetaSurvey_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuBetaSurvey.Click
		Dim strURL As String
		' Opens an external survey page instead of a page on the beta site.
		strURL = "http://www.surveymonkey.com/s/F2ZDX5N"
		Call ShellExecuteURL(0, vbNullString, strURL, vbNullString, vbNullString, 1)

	End Sub
	
	Public Sub mnuConfigureMic_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuConfigureMic.Click
		
		Dim flag As Boolean
		Dim my_default_profile As String
		
		Try
			Call System.Windows.Forms.Application.DoEvents()
			' The wizard runs in three independent Try blocks: prepare, show the wizard, restore.
			' Because they are separate, the third block still restores the grammar, the training
			' menu and the cursor even if the first two fail.
			Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
			
			' Training stays disabled while the wizard runs and is re-enabled in the restore
			' block.
			mnuTraining.Enabled = False
			
			' A reduced grammar is loaded for the length of the wizard and swapped back out
			' afterwards.
			Me.LoadDifferentGrammar("\min.xml")
			
			Utilities.makeTopmostForm(Me)
		Catch ex As Exception
			Call Utilities.RuntimeError("daltavo Error", ex.Message & vbCrLf & "fmouCE" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
		End Try
		
		Try
			' MicTraining is the SAPI UI type for the microphone setup wizard.
			Call objRecognizer.DisplayUI(Me.Handle.ToInt32, "Configure Your Microphone", "MicTraining", Nothing)
		Catch micEx As Exception
			Try
				' If the wizard cannot be shown, the engine is started again with the default
				' profile. Audio input is attached, listening starts, and the wizard is tried once
				' more. A second failure is only reported.
				my_default_profile = getDefaultProfile()
				flag = Me.controlEngine("crankUpEngine", my_default_profile)
				frmProgressBar2.ProgressBar1.PerformStep()
				System.Windows.Forms.Application.DoEvents()
				
				flag = Me.controlEngine("getaudioinput", "")
				System.Windows.Forms.Application.DoEvents()
				
				flag = Me.controlEngine("startListening", "")
				
				Call objRecognizer.DisplayUI(Me.Handle.ToInt32, "Configure Your Microphone", "MicTraining", Nothing)
			Catch engineEx As Exception
				Call Utilities.RuntimeError("daltavo Error", engineEx.Message & vbCrLf & "fmouCE" & vbCrLf & "err", "", "", engineEx.StackTrace, "", False)
			End Try
		End Try
		
		Try
			System.Windows.Forms.Application.DoEvents()
			
			' Restores the grammar that matches the mute flag: the configured main grammar file
			' when unmuted, otherwise the mute grammar.
			If bMuteStatus = False Then
				Call Me.LoadDifferentGrammar(Constants_Renamed.sGrammarFile)
			Else
				Call Me.LoadDifferentGrammar("\en_CLICK_mute.XML")
			End If
			
			mnuTraining.Enabled = True
			
			Cursor.Current = System.Windows.Forms.Cursors.Default
			
			System.Windows.Forms.Application.DoEvents()
		Catch ex As Exception
			Call Utilities.RuntimeError("daltavo Error", ex.Message & vbCrLf & "fmouCE" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
		End Try

	End Sub
	
	Public Sub mnuCreateProfile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCreateProfile.Click
		frmProfileCreateNewProfile.Show()
		Me.Hide()
		
	End Sub
	
	Public Sub mnuExplainProfile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExplainProfile.Click
		frmProfileWhatIsTraining.Show()
		Me.Hide()
		
	End Sub
	
	Public Sub mnuGaming_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGaming.Click
		Dim ret As Integer
		' The Help menu handlers use the same HtmlHelp pattern as the numbered help buttons, each
		' opening one topic of the help file.
		ret = HtmlHelp(Me.Handle.ToInt32, My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/tab_gaming.html", 0, 0)
		
	End Sub
	
	Public Sub mnuHelpActivation_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpActivation.Click
		
		Dim ret As Integer
		ret = HtmlHelp(Me.Handle.ToInt32, My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/activation.html", 0, 0)
		
	End Sub
	
	Public Sub mnuHelpBasic_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpBasic.Click
		
		Dim ret As Integer
		ret = HtmlHelp(Me.Handle.ToInt32, My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/tab_basiccommands.html", 0, 0)
		
	End Sub
	
	Public Sub mnuHelpBookmark_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpBookmark.Click
		Dim ret As Integer
		ret = HtmlHelp(Me.Handle.ToInt32, My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/tab_bookmark.html", 0, 0)
	
	End Sub
	
	Public Sub mnuHelpCustom_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpCustom.Click
		Dim ret As Integer
		ret = HtmlHelp(Me.Handle.ToInt32, My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/tab_customcommands.html", 0, 0)
		
	End Sub
	
	Public Sub mnuHelpEULA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpEULA.Click
		Dim ret As Integer
		ret = HtmlHelp(Me.Handle.ToInt32, My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/license.html", 0, 0)
		
	End Sub
	
	Public Sub mnuHelpFAQ_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpFAQ.Click
		Dim ret As Integer
		ret = HtmlHelp(Me.Handle.ToInt32, My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/faq.html", 0, 0)
		
	End Sub
	
	Public Sub mnuHelpFun_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpFun.Click
		Dim ret As Integer
		ret = HtmlHelp(Me.Handle.ToInt32, My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/tab_fun.html", 0, 0)
		
	End Sub
	
	Public Sub mnuHelpGlossary_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpGlossary.Click
		Dim ret As Integer
		ret = HtmlHelp(Me.Handle.ToInt32, My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/glossary.html", 0, 0)
		
	End Sub
	
	Public Sub mnuHelpInstall_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpInstall.Click
		Dim ret As Integer
		ret = HtmlHelp(Me.Handle.ToInt32, My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/installation.html", 0, 0)
		
	End Sub
	
	Public Sub mnuHelpIntro_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpIntro.Click
		Dim ret As Integer
		ret = HtmlHelp(Me.Handle.ToInt32, My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/default.html", 0, 0)
		
	End Sub
	
	Public Sub mnuHelpIP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpIP.Click
		Dim ret As Integer
		ret = HtmlHelp(Me.Handle.ToInt32, My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/copyright.html", 0, 0)
		
	End Sub
	
	Public Sub mnuHelpMacs_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpMacs.Click
		Dim ret As Integer
		ret = HtmlHelp(Me.Handle.ToInt32, My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/mac.html", 0, 0)
		
	End Sub
	
	Public Sub mnuHelpMusic_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpMusic.Click
		Dim ret As Integer
		' mnuHelpMusic, mnuHelpOptions and mnuHelpCustom open the same topics as Command11,
		' Command12 and Command10.
		ret = HtmlHelp(Me.Handle.ToInt32, My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/tab_music.html", 0, 0)
		
	End Sub
	
	Public Sub mnuHelpOptions_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpOptions.Click
		Dim ret As Integer
		ret = HtmlHelp(Me.Handle.ToInt32, My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/tab_options.html", 0, 0)
		
	End Sub
	
End Class
