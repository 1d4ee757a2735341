' Drives a SAPI speech recognizer through the SpeechLib COM wrapper on behalf of the form.
' controlEngine is a string-keyed dispatcher: it builds the recognizer, binds the audio input, and
' creates the recognition context and command grammar. Between steps it advances frmProgressBar2
' and pumps the message loop. The profile helpers list the recognizer's profiles by description.
' The grammar loaders swap the command grammar file; if that throws, they rebuild the engine by
' calling controlEngine with "crankUpEngine", "getaudioinput" and "startListening", in that order,
' and then load the file again. The shared fields objRecognizer, rc, Grammar and
' sCurrentlyLoadedGrammar carry state between these calls.
Option Strict Off
Option Explicit On
Imports System.XML
Partial Friend Class Mouse
	Inherits System.Windows.Forms.Form
	' **********************************************************************
	'   Object:  Mouse
	' **********************************************************************

	Public Function controlEngine(ByRef action As String, Optional ByRef profile As String = "") As Boolean
		' The action string picks one setup stage, and any unrecognised action falls into the
		' empty Case Else and does nothing. A full setup needs "crankUpEngine", then
		' "getaudioinput", then "startListening", because each stage uses the objRecognizer or rc
		' left by the one before.
		Dim speechProfileFound As Boolean
		Dim iThreshold As Integer
		Dim tempbool As Boolean
		Dim tObjectTokenCategory As SpeechLib.SpObjectTokenCategory
		Dim tObjectTokens As SpeechLib.ISpeechObjectTokens
		Dim tObjectToken As SpeechLib.SpObjectToken
		Select Case action
			Case "shutdown"
				' Shutdown only drops the references to context, recognizer and grammar, so a
				' later grammar load on Grammar will throw until the stages are run again.
				rc = Nothing
				objRecognizer = Nothing
				Grammar = Nothing
			Case "crankUpEngine"
				Dim loadedEngine As Boolean = False
				Try
					objRecognizer = Nothing
					' A new in-process recognizer replaces the previous one, so any profile, audio
					' input or context tied to the old one is gone and must be set up again.
					objRecognizer = New SpeechLib.SpInprocRecognizer
					frmProgressBar2.ProgressBar1.PerformStep()
					System.Windows.Forms.Application.DoEvents()
					' Under SAPI5.1 no attribute filter is applied; any other version asks only
					' for recognizers that match the Language and Version attributes in the
					' string.
					If VersionNumber = "SAPI5.1" Then
						tObjectTokens = objRecognizer.GetRecognizers("", "")
					Else
						tObjectTokens = objRecognizer.GetRecognizers("Language=409;Version=6.1;", "")
					End If
					' With no recognizer at all, the error is reported and End stops the whole
					' application, so nothing after it in this branch runs.
					If tObjectTokens.Count = 0 Then
						Dim errmess As String = "daltavo could not find the speech engine" & vbNewLine & _
						"on your computer, and may not work properly." & vbNewLine & _
						"Please close daltavo and try running it again."
						Utilities.RuntimeError("No Speech Engine Present", errmess, "buginfo=no-speech-engine-presentFmouPCE-cue", "", "", "", False)
						End
						MsgBox("the speech engine was not installed")
						End
					End If '(no speech engine present)
					' The first recognizer token that matches is taken; with several engines
					' installed, their enumeration order decides which one is used.
					objRecognizer.Recognizer = tObjectTokens.Item(0)
					loadedEngine = True
					frmProgressBar2.ProgressBar1.PerformStep()
					System.Windows.Forms.Application.DoEvents()
					' A profile is chosen only when a name was passed, and an empty name leaves
					' the recognizer's default profile in place.
					If Not (profile = "") Then
						tObjectTokens = objRecognizer.GetProfiles("", "")
						If tObjectTokens.Count = 0 Then
							Dim errmess As String = "daltavo could not find a speech profile" & vbNewLine & _
							"on your computer, and may not work properly." & vbNewLine & _
							"Please create a speech profile before using" & vbNewLine & _
							"daltavo.  You may also want to train the " & vbNewLine & _
							vbNewLine & _
							"to get best results."
							Utilities.RuntimeError("Missing Speech Profile", errmess, "buginfo=getaudioinput-no-profile-foundFmouPCE-cue", "", "", "", False)
							End
						End If '(no speech profile found)
						'List the available profiles.
						For Each tObjectToken In tObjectTokens
							' Profiles are matched on their description by plain string equality,
							' and the first match wins, so duplicate descriptions resolve to the
							' earlier token.
							If tObjectToken.GetDescription(0) = profile Then
								objRecognizer.Profile() = tObjectToken
								speechProfileFound = True
								Exit For
							End If '(the profile found = the one that was passed)
						Next tObjectToken
					End If  '(profile arg is not empty)
					' When the named profile is missing, the recognizer keeps its default profile
					' and paramProfile records the miss; for example, a request for "Office" sets
					' it to "MissingDefault - Office".
					If Not (profile = "") And Not (speechProfileFound) Then
						paramProfile = "MissingDefault - " & profile
					End If
				Catch ex As Exception
					' Errors are reported but not rethrown, so the caller goes on to the next
					' stage with whatever objRecognizer then holds.
					Utilities.RuntimeError("daltavo Error", "An error occurred with the speech engine.  daltavo may not be installed properly: " & ex.Message & vbNewLine & _
					"FmouPCE-cue" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
				End Try

				' Start the speech recognition engine.
			Case "getaudioinput"
				Try
					tObjectTokens = objRecognizer.GetAudioInputs("", "")
					tObjectTokenCategory = New SpeechLib.SpObjectTokenCategory
					' The audio input is taken from the first token in the machine-wide AudioInput
					' registry category. If no recognizer exists yet, or the category is empty,
					' the assignment throws and the error is reported below.
					tObjectTokenCategory.SetId("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Speech\AudioInput", False)
					objRecognizer.AudioInput = tObjectTokenCategory.EnumerateTokens("", "").Item(0)
					frmProgressBar2.ProgressBar1.PerformStep()
					System.Windows.Forms.Application.DoEvents()
				Catch ex As Exception
					Utilities.RuntimeError("daltavo Error", "A problem occurred connecting to the microphone: " & ex.Message & vbNewLine & _
					"FmouPCE-gai" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
				End Try
			Case "startListening"
				Try
					' The context comes from the recognizer built by crankUpEngine, so that stage
					' must have succeeded first; otherwise this line throws before the Nothing
					' check further down.
					rc = objRecognizer.CreateRecoContext
					frmProgressBar2.ProgressBar1.PerformStep()
					System.Windows.Forms.Application.DoEvents()
					System.Windows.Forms.Application.DoEvents()
					tempbool = rc.Recognizer.GetPropertyNumber("LowConfidenceThreshold", iThreshold)
					tempbool = rc.Recognizer.GetPropertyNumber("NormalConfidenceThreshold", iThreshold)
					tempbool = rc.Recognizer.GetPropertyNumber("HighConfidenceThreshold", iThreshold)
					tempbool = rc.Recognizer.GetPropertyNumber("ResourceUsage", iThreshold)
					tempbool = rc.Recognizer.GetPropertyNumber("AdaptationOn", iThreshold)
					tempbool = rc.Recognizer.GetPropertyNumber("AdaptationOn", iThreshold)
					tempbool = rc.Recognizer.GetPropertyNumber("PersistedBackgroundAdaptation", iThreshold)
					tempbool = rc.Recognizer.GetPropertyNumber("ResourceUsage", iThreshold)
					frmProgressBar2.ProgressBar1.PerformStep()
					' As a fallback, a missing context is reported in a message box and replaced
					' by a standalone in-process context.
					If rc Is Nothing Then
						iGeneric = openCustomMsgbox("Error", "ok", "Err - voice object is nothing", "", False)
						rc = New SpeechLib.SpInProcRecoContext
						System.Windows.Forms.Application.DoEvents()
					End If
					frmProgressBar2.ProgressBar1.PerformStep()
					System.Windows.Forms.Application.DoEvents()
					' OR keeps any event flags already set while adding recognition events; the
					' next change adds UI-request events the same way.
					rc.EventInterests = rc.EventInterests Or SpeechLib.SpeechRecoEvents.SRERecognition
					frmProgressBar2.ProgressBar1.PerformStep()
					System.Windows.Forms.Application.DoEvents()
					rc.EventInterests = rc.EventInterests Or SpeechLib.SpeechRecoEvents.SRERequestUI
					frmProgressBar2.ProgressBar1.PerformStep()
					System.Windows.Forms.Application.DoEvents()
					' The grammar is created with id 1, and creation is tried a second time if the
					' first call returns Nothing.
					Grammar = rc.CreateGrammar(1)
					If Grammar Is Nothing Then
						Grammar = rc.CreateGrammar(1)
					End If
					System.Windows.Forms.Application.DoEvents()
					frmProgressBar2.ProgressBar1.PerformStep()
					System.Windows.Forms.Application.DoEvents()
					' Dictation is loaded but left inactive, so only the command grammar from the
					' file can produce recognitions.
					Grammar.DictationLoad()
					Grammar.DictationSetState(SpeechLib.SpeechRuleState.SGDSInactive)
					' The path is plain concatenation, so dataFilesLoc must already end with a
					' separator. sCurrentlyLoadedGrammar then keeps only the file name, not the
					' full path.
					Grammar.CmdLoadFromFile(dataFilesLoc & sGrammarFile, 1)
					frmProgressBar2.ProgressBar1.PerformStep()
					sCurrentlyLoadedGrammar = sGrammarFile
					System.Windows.Forms.Application.DoEvents()
					frmProgressBar2.ProgressBar1.PerformStep()
					System.Windows.Forms.Application.DoEvents()
					' Rule id 0 addresses all top-level rules. The rules are toggled off and on
					' twice, and the final call leaves them active.
					Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSInactive)
					Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSActive)
					Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSInactive)
					Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSActive)
					System.Windows.Forms.Application.DoEvents()
					frmProgressBar2.ProgressBar1.PerformStep()
					System.Windows.Forms.Application.DoEvents()
					' Engine tuning is applied only after the grammar is active, and the Boolean
					' results of these property writes are not checked.
					tempbool = rc.Recognizer.SetPropertyNumber("AdaptationOn", 0)
					frmProgressBar2.ProgressBar1.PerformStep()
					System.Windows.Forms.Application.DoEvents()
					tempbool = rc.Recognizer.SetPropertyNumber("ResourceUsage", 85)
					frmProgressBar2.ProgressBar1.PerformStep()
					System.Windows.Forms.Application.DoEvents()
					tempbool = rc.Recognizer.SetPropertyNumber("PersistedBackgroundAdaptation", 0)
					frmProgressBar2.ProgressBar1.PerformStep()
					System.Windows.Forms.Application.DoEvents()
					System.Windows.Forms.Application.DoEvents()
					' The three confidence thresholds are written as 45, 75 and 105, from low to
					' high.
					tempbool = rc.Recognizer.SetPropertyNumber("LowConfidenceThreshold", 45)
					frmProgressBar2.ProgressBar1.PerformStep()
					tempbool = rc.Recognizer.SetPropertyNumber("NormalConfidenceThreshold", 75)
					frmProgressBar2.ProgressBar1.PerformStep()
					tempbool = rc.Recognizer.SetPropertyNumber("HighConfidenceThreshold", 105)
					frmProgressBar2.ProgressBar1.PerformStep()
				Catch ex As Exception
					Utilities.RuntimeError("daltavo Error", "A problem occcurred starting the engine:" & ex.Message & vbNewLine & _
					"FmouPCE-sl" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
				End Try
				' **********************************************************************
				'   Procedure:  getProfileList_obj
				'  Parameters:  
				' Description:  Puts the available profiles into an array.
				' **********************************************************************
			Case Else
		End Select
	End Function
	''' <summary>
	''' Rebuilds lSpeechProfiles from scratch, adding one cSpeechProfile per recognizer profile, in
	''' enumeration order.
	''' </summary>
	Public Sub getProfileList_obj()
		Dim desc As String
		Dim descindex As Integer
		Dim tObjectTokens As SpeechLib.ISpeechObjectTokens
		Dim tObjectToken As SpeechLib.SpObjectToken
		Try
			lSpeechProfiles.Clear()
			desc = "m1"
			' This needs objRecognizer from crankUpEngine; without it the call throws and the list
			' stays empty after the Clear above.
			tObjectTokens = objRecognizer.GetProfiles("", "")
			desc = "m2"
			'List the available profiles.
			For Each tObjectToken In tObjectTokens
				desc = "m21"
				oSpeechProfile = New cSpeechProfile
				' descindex rises once per pass, so Item(descindex) reads the same token the loop
				' is currently visiting.
				oSpeechProfile.name = tObjectTokens.Item(descindex).GetDescription(0)
				lSpeechProfiles.Add(oSpeechProfile)
				desc = "m22"
				descindex += 1
			Next
		Catch ex As Exception
			Utilities.RuntimeError("daltavo Error", ex.Message & vbNewLine & _
			"FmouGPL_OBJ" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
		End Try

	End Sub 'getProfileList_obj

	''' <summary>
	''' Returns profile descriptions in enumeration order, or Nothing if reading the profiles throws
	''' before the copy.
	''' </summary>
	Public Function getProfileList() As String()
		' **********************************************************************
		'   Procedure:  getProfileList
		'  Parameters:  
		' Description:  Returns the list of profile descriptions as a string array
		' **********************************************************************

		Dim iCount As Short
		' The buffer has a fixed 251 slots, and the whole buffer is returned. For example, with 3
		' profiles, indexes 0 to 2 hold names and 3 to 250 are Nothing, so callers must skip the
		' empty entries. More than 251 profiles overflow the buffer, and the error path returns
		' Nothing.
		Dim profileNames(250) As String
		Dim returnProfileNames() As String
		Dim tObjectTokens As SpeechLib.ISpeechObjectTokens
		Dim tObjectToken As SpeechLib.SpObjectToken
		Try
			tObjectTokens = objRecognizer.GetProfiles("", "")
			'List the available profiles.
			For Each tObjectToken In tObjectTokens
				' iCount is used both to index the token list and as the next free slot in the
				' buffer.
				profileNames(iCount) = tObjectTokens.Item(iCount).GetDescription(0)
				iCount = iCount + 1
			Next
			ReDim returnProfileNames(profileNames.Length - 1)
			Array.Copy(profileNames, returnProfileNames, profileNames.Length)

		Catch ex As Exception
			Utilities.RuntimeError("daltavo Error", ex.Message & vbNewLine & _
			"FmouGPList" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
		End Try
		Return returnProfileNames
	End Function

	''' <summary>
	''' Only "currentprofile" is handled: it returns the active profile's description. Any other
	''' value, or an error, returns Nothing.
	''' </summary>
	Public Function getProfile(ByRef ProfileType As String, Optional ByRef ProfileName As String = "") As String
		' **********************************************************************
		'   Procedure:  getProfile
		'  Parameters:  ProfileType--specifies the profile returned.  
		'					   Values: currentprofile gets the current 
		'								    recognizer profile
		' Description:  Returns the current recognizer profile
		' **********************************************************************
		Try
			Select Case ProfileType
				Case "currentprofile"
					getProfile = objRecognizer.Profile.GetDescription(0)
			End Select
		Catch ex As Exception
			Utilities.RuntimeError("daltavo Error", ex.Message & vbNewLine & _
			"FmouGP" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
		End Try

	End Function 'getProfile

	''' <summary>
	''' Returns the first profile token whose description equals ProfileName. It returns Nothing
	''' when none matches, when the name is empty and no profile has an empty description, or when
	''' enumeration fails.
	''' </summary>
	Public Function getProfileRef(Optional ByRef ProfileName As String = "") As SpeechLib.SpObjectToken
		' **********************************************************************
		'   Procedure:  getProfileRef
		'  Parameters:  ProfileName--name of profile whose reference will be returned
		' Description:  Returns the requested profile object pointer
		' **********************************************************************
		Dim iCount As Short
		Dim tObjectTokens As SpeechLib.ISpeechObjectTokens
		Dim tObjectToken As SpeechLib.SpObjectToken
		Try
			tObjectTokens = objRecognizer.GetProfiles("", "")
			For iCount = 0 To tObjectTokens.Count - 1
				tObjectToken = tObjectTokens.Item(iCount)
				If tObjectToken.GetDescription(0) = ProfileName Then
					getProfileRef = tObjectToken
					Exit For
				End If
			Next
		Catch ex As Exception
			Utilities.RuntimeError("daltavo Error", ex.Message & vbNewLine & _
			"FmouGPR" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
		End Try
	End Function
	''' <summary>
	''' Swaps in a command grammar from dataFilesAPI, joined to strGrammar with no separator added.
	''' On success it records strGrammar as the loaded grammar.
	''' </summary>
	Public Sub LoadDifferentAPIGrammar(ByRef strGrammar As String)
		Try
			Grammar.DictationLoad()
			Grammar.DictationSetState(SpeechLib.SpeechRuleState.SGDSInactive)
			Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSInactive)
			Grammar.CmdLoadFromFile(dataFilesAPI & strGrammar, 1)
			System.Windows.Forms.Application.DoEvents()
			' As in startListening, rule id 0 is toggled twice and ends active.
			Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSInactive)
			Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSActive)
			Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSInactive)
			Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSActive)
			System.Windows.Forms.Application.DoEvents()
			sCurrentlyLoadedGrammar = strGrammar
		Catch exError As Exception
			' Any failure is taken to mean the engine is gone. The engine is rebuilt with the
			' default profile through all three controlEngine stages, and the same file is loaded
			' again.
			Dim sDefaultProfile As String
			Try
				sDefaultProfile = getDefaultProfile()
				controlEngine("crankUpEngine", sDefaultProfile)
				frmProgressBar2.ProgressBar1.PerformStep()
				System.Windows.Forms.Application.DoEvents()
				controlEngine("getaudioinput")
				System.Windows.Forms.Application.DoEvents()
				controlEngine("startListening")
				Grammar.DictationLoad()
				Grammar.DictationSetState(SpeechLib.SpeechRuleState.SGDSInactive)
				Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSInactive)
				System.Windows.Forms.Application.DoEvents()
				'** put the API grammar back in service
				Grammar.CmdLoadFromFile(dataFilesAPI & strGrammar, 1)
				System.Windows.Forms.Application.DoEvents()
				Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSInactive)
				Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSActive)
				Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSInactive)
				Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSActive)
				System.Windows.Forms.Application.DoEvents()
				sCurrentlyLoadedGrammar = strGrammar
			Catch ex As Exception
				' Only the first exception, exError, is reported; the exception from the failed
				' recovery itself is dropped.
				Utilities.RuntimeError("daltavo Error", exError.Message & vbNewLine & _
				"FmouPlAPIdg" & vbNewLine & "err", "", "", exError.StackTrace, "", False)
			End Try
		End Try
	End Sub
	''' <summary>
	''' This matches LoadDifferentAPIGrammar, except that the file is resolved against dataFilesLoc,
	''' the folder startListening also uses.
	''' </summary>
	Public Sub LoadDifferentGrammar(ByRef strGrammar As String)
		Try

			Grammar.DictationLoad()
			Grammar.DictationSetState(SpeechLib.SpeechRuleState.SGDSInactive)
			Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSInactive)
			System.Windows.Forms.Application.DoEvents()
			Grammar.CmdLoadFromFile(dataFilesLoc & strGrammar, 1)
			System.Windows.Forms.Application.DoEvents()
			Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSInactive)
			Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSActive)
			Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSInactive)
			Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSActive)
			System.Windows.Forms.Application.DoEvents()
			sCurrentlyLoadedGrammar = strGrammar
		Catch exError As Exception
			Dim sDefaultProfile As String
			Try
				' The recovery runs the stages in their required order, because each stage needs
				' the recognizer or context from the one before.
				sDefaultProfile = getDefaultProfile()
				controlEngine("crankUpEngine", sDefaultProfile)
				frmProgressBar2.ProgressBar1.PerformStep()
				System.Windows.Forms.Application.DoEvents()
				controlEngine("getaudioinput")
				System.Windows.Forms.Application.DoEvents()
				controlEngine("startListening")
				Grammar.DictationLoad()
				Grammar.DictationSetState(SpeechLib.SpeechRuleState.SGDSInactive)
				Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSInactive)
				System.Windows.Forms.Application.DoEvents()
				'** put the base grammar back in service
				Grammar.CmdLoadFromFile(dataFilesLoc & strGrammar, 1)
				System.Windows.Forms.Application.DoEvents()
				Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSInactive)
				Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSActive)
				Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSInactive)
				Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSActive)
				System.Windows.Forms.Application.DoEvents()
				sCurrentlyLoadedGrammar = strGrammar
			Catch ex As Exception
				Utilities.RuntimeError("daltavo Error", exError.Message & vbNewLine & _
				"FmouPldg" & vbNewLine & "err", "", "", exError.StackTrace, "", False)
			End Try
		End Try
	End Sub

	''' <summary>
	''' Returns False without touching the grammar when findFile does not find the file. Unlike the
	''' two loaders above, it inserts a backslash between folder and name.
	''' </summary>
	Public Function LoadAPIGrammar(ByRef strGrammar As String) As Boolean
		Dim sDefaultprofile As String
		Try
			If findFile(dataFilesAPI & "\" & strGrammar) Then
				Grammar.DictationLoad()
				Grammar.DictationSetState(SpeechLib.SpeechRuleState.SGDSInactive)
				Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSInactive)
				Grammar.CmdLoadFromFile(dataFilesAPI & "\" & strGrammar, 1)
				System.Windows.Forms.Application.DoEvents()
				Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSInactive)
				Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSActive)
				Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSInactive)
				Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSActive)
				System.Windows.Forms.Application.DoEvents()
				' The success path records the full path, but the recovery path below records only
				' strGrammar, so sCurrentlyLoadedGrammar holds different forms depending on the
				' route taken.
				sCurrentlyLoadedGrammar = dataFilesAPI & "\" & strGrammar
				Return True
			Else
				Return False
			End If
		Catch exError As Exception
			Try
				' If the first load throws, the engine is rebuilt and the file is loaded again.
				' This path ends without a Return, so the function yields False even when the
				' reload succeeds.
				sDefaultprofile = getDefaultProfile()
				controlEngine("crankUpEngine", sDefaultprofile)
				frmProgressBar2.ProgressBar1.PerformStep()
				System.Windows.Forms.Application.DoEvents()
				controlEngine("getaudioinput")
				System.Windows.Forms.Application.DoEvents()
				controlEngine("startListening")
				Grammar.DictationLoad()
				Grammar.DictationSetState(SpeechLib.SpeechRuleState.SGDSInactive)
				Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSInactive)
				System.Windows.Forms.Application.DoEvents()
				'** put the API grammar back in service
				Grammar.CmdLoadFromFile(dataFilesAPI & "\" & strGrammar, 1)
				System.Windows.Forms.Application.DoEvents()
				Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSInactive)
				Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSActive)
				Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSInactive)
				Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSActive)
				System.Windows.Forms.Application.DoEvents()
				sCurrentlyLoadedGrammar = strGrammar
			Catch ex As Exception
				' If recovery also fails, the original load error is reported and False is
				' returned.
				Utilities.RuntimeError("daltavo Error", exError.Message & vbNewLine & _
				"FmouPldapig" & vbNewLine & "err", "", "", exError.StackTrace, "", False)
			End Try
		End Try
	End Function

End Class
