' Saves a voice command for the current gaming profile, either as a single key or as a key
' combination. It also reselects a list item by its text after an edit. Both save handlers use the
' same order of steps. First they validate the form. A new command is then rejected if its phrase
' is a duplicate, while an edited command first has its old entry removed. They then add the
' phrase to the grammar file and write a bracketed key sequence of enciphered key names and
' durations to the command file. Finally they reload both gaming list views and, if this profile's
' grammar is the one loaded, reload the grammar. The handlers share bNewCommand and the current
' entry lGameProfiles(ProfileIndex).
Partial Friend Class frmGamingProfileCommands
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	Public WithEvents pctDefault As System.Windows.Forms.Panel
	Public WithEvents btnHelp As System.Windows.Forms.Button
	Public WithEvents btnNew As System.Windows.Forms.Button
	Public WithEvents btnPrintProfile As System.Windows.Forms.Button
	''' <summary>
	''' These three delete buttons are re-enabled at the end of each successful save.
	''' </summary>
	Public WithEvents btnDelete2 As System.Windows.Forms.Button
	Public WithEvents btnDelete3 As System.Windows.Forms.Button
	Public WithEvents btnDelete1 As System.Windows.Forms.Button
#End Region 


    ''' <summary>
    ''' Selects and focuses only the first item whose text exactly matches lvwText, then runs the
    ''' list click handler so the editing panel shows that item. If nothing matches, the selection
    ''' is left unchanged. The click handler always receives lstViewGaming as sender, whichever list
    ''' lv is.
    ''' </summary>
    Public Sub reselectComboItem(ByRef lv As ListView, ByRef lvwText As String)
        '//when a name changes in the dropdown list, the item that the user is editing needs to be reselected
        Try
            Dim lvItem As ListViewItem
            For Each lvItem In lv.Items
                If lvItem.Text = lvwText Then
                    lvItem.Selected = True
                    lvItem.Focused = True
                    Call lstViewGaming_Click(lstViewGaming, New System.EventArgs())
                    Exit For
                End If
            Next lvItem
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message & vbNewLine & "fGPC_RCI" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Sub

	Private Sub btnCombAdvanced_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCombAdvanced.Click
        Try
            frmGamingAdvancedComboKey.Show()
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message & vbNewLine & "fGPC_C" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
        End Try
	End Sub
	Private Sub btnPrintProfile_Click() Handles btnPrintProfile.Click
        Try
            ' Prints from the current profile entry, passing its cpc, display name and start
            ' command.
            printGamingProfile(lGameProfiles(ProfileIndex).cpc, lGameProfiles(ProfileIndex).displayName, lGameProfiles(ProfileIndex).startCommand)
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message & vbNewLine & "fGPCBPP_C" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
        End Try
	End Sub
	Private Sub btnSaveCombination_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSaveCombination.Click
        Try
            'Saves keycombination
            'if both a combination and single key is selected at the same time, only the combination is saved
            Dim sKeystorage1, sKeystorage2, sKeystorage3 As String
            Dim sDuration1, sDuration2 As String
            Dim sVoiceCommand As String
            Dim sSelectKey As String
            sSelectKey = "select a key"
            Dim sKeysequence As String
            Dim sTemp As String
            sKeysequence = ""
            sKeystorage1 = ""
            sKeystorage2 = ""
            sKeystorage3 = ""
            sDuration1 = ""
            sDuration2 = ""
            ' The phrase is normalised once here, so the duplicate check, the grammar entry and
            ' the command entry all use the same text.
            sVoiceCommand = MoreUtilities.stripVCWhiteSpace(txtVoiceCommand.Text)
            sTemp = cboCombDuration1.Text
            ' Both durations are read before validation. getDuration may therefore run on values
            ' that validation would later reject.
            sDuration1 = gaming.getDuration(sTemp)
            sTemp = lblDuration2.Text
            sDuration2 = gaming.getDuration(sTemp)
            ' Validation runs before any file is changed, so a rejected save leaves the grammar
            ' and command files untouched.
            If Not validateSaveCommand("combinationkey") Then
                'exit if validation routine returns false
                Exit Sub
            End If
            ' An edit deletes the existing entry from both files before re-adding it, so saving an
            ' unchanged phrase does not trip the duplicate check or leave two copies.
            If bNewCommand = True Then
                '//check for duplicates
                If isDuplicateCommand(sVoiceCommand) Then
                    callTimedDialog("Duplicate Speech Command", "This speech command already exists.  Please pick a different phrase.", 5000, True)
                    Exit Sub
                End If
            Else
                deleteCommandFromCommandFile()
                deleteCommandFromGrammarFile()
            End If
            addCommandToGrammarFile(sVoiceCommand)
            ' A combo box still showing the placeholder, compared case-insensitively, leaves its
            ' slot empty.
            If LCase(imgCboCombkey1.Text) <> sSelectKey Then
                sKeystorage1 = imgCboCombkey1.Text
            End If
            If LCase(imgCboCombkey2.Text) <> sSelectKey Then
                sKeystorage2 = imgCboCombkey2.Text
            End If
            If LCase(imgCboCombkey3.Text) <> sSelectKey Then
                sKeystorage3 = imgCboCombkey3.Text
            End If
            Dim sCombination As String
            sCombination = ""
            '//If this is a simple combination then user interface is simple: all keys are held for the same amount of time
            If LCase(lblDuration2.Text) = "instantaneous" Then
                ' Only slots filled from key 1 onward are used. If key 2 is chosen without key 1,
                ' sCombination stays empty and the sequence has no keys.
                If sKeystorage1 <> "" And sKeystorage2 <> "" And sKeystorage3 <> "" Then
                    sCombination = enCipher(sKeystorage1) & "||" & enCipher(sKeystorage2) & "||" & enCipher(sKeystorage3)
                ElseIf sKeystorage1 <> "" And sKeystorage2 <> "" Then
                    sCombination = enCipher(sKeystorage1) & "||" & enCipher(sKeystorage2)
                ElseIf sKeystorage1 <> "" Then
                    sCombination = enCipher(sKeystorage1)
                End If
                ' All keys start together and are held for sDuration1. With getDuration giving
                ' "100" and keys A and B, the result is "[[0-100||A'||B']]", where A' and B' are
                ' the enciphered names.
                sKeysequence = "[[0-" & sDuration1 & "||" & sCombination & "]]"
                addCommandToCommandFile(sKeysequence, txtDescription.Text, "keycombination", sVoiceCommand, "", 0, "0", "")
            Else
                '//advanced key combinations use the index of the keycode to sequentially press different keys in combination and hold for a specified duration
                If CDbl(sDuration1) = 0 Then
                    sDuration1 = "1"
                End If
                If sKeystorage1 <> "" Then 'If an advanced key combination exists
                    ' Each key is stored as start-hold||key. Key 1 starts at 0, key 2 at
                    ' sDuration2 and key 3 at twice sDuration2, and all are held for sDuration1.
                    ' For example, "200" and "50" give [[0-200||A'][50-200||B'][100-200||C']].
                    sKeystorage1 = "0-" & sDuration1 & "||" & enCipher(sKeystorage1)
                End If
                If sKeystorage2 <> "" Then
                    sKeystorage2 = sDuration2 & "-" & sDuration1 & "||" & enCipher(sKeystorage2)
                End If
                If sKeystorage3 <> "" Then
                    sKeystorage3 = CStr(CDbl(sDuration2) * 2) & "-" & sDuration1 & "||" & enCipher(sKeystorage3)
                End If
                ' The same rule as the simple case applies: the keys must be filled from the first
                ' slot onward, otherwise sKeysequence stays empty.
                If sKeystorage1 <> "" And sKeystorage2 <> "" And sKeystorage3 <> "" Then
                    sKeysequence = "[[" & sKeystorage1 & "][" & sKeystorage2 & "][" & sKeystorage3 & "]]"
                ElseIf sKeystorage1 <> "" And sKeystorage2 <> "" Then
                    sKeysequence = "[[" & sKeystorage1 & "][" & sKeystorage2 & "]]"
                ElseIf sKeystorage1 <> "" Then
                    sKeysequence = "[[" & sKeystorage1 & "]]"
                End If
                ' The step spacing sDuration2 is stored with the command, alongside the type
                ' "keycombinationadvanced".
                addCommandToCommandFile(sKeysequence, txtDescription.Text, "keycombinationadvanced", sVoiceCommand, "", "", sDuration2, "")
            End If

            ''8.26.09 probably not necessary
            LoadProfile(lGameProfiles(ProfileIndex).cpc, lstViewGaming)
            ' Both the form's list and Mouse's list are refreshed from the same profile file, so
            ' the two views stay in step.
            LoadProfile(lGameProfiles(ProfileIndex).cpc, Mouse.lstViewGaming)
            Application.DoEvents()
            ' Backslashes are stripped from the loaded grammar name before it is compared with
            ' cpg. The reload adds one leading backslash back, so the newly added phrase is only
            ' picked up when this profile's grammar is active.
            If Replace(Mouse.sCurrentlyLoadedGrammar, "\", "") = lGameProfiles(ProfileIndex).cpg Then
                Mouse.LoadDifferentGrammar(("\" & lGameProfiles(ProfileIndex).cpg))
            End If

            ' This is reached only after the command has been written and the views reloaded.
            oManageTrial.addUse()
            callTimedDialog("Voice Command Saved", "", 4000, True)

            hidePanels()
            ' Clearing bNewCommand means a later save is treated as an edit unless New is pressed
            ' again.
            bNewCommand = False
            displayDefaultPanel()

            btnDelete1.Enabled = True
            btnDelete2.Enabled = True
            btnDelete3.Enabled = True
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message & vbNewLine & "FGPC_BSC_C" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
        End Try
	End Sub
	''' <summary>
	''' This follows the same validate, dedupe or delete, grammar, command, reload order as the
	''' combination save, but for one key.
	''' </summary>
	Private Sub btnSaveKey_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSaveKey.Click
        Dim sVoiceCommand As String
        Dim sSingleKey As String
        Try
            sVoiceCommand = MoreUtilities.stripVCWhiteSpace(txtVoiceCommand.Text)
            If Not validateSaveCommand("singlekey") Then
                'exit if validation routine returns false
                Exit Sub
            End If
            If bNewCommand = True Then
                If isDuplicateCommand((sVoiceCommand)) Then
                    callTimedDialog("Duplicate Speech Command", "This speech command already exists.  Please pick a different phrase.", 5000, True)
                    Exit Sub
                End If
            Else
                deleteCommandFromCommandFile()
                deleteCommandFromGrammarFile()
            End If
            addCommandToGrammarFile(sVoiceCommand)
            ' One key is pressed at time 0 and held for the chosen duration. For example, a
            ' duration of "50" gives "[[0-50||K']]".
            sSingleKey = "[[0-" & gaming.getDuration((cboSingleDuration.Text)) & "||" & enCipher((imgCboSingle.Text)) & "]]"
            ' The type "singlekey" is stored with empty strings for the remaining fields, unlike
            ' the combination save, which passes 0 and "0".
            addCommandToCommandFile(sSingleKey, txtDescription.Text, "singlekey", sVoiceCommand, "", "", "", "")

            ''8.26.09 probably not necessary
            LoadProfile(lGameProfiles(ProfileIndex).cpc, lstViewGaming)
            LoadProfile(lGameProfiles(ProfileIndex).cpc, Mouse.lstViewGaming)
            Application.DoEvents()
            If Replace(Mouse.sCurrentlyLoadedGrammar, "\", "") = lGameProfiles(ProfileIndex).cpg Then
                Mouse.LoadDifferentGrammar(("\" & lGameProfiles(ProfileIndex).cpg))
            End If
            oManageTrial.addUse()

            callTimedDialog("Voice Command Saved", "", 4000, True)

            hidePanels()
            bNewCommand = False
            displayDefaultPanel()

            btnDelete1.Enabled = True
            btnDelete2.Enabled = True
            btnDelete3.Enabled = True
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message & vbNewLine & "fGPC_BSK_C" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
        End Try
	End Sub
End Class
