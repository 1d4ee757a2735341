' Runs the speech-profile workflow of the main form against the SAPI recognizer held in
' objRecognizer, for three actions. Each action settles on a profile token and restarts the engine
' through controlEngine. It may store the profile's description in the INI file, swaps in the
' small \min.xml grammar, shows the SAPI microphone and user-training dialogs, and then reloads
' the normal or mute grammar. CreateProfile also builds the token itself in the per-user
' RecoProfiles registry category, after checking the name against the existing profiles. Each
' dialog call gets one retry after the engine is restarted on getDefaultProfile, and failures are
' reported through RuntimeError rather than thrown to the caller. ChangeProfile shows the dialogs
' only when its ckTrain box is checked, and mnuTraining stays disabled from the grammar swap until
' the final reload.
Imports SpeechLib

Partial Friend Class Mouse
    Inherits System.Windows.Forms.Form
#Region "Declares"
#Region "Profile Training Code"
    ''' <summary>
    ''' Handles three actions, "CreateProfile", "ChangeProfile" and "TrainProfile"; any other
    ''' sAction does nothing. For CreateProfile, profile is the base name and gains the recognizer
    ''' suffix; for the other two it names an existing profile passed to getProfileRef. Returns
    ''' True when CreateProfile refuses a name that is already taken.
    ''' </summary>
    Function profileTraining(ByRef sAction As String, Optional ByRef profile As String = "") As Boolean
        ' Starts as a blank token. CreateProfile gives it an id and a description further down,
        ' while ChangeProfile and TrainProfile replace it with the result of getProfileRef.
        Dim recoProfile As New SpObjectToken
        ' Index used to read profileTokens.Item during the duplicate check; it advances by one
        ' each iteration, so it stays in step with the For Each enumeration.
        Dim tokenID As Short = 0
        ' Stays Nothing if both GetProfiles attempts fail. The For Each below then throws, and its
        ' catch skips the whole creation block, so control moves straight on to the training
        ' dialogs.
        Dim profileTokens As ISpeechObjectTokens = Nothing
        Dim loop_Profile As SpObjectToken
        Dim sDefProf As String
        Dim bEngineStatus As Boolean

        ' An action that matches no Case falls through, leaving the Function's default return
        ' value of False.
        Select Case sAction
            Case "CreateProfile"
                ' Kept so the retry path can rebuild the suffixed name from the base. Because
                ' profile is ByRef, the caller sees the suffixed value once this branch runs.
                Dim sBaseProfile As String = profile
                Try
                    ' Picks a short suffix from the recognizer's description text, and any
                    ' unlisted engine gets " - e0". For example, a base name of "Work" on an
                    ' unlisted engine becomes "Work - e0". Two of the listed descriptions differ
                    ' only by a space and map to the same suffix.
                    Select Case CStr((objRecognizer.Recognizer).GetDescription())
                        Case "Microsoft English Recognizer v5.1"
                            profile = profile + " - e51"
                        Case "Microsoft English (U.S.) v6.0 Recognizer"
                            profile = profile + " - e60"
                        Case "Microsoft English (U.S.) v6.1 Recognizer"
                            profile = profile + " - e61"
                        Case "Microsoft Speech Recognizer 8.0for Windows (English - US)"
                            profile = profile + " - e8"
                        Case "Microsoft Speech Recognizer 8.0 for Windows (English - US)"
                            profile = profile + " - e8"
                        Case Else
                            profile = profile + " - e0"
                    End Select
                    'holds all profile names/id's
                    profileTokens = objRecognizer.GetProfiles()
                Catch ex As Exception
                    'Try again the grammar wasn't compiled properly
                    Try
                        ' Recovery path: starts the engine on the default profile, steps the
                        ' progress bar and pumps messages with DoEvents between steps, then
                        ' repeats the suffix lookup and the profile fetch once.
                        sDefProf = getDefaultProfile()
                        bEngineStatus = controlEngine("crankUpEngine", sDefProf)
                        ' Advances the shared progress bar on frmProgressBar2, as every recovery
                        ' path in this function does.
                        frmProgressBar2.ProgressBar1.PerformStep()
                        Application.DoEvents()
                        bEngineStatus = controlEngine("getaudioinput", "")
                        Application.DoEvents()
                        bEngineStatus = controlEngine("startListening", "")

                        ' Resets to the base name first. Without this, a failure raised after the
                        ' first suffix was appended would leave a doubled name such as "Work - e0
                        ' - e0".
                        profile = sBaseProfile
                        Select Case CStr((objRecognizer.Recognizer).GetDescription())
                            Case "Microsoft English Recognizer v5.1"
                                profile = profile + " - e51"
                            Case "Microsoft English (U.S.) v6.0 Recognizer"
                                profile = profile + " - e60"
                            Case "Microsoft English (U.S.) v6.1 Recognizer"
                                profile = profile + " - e61"
                            Case "Microsoft Speech Recognizer 8.0for Windows (English - US)"
                                profile = profile + " - e8"
                            Case "Microsoft Speech Recognizer 8.0 for Windows (English - US)"
                                profile = profile + " - e8"
                            Case Else
                                profile = profile + " - e0"
                        End Select

                        'holds all profile names/id's
                        profileTokens = objRecognizer.GetProfiles()
                    Catch ex2 As Exception
                        ' A second failure is only reported. Execution carries on to the duplicate
                        ' check with whatever profileTokens holds.
                        Call RuntimeError("daltavo Error", ex2.Message & vbNewLine & "FmouPT-CP" & vbNewLine & "err", "", "", ex2.StackTrace, "", False)
                    End Try
                End Try

                'check for duplicate profile name
                Try
                    For Each loop_Profile In profileTokens
                        ' Compares the full suffixed name with each existing description, so the
                        ' same base name can exist once per engine suffix. A match returns before
                        ' any engine shutdown or registry write.
                        If CStr(profileTokens.Item(tokenID).GetDescription()) = profile Then
                            'profile name is already taken
                            tokenID = openCustomMsgbox("Create Profile", "ok", "A recognition profile using that name already exists.  Please choose a different name.", "", False)
                            ' This is the only True return. Every other path, including caught
                            ' failures, ends with the Function's default False.
                            Return True
                        End If
                        tokenID = tokenID + 1
                    Next loop_Profile
                    'shut down the engine so it won't crash when switching profiles
                    bEngineStatus = controlEngine("shutdown", "")
                    'first create the profile token then let engine take over rest
                    Dim newID As String = "{" & System.Guid.NewGuid().ToString & "}"
                    ' SetId with its create flag set makes a new token key under the per-user
                    ' RecoProfiles\Tokens category. The key is named by a fresh braced GUID, so
                    ' the id cannot collide with an existing token even when two profiles share a
                    ' description.
                    recoProfile.SetId("HKEY_CURRENT_USER\Software\Microsoft\Speech" & _
                            "\RecoProfiles\Tokens\" & newID, "HKEY_CURRENT_USER\" & _
                            "SOFTWARE\Microsoft\Speech\RecoProfiles", True)

                    ' Writing the key's unnamed default value sets the token's description, which
                    ' GetDescription returns and the duplicate check compares. DefaultTokenId is
                    ' then pointed at the same key path built from newID.
                    recoProfile.DataKey.SetStringValue("", profile)
                    'set the recoProfile to the default
                    Call SetKeyValue(HKEY_CURRENT_USER, "SOFTWARE\Microsoft\Speech\RecoProfiles", "DefaultTokenId", "HKEY_CURRENT_USER\Software\Microsoft\Speech\RecoProfiles\Tokens\" & newID)

                    'create a default App Profile if the choose-default is checked during the
                    'profile creating stage
                    If frmProfileCreateNewProfile.ckDefault.CheckState = CheckState.Checked Then
                        ' Stores the description text passed through EncryptXML, not the token id.
                        Call writeINI("Parallax", "visual", EncryptXML(CStr(recoProfile.GetDescription())))
                        Call debuglist("App's Default Profile:" & profile)
                    End If

                    'start engine
                    bEngineStatus = controlEngine("crankUpEngine", "")
                    ' The engine is started with an empty profile argument, and this assignment is
                    ' what binds the new token to objRecognizer.
                    objRecognizer.Profile = recoProfile
                    Call debuglist("Current Profile:" & CStr(recoProfile.GetDescription()))
                    'start listening again
                    bEngineStatus = controlEngine("getaudioinput", "")
                    ' Listening resumes before the training dialogs open. The recovery paths
                    ' repeat the same order: crankUpEngine, then getaudioinput, then
                    ' startListening.
                    bEngineStatus = controlEngine("startListening", "")
                    'reset settings before performing additional tasks
                    Cursor.Current = Cursors.WaitCursor
                    ' Re-enabled in the closing Try of this branch. Since every block here catches
                    ' its own errors, that closing block runs even when the creation or training
                    ' steps failed.
                    mnuTraining.Enabled = False

                    'force use of this new profile at all times
                    If False Then
                        rc.Recognizer.Profile.Category.Default = rc.Recognizer.Profile.Id
                    End If

                    ' Swaps to the small grammar before the training dialogs. The working grammar
                    ' is reloaded only after both dialogs have returned or failed.
                    Call LoadDifferentGrammar("\min.xml")
                Catch ex As Exception
                    Call RuntimeError("daltavo Error", ex.Message & vbNewLine & "FmouPT-CP" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
                End Try

                'microphone wizzard has a crash or two in it - want to catch them
                Try
                    Const strUseMicrosoftSingleSimpleTraining As Boolean = True

                    If strUseMicrosoftSingleSimpleTraining = True Then
                        ' Shows the SAPI microphone setup UI with this form's window handle as its
                        ' parent; no extra data is passed.
                        objRecognizer.DisplayUI(Me.Handle.ToInt32, "daltavo configuration: Configure Your Microphone For Profile ", "MicTraining", Nothing)
                    Else
                        rc.Recognizer.DisplayUI(Me.Handle.ToInt32, "daltavo configuration: Configure Your Microphone For Profile ", "MicTraining", Nothing)
                    End If
                Catch ex As Exception
                    'for some reason the code crashes if the pc wasn't shut down before a profile switch
                    'this is the best solution I could come up with
                    Try
                        ' Same recovery as the profile fetch: restart on the default profile, then
                        ' retry the dialog once.
                        sDefProf = getDefaultProfile()
                        bEngineStatus = controlEngine("crankUpEngine", sDefProf)
                        frmProgressBar2.ProgressBar1.PerformStep()
                        Application.DoEvents()
                        bEngineStatus = controlEngine("getaudioinput", "")
                        Application.DoEvents()
                        bEngineStatus = controlEngine("startListening", "")

                        Const strUseMicrosoftSingleSimpleTraining As Boolean = True

                        If strUseMicrosoftSingleSimpleTraining = True Then
                            objRecognizer.DisplayUI(Me.Handle.ToInt32, "daltavo configuration: Configure Your Microphone For Profile ", "MicTraining", Nothing)
                        Else
                            rc.Recognizer.DisplayUI(Me.Handle.ToInt32, "daltavo configuration: Configure Your Microphone For Profile ", "MicTraining", Nothing)
                        End If

                    Catch ex2 As Exception
                        Call RuntimeError("daltavo Error", ex2.Message & vbNewLine & "FmouPT-CP" & vbNewLine & "err", "", "", ex2.StackTrace, "", False)
                    End Try
                End Try
                'same problem crash as described above
                Try
                    Const strUseMicrosoftSingleSimpleTraining As Boolean = True

                    If strUseMicrosoftSingleSimpleTraining = True Then
                        ' The user-training UI receives loadTrainingScript("xp") as extra data,
                        ' while the ChangeProfile and TrainProfile branches pass Nothing.
                        objRecognizer.DisplayUI(Me.Handle.ToInt32, "daltavo training: Train The Profile ", "UserTraining", loadTrainingScript("xp"))
                    Else
                        rc.Recognizer.DisplayUI(Me.Handle.ToInt32, "daltavo training: Train The Profile ", "UserTraining", loadTrainingScript("vista"))
                    End If
                Catch ex As Exception
                    Try
                        sDefProf = getDefaultProfile()
                        bEngineStatus = controlEngine("crankUpEngine", sDefProf)
                        frmProgressBar2.ProgressBar1.PerformStep()
                        Application.DoEvents()
                        bEngineStatus = controlEngine("getaudioinput", "")
                        Application.DoEvents()
                        bEngineStatus = controlEngine("startListening", "")

                        Const strUseMicrosoftSingleSimpleTraining As Boolean = True

                        If strUseMicrosoftSingleSimpleTraining = True Then
                            objRecognizer.DisplayUI(Me.Handle.ToInt32, "daltavo training: Train The Profile ", "UserTraining", loadTrainingScript("xp"))
                        Else
                            rc.Recognizer.DisplayUI(Me.Handle.ToInt32, "daltavo training: Train The Profile ", "UserTraining", loadTrainingScript("vista"))
                        End If

                    Catch ex2 As Exception
                        ' Uses a different tag text from the other CreateProfile handlers, so this
                        ' second failure can be told apart in the report.
                        Call RuntimeError("daltavo Error", ex2.Message & vbNewLine & "FmouPldg" & vbNewLine & "err", "", "", ex2.StackTrace, "", False)
                    End Try
                End Try

                ' 1st stage has been completed
                Try
                    'needed to delay this here because it messed up the 1st stage
                    ' cue cards 4 & 5 if done earlier in the pocess
                    If bMuteStatus = False Then
                        ' sGrammarFile is loaded when not muted, otherwise the mute grammar. This
                        ' undoes the \min.xml swap made before training.
                        LoadDifferentGrammar(sGrammarFile)
                    Else
                        LoadDifferentGrammar("\en_CLICK_mute.XML")
                    End If

                    Cursor.Current = Cursors.Default
                    mnuTraining.Enabled = True

                    If bMuteStatus = False Then
                        ' The wording depends on the mute state. Both messages show the token's
                        ' description in quotes and pass the same 4000 to callTimedDialog.
                        Call callTimedDialog("daltavo is now using your new profile:", "'" + recoProfile.GetDescription() + "'", 4000, True)
                    Else
                        Call callTimedDialog("When daltavo begins listening again it will use the profile:", "'" + recoProfile.GetDescription() + "'", 4000, True)
                    End If
                Catch ex As Exception
                    Call RuntimeError("daltavo Error", ex.Message & vbNewLine & "FmouPT-CP" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
                End Try

            Case "ChangeProfile"
                ' If getProfileRef throws, the engine switch, INI write and grammar swap are all
                ' skipped, but the ckTrain check and the grammar restore below still run.
                Try
                    'recoProfile.Id is assigned here
                    recoProfile = getProfileRef(profile)
                    bEngineStatus = controlEngine("shutdown", "")
                    ' Restarts with the looked-up description as the profile argument, then
                    ' assigns the token directly as well, as CreateProfile does.
                    bEngineStatus = controlEngine("crankUpEngine", recoProfile.GetDescription())

                    objRecognizer.Profile = recoProfile
                    Call debuglist("Current Profile:" & CStr(recoProfile.GetDescription()))

                    ' The select form's ckDefault decides whether the description is saved as the
                    ' app default.
                    If frmProfileSelectProfile.ckDefault.CheckState = CheckState.Checked Then
                        Call writeINI("Parallax", "visual", EncryptXML(CStr(recoProfile.GetDescription())))
                        Call debuglist("App's Default Profile:" & CStr(recoProfile.GetDescription()))
                    End If

                    ' Listening resumes before any training, in the same order as the other
                    ' branches.
                    bEngineStatus = controlEngine("getaudioinput", "")
                    bEngineStatus = controlEngine("startListening", "")

                    'reset settings before performing additional tasks
                    Cursor.Current = Cursors.WaitCursor
                    mnuTraining.Enabled = False

                    Call LoadDifferentGrammar("\min.xml")
                Catch ex As Exception
                    Call RuntimeError("daltavo Error", ex.Message & vbNewLine & "FmouPT-ChP" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
                End Try
                ' Training is optional here and is read from frmProfileSelectProfile after the
                ' engine switch. When the box is unchecked, control goes straight to the grammar
                ' restore.
                If frmProfileSelectProfile.ckTrain.CheckState = CheckState.Checked Then
                    'force use of this new profile at all times
                    If True = False Then
                        rc.Recognizer.Profile.Category.Default = rc.Recognizer.Profile.Id
                    End If
                    Try
                        Const strUseMicrosoftSingleSimpleTraining As Boolean = True

                        If strUseMicrosoftSingleSimpleTraining = True Then
                            ' Microphone setup comes first, with one retry on failure after the
                            ' engine is restarted on the default profile.
                            objRecognizer.DisplayUI(Me.Handle.ToInt32, "daltavo configuration: Configure Your Microphone For Profile ", "MicTraining", Nothing)
                        Else
                            rc.Recognizer.DisplayUI(Me.Handle.ToInt32, "daltavo configuration: Configure Your Microphone For Profile ", "MicTraining", Nothing)
                        End If
                    Catch ex As Exception
                        'for some reason the code crashes if the pc wasn't shut down before a profile switch
                        'this is the best solution I could come up with
                        Try
                            sDefProf = getDefaultProfile()
                            bEngineStatus = controlEngine("crankUpEngine", sDefProf)
                            frmProgressBar2.ProgressBar1.PerformStep()
                            Application.DoEvents()
                            bEngineStatus = controlEngine("getaudioinput", "")
                            Application.DoEvents()
                            bEngineStatus = controlEngine("startListening", "")

                            Const strUseMicrosoftSingleSimpleTraining As Boolean = True

                            If strUseMicrosoftSingleSimpleTraining = True Then
                                objRecognizer.DisplayUI(Me.Handle.ToInt32, "daltavo configuration: Configure Your Microphone For Profile ", "MicTraining", Nothing)
                            Else
                                rc.Recognizer.DisplayUI(Me.Handle.ToInt32, "daltavo configuration: Configure Your Microphone For Profile ", "MicTraining", Nothing)
                            End If
                        Catch ex2 As Exception
                            Call RuntimeError("daltavo Error", ex2.Message & vbNewLine & "FmouPT-ChP" & vbNewLine & "err", "", "", ex2.StackTrace, "", False)
                        End Try
                    End Try

                    Try
                        Const strUseMicrosoftSingleSimpleTraining As Boolean = True

                        If strUseMicrosoftSingleSimpleTraining = True Then
                            ' User training here passes Nothing as extra data, unlike
                            ' CreateProfile.
                            objRecognizer.DisplayUI(Me.Handle.ToInt32, "daltavo training: Train The Profile ", "UserTraining", Nothing)
                        Else
                            rc.Recognizer.DisplayUI(Me.Handle.ToInt32, "daltavo training: Train The Profile ", "UserTraining", Nothing)
                        End If
                    Catch ex As Exception
                        'for some reason the code crashes if the pc wasn't shut down before a profile switch
                        'this is the best solution I could come up with
                        Try
                            sDefProf = getDefaultProfile()
                            bEngineStatus = controlEngine("crankUpEngine", sDefProf)
                            frmProgressBar2.ProgressBar1.PerformStep()
                            Application.DoEvents()
                            bEngineStatus = controlEngine("getaudioinput", "")
                            Application.DoEvents()
                            bEngineStatus = controlEngine("startListening", "")

                            Const strUseMicrosoftSingleSimpleTraining As Boolean = True

                            If strUseMicrosoftSingleSimpleTraining = True Then
                                objRecognizer.DisplayUI(Me.Handle.ToInt32, "daltavo training: Train The Profile ", "UserTraining", Nothing)
                            Else
                                rc.Recognizer.DisplayUI(Me.Handle.ToInt32, "daltavo training: Train The Profile ", "UserTraining", Nothing)
                            End If
                        Catch ex2 As Exception
                            Call RuntimeError("daltavo Error", ex2.Message & vbNewLine & "FmouPT-ChP" & vbNewLine & "err", "", "", ex2.StackTrace, "", False)
                        End Try
                    End Try
                End If


                ' Runs whether or not training happened. It undoes the \min.xml swap, resets the
                ' cursor and re-enables mnuTraining; unlike CreateProfile, no confirmation dialog
                ' follows.
                Try
                    'needed to delay this here because it messed up the 1st stage
                    '     ' cue cards 4 & 5 if done earlier in the pocess
                    If bMuteStatus = False Then
                        LoadDifferentGrammar(sGrammarFile)
                    Else
                        LoadDifferentGrammar("\en_CLICK_mute.XML")
                    End If

                    Cursor.Current = Cursors.Default
                    mnuTraining.Enabled = True
                Catch ex As Exception
                    'somehow this crashed at 1 user - one time no idea why
                    Call RuntimeError("daltavo Error", ex.Message & vbNewLine & "FmouPT-ChP" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
                End Try

            Case "TrainProfile"
                ' Same engine switch as ChangeProfile, except that the INI write happens before
                ' the token is assigned to objRecognizer, and both training dialogs always follow.
                Try
                    ' use the path to the new profile
                    recoProfile = getProfileRef(profile)
                    bEngineStatus = controlEngine("shutdown", "")
                    bEngineStatus = controlEngine("crankUpEngine", recoProfile.GetDescription())
                    Call debuglist("Current Profile:" & CStr(recoProfile.GetDescription()))

                    'check if user wants profile to be default - the app's default
                    If frmProfileTrainProfile.ckDefault2.CheckState = CheckState.Checked Then
                        ' Uses ckDefault2 on the training form rather than the ckDefault box the
                        ' other branches read.
                        Call writeINI("Parallax", "visual", EncryptXML(CStr(recoProfile.GetDescription())))
                        Call debuglist("App's Default Profile:" & CStr(recoProfile.GetDescription()))
                    End If

                    ' The token is bound only after the engine restart and the optional INI write,
                    ' just before listening resumes.
                    objRecognizer.Profile = recoProfile
                    bEngineStatus = controlEngine("getaudioinput", "")
                    bEngineStatus = controlEngine("startListening", "")

                    'reset settings before performing additional tasks
                    Cursor.Current = Cursors.WaitCursor
                    mnuTraining.Enabled = False

                    Call LoadDifferentGrammar("\min.xml")

                    'force use of this new profile at all times
                    If False Then
                        rc.Recognizer.Profile.Category.Default = rc.Recognizer.Profile.Id
                    End If

                Catch ex As Exception
                    Call RuntimeError("daltavo Error", ex.Message & vbNewLine & "FmouPT-TP" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
                End Try

                ' Microphone setup, then user training, each with the single retry used elsewhere.
                Try
                    Const strUseMicrosoftSingleSimpleTraining As Boolean = True

                    If strUseMicrosoftSingleSimpleTraining = True Then
                        objRecognizer.DisplayUI(Me.Handle.ToInt32, "daltavo configuration: Configure Your Microphone For Profile ", "MicTraining", Nothing)
                    Else
                        rc.Recognizer.DisplayUI(Me.Handle.ToInt32, "daltavo configuration: Configure Your Microphone For Profile ", "MicTraining", Nothing)
                    End If
                Catch ex As Exception
                    'for some reason the code crashes if the pc wasn't shut down before a profile switch
                    'this is the best solution I could come up with
                    Try
                        sDefProf = getDefaultProfile()
                        bEngineStatus = controlEngine("crankUpEngine", sDefProf)
                        frmProgressBar2.ProgressBar1.PerformStep()
                        Application.DoEvents()
                        bEngineStatus = controlEngine("getaudioinput", "")
                        Application.DoEvents()
                        bEngineStatus = controlEngine("startListening", "")

                        Const strUseMicrosoftSingleSimpleTraining As Boolean = True

                        If strUseMicrosoftSingleSimpleTraining = True Then
                            objRecognizer.DisplayUI(Me.Handle.ToInt32, "daltavo configuration: Configure Your Microphone For Profile ", "MicTraining", Nothing)
                        Else
                            rc.Recognizer.DisplayUI(Me.Handle.ToInt32, "daltavo configuration: Configure Your Microphone For Profile ", "MicTraining", Nothing)
                        End If
                    Catch ex2 As Exception
                        Call RuntimeError("daltavo Error", ex2.Message & vbNewLine & "FmouPT-TP" & vbNewLine & "err", "", "", ex2.StackTrace, "", False)
                    End Try
                End Try

                Try
                    Const strUseMicrosoftSingleSimpleTraining As Boolean = True

                    If strUseMicrosoftSingleSimpleTraining = True Then
                        objRecognizer.DisplayUI(Me.Handle.ToInt32, "daltavo training: Train The Profile ", "UserTraining", Nothing)
                    Else
                        rc.Recognizer.DisplayUI(Me.Handle.ToInt32, "daltavo training: Train The Profile ", "UserTraining", Nothing)
                    End If

                Catch ex As Exception
                    'for some reason the code crashes if the pc wasn't shut down before a profile switch
                    'this is the best solution I could come up with
                    Try
                        sDefProf = getDefaultProfile()
                        bEngineStatus = controlEngine("crankUpEngine", sDefProf)
                        frmProgressBar2.ProgressBar1.PerformStep()
                        Application.DoEvents()
                        bEngineStatus = controlEngine("getaudioinput", "")
                        Application.DoEvents()
                        bEngineStatus = controlEngine("startListening", "")

                        Const strUseMicrosoftSingleSimpleTraining As Boolean = True

                        If strUseMicrosoftSingleSimpleTraining = True Then
                            objRecognizer.DisplayUI(Me.Handle.ToInt32, "daltavo training: Train The Profile ", "UserTraining", Nothing)
                        Else
                            rc.Recognizer.DisplayUI(Me.Handle.ToInt32, "daltavo training: Train The Profile ", "UserTraining", Nothing)
                        End If
                    Catch ex2 As Exception
                        Call RuntimeError("daltavo Error", ex2.Message & vbNewLine & "FmouPT-TP" & vbNewLine & "err", "", "", ex2.StackTrace, "", False)
                    End Try
                End Try

                ' Closes the branch as ChangeProfile does: the grammar is restored by mute state
                ' and the menu is re-enabled, with no confirmation dialog.
                Try
                    'needed to delay this here because it messed up the 1st stage
                    '     ' cue cards 4 & 5 if done earlier in the pocess
                    If bMuteStatus = False Then
                        LoadDifferentGrammar(sGrammarFile)
                    Else
                        LoadDifferentGrammar("\en_CLICK_mute.XML")
                    End If

                    ' Resetting the cursor here pairs with the WaitCursor set before the grammar
                    ' swap.
                    Cursor.Current = Cursors.Default
                    mnuTraining.Enabled = True
                Catch ex As Exception
                    Call RuntimeError("daltavo Error", ex.Message & vbNewLine & "FmouPT-TP" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
                End Try
        End Select
    End Function
#End Region
#End Region
End Class
