' Turns recognised speech into synthetic keyboard and mouse input, and keeps the speech grammar
' files and command lists in step with the program's XML data. Every keystroke follows one path:
' DxCode looks a key name up in the arCiphers table, and dx_down and dx_up send the code it finds,
' with -1 and -2 routed to the mouse buttons. checkDictation handles spoken editing commands
' during dictation and passes ordinary text to processDictation, which types it one character at a
' time. Both share the module-wide DictSettings state, whose last word, last result and phrase
' count decide capitalisation and how much delete last fragment removes. checkCustomProfile plays
' game-profile commands that LoadProfile has read and sorted by phrase, and checkBasicCommands
' acts on fixed desktop phrases. BuildConverter must run before any key is sent, and
' buildDurationList before the duration helpers, because each fills an array that later calls only
' read.
Imports System.Runtime.InteropServices
Imports System.Xml


Module gaming

    Public cksDown As cKS.classKeyDown
    Public cksUp As New cKS.classKeyUp
    Public cksMouse As New cKS.classMouseSynthesize

    Public nCKS As New cKS.classMouseSynthesize


    ''' <summary>
    ''' getWindowName_Active combines these three declarations to read the caption of the foreground
    ''' window. The window handle is carried as a 32-bit Integer throughout.
    ''' </summary>
    Private Declare Function GetWindowTextLength Lib "user32" Alias "GetWindowTextLengthA" (ByVal hwnd As Integer) As Integer
    Private Declare Function GetWindowText Lib "user32" Alias "GetWindowTextA" (ByVal hwnd As Integer, ByVal lpString As String, ByVal cch As Integer) As Integer
    Private Declare Function GetForegroundWindow Lib "user32" () As Integer

    Public Structure url

        Public path As String
        Public sessionID As String
        Public profileID As String

    End Structure
    ''' <summary>
    ''' value is in quarter seconds; see buildDurationList.
    ''' </summary>
    Public Structure Duration
        ''' <summary>
        ''' Shown in the duration combo box and matched exactly by getDuration, so changing a
        ''' description here also changes which text getDuration accepts.
        ''' </summary>
        Public description As String
        ''' <summary>
        ''' Quarter seconds held in a 16-bit integer. The largest entry, 80, is 20 seconds.
        ''' </summary>
        Public value As Int16
    End Structure

    Private Structure GENERALINPUT
        Public dwType As Int32
        ''' <summary>
        ''' With Initialize, xi holds 24 bytes (bounds 0 to 23).
        ''' </summary>
        <VBFixedArray(23)> Public xi() As Byte
        ''' <summary>
        ''' Arrays inside a structure start as Nothing, and the VBFixedArray attribute does not
        ''' allocate one. Each instance must therefore call Initialize before xi is indexed.
        ''' </summary>
        Public Sub Initialize()
            ReDim xi(23)
        End Sub
    End Structure

    ''' <summary>
    ''' One key in the conversion table: a readable name, the lookup name, a virtual-key code for
    ''' KeyCode, and the code DxCode returns for dx_down and dx_up.
    ''' </summary>
    Public Structure cipher


        Public codeFrom As String
        Public codeTo As String
        ''' <summary>
        ''' Read only by KeyCode, which keeps just the low byte. The -1 and -2 of the mouse rows
        ''' therefore come back as 255 and 254.
        ''' </summary>
        Public vkCode As Int16
        ''' <summary>
        ''' Read only by DxCode. A row whose dkCode is never assigned makes DxCode return 0, the
        ''' same as an unknown name.
        ''' </summary>
        Public dkCode As Int16

    End Structure

    ''' <summary>
    ''' State carried between recognised phrases while dictating. sLastDictatedWord is the text last
    ''' typed; it decides backspace counts and whether a trailing space is removed before
    ''' punctuation. iState counts phrases since the last sentence or paragraph break.
    ''' </summary>
    Public Structure dictationSettings
        ''' <summary>
        ''' Gates every branch of checkDictation except begin dictating. It is set only by begin
        ''' dictating and cleared only by stop dictating, and while it is False checkDictation
        ''' leaves the capitalisation flag alone.
        ''' </summary>
        Public bInDictation As Boolean
        ''' <summary>
        ''' Recomputed from sLastDictatedResult at the start of every checkDictation call made
        ''' during dictation, then read by processDictation when it sets the case of the text. No
        ''' other method writes it.
        ''' </summary>
        Public bLowerCaseDictation As Boolean
        Public sLastDictatedWord As String
        ''' <summary>
        ''' The previous phrase as stored by checkDictation or processDictation, sometimes replaced
        ''' by the punctuation that was typed. Its whole value, or its last non-space character,
        ''' chooses the case of the next phrase.
        ''' </summary>
        Public sLastDictatedResult As String
        ''' <summary>
        ''' Set by checkDictation to a different value per kind of phrase handled.
        ''' </summary>
        Public iResultType As Integer
        Public iState As Integer
        ''' <summary>
        ''' Init names the value 0 that iState is reset to at sentence and paragraph breaks and when
        ''' dictation starts or stops. The code below assigns the literal 0 instead of this member.
        ''' </summary>
        Public Enum DictState
            Init = 0
        End Enum
    End Structure
    ''' <summary>
    ''' A single module-wide instance. Because dictationSettings is a structure, its fields are
    ''' changed in place through this field. Copying DictSettings into a local variable and changing
    ''' the copy would leave the shared state untouched.
    ''' </summary>
    Public DictSettings As New dictationSettings

    Public Structure profileConflict

        Public profile As String
        Public Grammar As String
        Public commands As String
        Public startcommand As String
        Public ProfileName As String
        Public cpc As String
        Public cpg As String

        Public isResolved As Boolean
        Public vcConflict As Boolean
        Public profilestartconflict As Boolean
        Public profilenameconflict As Boolean
    End Structure

    Public arProfileConflicts As profileConflict()
    ''' <summary>
    ''' Nothing until buildDurationList runs. loadDurationCombo, getDuration and getDurationReverse
    ''' all loop over it from index 0 to its upper bound.
    ''' </summary>
    Public arDurationList As Duration()
    ''' <summary>
    ''' Nothing until BuildConverter runs. DxCode and KeyCode scan it from slot 0 on every lookup,
    ''' so each key sent costs a linear search of the table.
    ''' </summary>
    Public arCiphers As cipher()
    ''' <summary>
    ''' While this is False, checkCustomProfile matches nothing and returns False. A profile's quit
    ''' command clears it after reloading the standard grammar files.
    ''' </summary>
    Public bUsingProfile As Boolean
    Public bUsingAPI As Boolean

    ''' <summary>
    ''' KeyCode reads only the high bit of the result, to choose between the ANSI and wide VkKeyScan
    ''' declarations below.
    ''' </summary>
    Private Declare Function GetVersion Lib "kernel32" () As Integer
    Private Declare Function VkKeyScan Lib "user32" Alias "VkKeyScanA" (ByVal cChar_Renamed As Byte) As Short
    Private Declare Function VkKeyScanW Lib "user32" Alias "VkKeyScanW" (ByVal cChar_Renamed As Short) As Short

    ''' <summary>
    ''' Two overloads of the same RtlMoveMemory entry point that differ only in the source
    ''' parameter. KeyCode passes bytArray(0), a single Byte, so the second overload is the one
    ''' chosen.
    ''' </summary>
    Private Declare Sub CopyMemory Lib "kernel32" Alias "RtlMoveMemory" ( _
    ByRef lpvDest As Short, ByRef lpvSource() As Byte, ByVal cbCopy As Integer)

    Private Declare Sub CopyMemory Lib "kernel32" Alias "RtlMoveMemory" ( _
   ByRef lpvDest As Short, ByRef lpvSource As Byte, ByVal cbCopy As Integer)


    ''' <summary>
    ''' Looks up the code that dx_down and dx_up send, matching on codeTo, for example "vk_shift" or
    ''' "a". BuildConverter must have run first.
    ''' </summary>
    Public Function DxCode(ByVal sChar As String) As Short

        Try


            Dim iCounter As Short

            ' Only indices 0 to UBound-1 are scanned, so the last slot is never matched. A name
            ' that matches nothing, or a table that has not been built, returns 0.
            For iCounter = 0 To UBound(arCiphers) - 1
                ' The whole codeTo string must match. Callers and profile files must therefore use
                ' names such as "vk_enter", not the readable "enter" held in codeFrom.
                If arCiphers(iCounter).codeTo = (sChar) Then
                    ' Assigning to the function name sets the return value, and Exit For stops at
                    ' the first matching slot. If two slots shared a codeTo, the lower index would
                    ' win.
                    DxCode = arCiphers(iCounter).dkCode
                    Exit For

                End If
            Next

        Catch ex As Exception
            ' Every method in this module reports errors the same way. RuntimeError gets a
            ' caption, the message with a short tag that identifies the call site, and the stack
            ' trace. The method then returns whatever its result held when the error occurred.
            RuntimeError("daltavo Error", ex.Message & vbCrLf & "MGDC" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Function

    ''' <summary>
    ''' Returns the virtual-key code: from the cipher table for names longer than one character, and
    ''' from VkKeyScan for single characters. Unmatched names give Keys.None.
    ''' </summary>
    Public Function KeyCode(ByVal sChar As String) As System.Windows.Forms.Keys
        Try
            ' nOs is True on NT-family systems. Only the one-character path below reads it.
            Dim nOs As Boolean
            Dim iCode As Short
            Dim lKey As Short


            ' A clear high bit in GetVersion means an NT-family Windows, where the wide VkKeyScanW
            ' is used.
            nOs = (GetVersion() And &H80000000) = 0
            Dim bytArray() As Byte

            ' Names longer than one character are table names such as "vk_shift". A single
            ' character, even a letter or digit that also has a table row, is resolved by
            ' VkKeyScan instead, so the active keyboard layout decides its code.
            If Len(sChar) > 1 Then

                Dim iCount As Short
                ' Uses the same loop bounds and the same exact codeTo match as DxCode, but returns
                ' the vkCode column.
                For iCount = 0 To UBound(arCiphers) - 1
                    If arCiphers(iCount).codeTo = (sChar) Then
                        iCode = arCiphers(iCount).vkCode
                        Exit For

                    End If
                Next
            Else
                If nOs Then
                    bytArray = System.Text.Encoding.Unicode.GetBytes(sChar)
                    ' Copy the first UTF-16 code unit (two bytes) into a Short for VkKeyScanW. An
                    ' empty string has no byte 0, so the error is logged and 0 is returned.
                    Call CopyMemory(lKey, bytArray(0), 2)
                    ' When the character has no key on the current layout, VkKeyScanW returns -1,
                    ' and the mask below turns that into 255.
                    iCode = VkKeyScanW(lKey)
                Else
                    ' Only the first byte of the UTF-16 encoding is passed to the ANSI function.
                    ' For ASCII characters that byte equals the character code; for example, "a"
                    ' gives 97.
                    bytArray = System.Text.Encoding.Unicode.GetBytes(sChar)
                    iCode = VkKeyScan(bytArray(0))
                End If
            End If

            ' The low byte is the virtual-key code; the high byte returned by VkKeyScan holds
            ' shift state. For example, 0x0141 for "A" becomes 65.
            KeyCode = iCode And &HFF
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message & vbCrLf & "mGKC" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try


    End Function
    ''' <summary>
    ''' Returns True when the phrase was handled as a dictation command or typed as text. Otherwise
    ''' the untyped return value is left as Nothing. The result argument is ByRef, and several
    ''' branches replace it, so the caller sees the new text.
    ''' </summary>
    Public Function checkDictation(ByRef result As String)
        Try
            ' key_ is a copy of the phrase, taken before any branch runs. Every test below reads
            ' key_, so the branches that overwrite result do not change which branch matched.
            Dim key_ As String = ""

            key_ = result
            Dim sCheck_Str As String = DictSettings.sLastDictatedWord




            ' Decide the case of the next dictated text from the previous result, before the
            ' current phrase is handled. A false flag means processDictation capitalises the first
            ' letter.
            If (DictSettings.bInDictation = True) Then
                Dim sCapitalTest As String
                ' Lower-casing makes the comparisons with command names below ignore the case the
                ' recogniser used.
                sCapitalTest = LCase(DictSettings.sLastDictatedResult)
                ' An empty last result capitalises the next phrase, as do the two break commands.
                ' The last result is empty after stop dictating and before anything has been
                ' dictated.
                If sCapitalTest = "" OrElse sCapitalTest = "new sentence" OrElse sCapitalTest = "paragraph" OrElse sCapitalTest = "new paragraph" Then
                    DictSettings.bLowerCaseDictation = False

                ElseIf sCapitalTest = "back space" OrElse sCapitalTest = "backspace" Then
                    ' After a backspace, the next phrase continues the current sentence, so it
                    ' starts in lower case whatever was typed before.
                    DictSettings.bLowerCaseDictation = True
                ElseIf sCapitalTest = "delete last fragment" Then
                    ' After "delete last fragment", capitalise when the phrase count is zero or
                    ' negative and use lower case when it is above 1. At exactly 1 the flag keeps
                    ' its previous value.
                    If DictSettings.iState = 0 Then
                        DictSettings.bLowerCaseDictation = False
                    ElseIf DictSettings.iState < 0 Then
                        DictSettings.bLowerCaseDictation = False
                    ElseIf DictSettings.iState > 1 Then
                        DictSettings.bLowerCaseDictation = True
                    End If

                Else
                    Dim sCapitalTest_End As String
                    ' Capitalise only when the last result ended a sentence with ?, ! or . or a
                    ' line feed. Every other ending gives lower case.
                    sCapitalTest_End = Microsoft.VisualBasic.Right(Trim(DictSettings.sLastDictatedResult), 1)
                    If sCapitalTest_End = "?" OrElse sCapitalTest_End = "!" OrElse sCapitalTest_End = "." OrElse sCapitalTest_End = vbLf Then
                        DictSettings.bLowerCaseDictation = False
                    ElseIf sCapitalTest_End = "insert quote" OrElse sCapitalTest_End = "insert""" OrElse sCapitalTest_End = "insert """ OrElse sCapitalTest_End = "'" Then
                        DictSettings.bLowerCaseDictation = True
                    Else
                        DictSettings.bLowerCaseDictation = True
                    End If

                End If

            End If

            ' This phrase is accepted even when dictation is already on. It reloads the default
            ' dictation topic and resets the phrase count.
            If (LCase(key_) = "begin dictating") Then

                Call AddToCounter()
                DictSettings.bInDictation = True
                DictSettings.iState = 0
                Mouse.Grammar.DictationLoad("", SpeechLib.SpeechLoadOption.SLOStatic)
                ' Only dictation is activated here. Command rule 0 keeps whatever state it had,
                ' whereas the stop and spell branches set it explicitly.
                Mouse.Grammar.DictationSetState(SpeechLib.SpeechRuleState.SGDSActive)

                ' The extra parentheses turn result into a value expression, so
                ' giveFeedback_Renamed gets a copy and cannot change result even if its parameter
                ' is ByRef. The same form is used throughout this module.
                Mouse.giveFeedback_Renamed((result))

                checkDictation = True

            ElseIf (LCase(key_) = "stop dictating") And (DictSettings.bInDictation = True) Then

                ' Checked only while dictating. Outside dictation this phrase, like any other
                ' except begin dictating, matches no branch, and the function returns Nothing.
                Call AddToCounter()
                DictSettings.bInDictation = False

                ' Dictation is switched off and command rule 0 switched back on, so rule 0 is the
                ' active rule once dictation ends.
                Mouse.Grammar.DictationSetState(SpeechLib.SpeechRuleState.SGDSInactive)
                Mouse.Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSActive)

                Mouse.giveFeedback_Renamed((result))
                checkDictation = True
                ' Clearing both fields has two effects. The next session starts with a capital,
                ' because an empty last result is a capitalising case, and delete last fragment
                ' finds nothing to remove.
                DictSettings.sLastDictatedWord = ""
                DictSettings.sLastDictatedResult = ""


                ' The values used for iResultType in this function are: 2 stop, 3 spell, 4 mouse,
                ' clipboard and microphone commands, 5 ordinary text, 6 punctuation and editing
                ' commands, 7 sentence and paragraph breaks.
                DictSettings.iResultType = 2
                DictSettings.iState = 0

            ElseIf (LCase(key_) = "spell") And (DictSettings.bInDictation = True) Then
                Call AddToCounter()

                ' The spell sequence turns dictation off, turns command rule 0 on, pumps messages,
                ' and turns rule 0 off again. It then loads the Spelling topic and turns dictation
                ' back on, so the next phrase is recognised against that topic.
                Mouse.Grammar.DictationSetState(SpeechLib.SpeechRuleState.SGDSInactive)
                Mouse.Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSActive)
                Application.DoEvents()

                Mouse.Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSInactive)
                Mouse.Grammar.DictationLoad("Spelling", SpeechLib.SpeechLoadOption.SLOStatic)
                Mouse.Grammar.DictationSetState(SpeechLib.SpeechRuleState.SGDSActive)


                Mouse.giveFeedback_Renamed((result))
                checkDictation = True
                ' The last result becomes the word "spell", which ends in "l", so the next phrase
                ' is typed in lower case.
                DictSettings.sLastDictatedResult = result
                DictSettings.iResultType = 3
                DictSettings.iState = DictSettings.iState + 1


            ElseIf DictSettings.bInDictation = True Then
                Call AddToCounter()
                If (LCase(key_) = "space") Then
                    Call dx_down(DxCode("vk_space"))
                    Call dx_up(DxCode("vk_space"))
                    Mouse.giveFeedback_Renamed((result))
                    checkDictation = True
                    ' A single space is recorded so that a following colon, new sentence, question
                    ' mark, exclamation mark or lone period backspaces over it. It also means
                    ' delete last fragment removes only this one character.
                    DictSettings.sLastDictatedWord = " "
                    DictSettings.sLastDictatedResult = result
                    DictSettings.iResultType = 6
                    DictSettings.iState = DictSettings.iState + 1


                ElseIf (LCase(key_) = "click") Then
                    ' gMouseClick is passed as the button to click. The context-menu branch below
                    ' reads it as 1 or 2 and clicks the other button.
                    Mouse.ButtonClick(gMouseClick)
                    Mouse.giveFeedback_Renamed((result))
                    checkDictation = True
                    ' Clicks do not touch sLastDictatedWord, sLastDictatedResult or iState. The
                    ' case of the next phrase, and what delete last fragment removes, still follow
                    ' the text dictated before the click.
                    DictSettings.iResultType = 4


                ElseIf LCase(key_) = "insert quote" Or LCase(key_) = "insert""" Or LCase(key_) = "insert """ Then
                    ' Shift is pressed first and released last, with the apostrophe key tapped in
                    ' between, which gives that key's shifted character. DoEvents pumps messages
                    ' between the steps.
                    Call dx_down(DxCode("vk_shift"))
                    Application.DoEvents()

                    Call dx_down(DxCode("'"))
                    Call dx_up(DxCode("'"))
                    Application.DoEvents()
                    Call dx_up(DxCode("vk_shift"))

                    Mouse.giveFeedback_Renamed((result))
                    ' result is set to an apostrophe, so the caller sees "'". The stored last
                    ' result then ends in "'", which gives lower case to the next phrase.
                    result = "'"
                    checkDictation = True
                    DictSettings.sLastDictatedResult = result
                    DictSettings.iResultType = 6
                    DictSettings.iState = DictSettings.iState + 1

                ElseIf LCase(key_) = "insert colon" Or LCase(key_) = "insert:" Or LCase(key_) = ":" Or LCase(key_) = "insert :" Then

                    ' Remove the trailing space of the previous phrase so the colon sits against
                    ' the word, then type shift+; and one space.
                    If Microsoft.VisualBasic.Right(DictSettings.sLastDictatedWord, 1) = " " Then
                        Call dx_down(DxCode("vk_backspace"))
                        Call dx_up(DxCode("vk_backspace"))

                    End If


                    ' Shift is held around the semicolon key to produce the colon, and it is
                    ' released only after the semicolon key comes up.
                    Call dx_down(DxCode("vk_shift"))
                    Application.DoEvents()

                    Call dx_down(DxCode(";"))
                    Call dx_up(DxCode(";"))
                    Application.DoEvents()
                    Call dx_up(DxCode("vk_shift"))
                    ' dictateSpace types the space after the colon. That space is part of the
                    ' two-character fragment recorded below.
                    dictateSpace()


                    Mouse.giveFeedback_Renamed((result))

                    ' The stored last result ":" is not a sentence-ending character, so the next
                    ' phrase continues in lower case.
                    result = ":"
                    checkDictation = True
                    DictSettings.sLastDictatedResult = result
                    ' Two characters are recorded, so delete last fragment sends two backspaces.
                    ' These remove the colon and its space, but not a space that was backspaced
                    ' over before the colon.
                    DictSettings.sLastDictatedWord = ": "
                    DictSettings.iResultType = 6
                    DictSettings.iState = DictSettings.iState + 1

                ElseIf LCase(key_) = "copy this" Then
                    ' Hold control across the letter press and release it last; the same pattern
                    ' is used for cut and paste.
                    Call dx_down(DxCode("vk_control"))
                    Application.DoEvents()

                    Call dx_down(DxCode("c"))
                    Call dx_up(DxCode("c"))
                    Application.DoEvents()
                    Call dx_up(DxCode("vk_control"))

                    Mouse.giveFeedback_Renamed((result))
                    ' Here too the last result becomes an apostrophe, so a phrase dictated right
                    ' after copying starts in lower case. sLastDictatedWord is kept, so the
                    ' earlier fragment can still be deleted.
                    result = "'"
                    checkDictation = True
                    DictSettings.sLastDictatedResult = result
                    DictSettings.iResultType = 4

                ElseIf LCase(key_) = "cut this" Then
                    Call dx_down(DxCode("vk_control"))
                    Application.DoEvents()

                    Call dx_down(DxCode("x"))
                    Call dx_up(DxCode("x"))
                    Application.DoEvents()
                    Call dx_up(DxCode("vk_control"))

                    Mouse.giveFeedback_Renamed((result))
                    result = "'"
                    checkDictation = True
                    DictSettings.sLastDictatedResult = result
                    DictSettings.iResultType = 4

                ElseIf LCase(key_) = "paste here" Then

                    Call dx_down(DxCode("vk_control"))
                    Application.DoEvents()

                    Call dx_down(DxCode("v"))
                    Call dx_up(DxCode("v"))
                    Application.DoEvents()
                    Call dx_up(DxCode("vk_control"))

                    Mouse.giveFeedback_Renamed((result))
                    result = "'"
                    checkDictation = True
                    DictSettings.sLastDictatedResult = result
                    DictSettings.iResultType = 4



                ElseIf LCase(key_) = "double click" Then
                    ' Double click records the command text as the last result. Its last character
                    ' is "k", so the next phrase is lower case.
                    Mouse.ButtonDblClick(gMouseClick)
                    Mouse.giveFeedback_Renamed((result))
                    checkDictation = True
                    DictSettings.sLastDictatedResult = result
                    DictSettings.iResultType = 4


                ElseIf LCase(key_) = "context menu" Then
                    ' Clicks the button that is not the configured click button. Values of
                    ' gMouseClick other than 1 and 2 click nothing.
                    If gMouseClick = 1 Then
                        Mouse.ButtonClick(2)
                    ElseIf gMouseClick = 2 Then
                        Mouse.ButtonClick(1)
                    End If

                    Mouse.giveFeedback_Renamed((result))
                    checkDictation = True
                    DictSettings.sLastDictatedResult = result
                    DictSettings.iResultType = 4

                ElseIf LCase(key_) = "new sentence" Then

                    ' Drop a space left by the previous phrase so the period sits against the
                    ' word. Then type period, space, space; the three characters are recorded so
                    ' one delete removes them.
                    If Microsoft.VisualBasic.Right(DictSettings.sLastDictatedWord, 1) = " " Then
                        Call dx_down(DxCode("vk_backspace"))
                        Call dx_up(DxCode("vk_backspace"))
                    End If

                    Call dx_down(DxCode("."))
                    Call dx_up(DxCode("."))

                    Call dx_down(DxCode("vk_space"))
                    Call dx_up(DxCode("vk_space"))

                    Call dx_down(DxCode("vk_space"))
                    Call dx_up(DxCode("vk_space"))

                    Mouse.giveFeedback_Renamed((result))
                    checkDictation = True
                    DictSettings.sLastDictatedWord = ".  "
                    ' The stored result "new sentence" is one of the exact phrases the
                    ' capitalisation test checks, so the next phrase starts with a capital.
                    DictSettings.sLastDictatedResult = result
                    DictSettings.iResultType = 7
                    ' Resetting iState marks the start of a sentence. After one more phrase and a
                    ' delete last fragment, the count is back at 0 and the replacement phrase is
                    ' capitalised again.
                    DictSettings.iState = 0
                ElseIf LCase(key_) = "paragraph" Or LCase(key_) = vbCr & vbCr Then

                    ' Two Enters. The recorded fragment is two characters long, so "delete last
                    ' fragment" removes exactly these.
                    Call dx_down(DxCode("vk_enter"))
                    Call dx_up(DxCode("vk_enter"))
                    Call dx_down(DxCode("vk_enter"))
                    Call dx_up(DxCode("vk_enter"))

                    ' Feedback always reads "paragraph", whichever of the two accepted forms
                    ' arrived.
                    Mouse.giveFeedback_Renamed("paragraph")
                    checkDictation = True
                    DictSettings.sLastDictatedResult = result
                    DictSettings.sLastDictatedWord = vbLf & vbLf
                    DictSettings.iResultType = 7
                    DictSettings.iState = 0

                ElseIf LCase(key_) = "delete last fragment" Then

                    ' Sends one backspace per character of the last typed fragment. For example,
                    ' "Hello world " costs 12 backspaces. The fragment is then cleared, so a
                    ' second request in a row shows a message instead.
                    If Not (DictSettings.sLastDictatedWord = "") Then
                        Dim iCount As Short
                        Dim iLenCheck As Short = Len(DictSettings.sLastDictatedWord)

                        For iCount = 0 To iLenCheck - 1

                            Call dx_down(DxCode("vk_backspace"))
                            Call dx_up(DxCode("vk_backspace"))

                        Next
                        DictSettings.sLastDictatedWord = ""
                    Else


                        ' When nothing is left to delete, no keys are sent. The message box and
                        ' the state updates below are the only effects.
                        Call openCustomMsgbox("Delete Previous Phrase", "ok", "You have already deleted the last sentence fragment", "", False)
                    End If


                    Mouse.giveFeedback_Renamed((result))
                    checkDictation = True
                    DictSettings.sLastDictatedWord = ""
                    ' The stored result is the command text, so the case of the next phrase comes
                    ' from the iState rule in the capitalisation block. For example: new sentence
                    ' (iState 0), one phrase (1), then delete last fragment (0), so the
                    ' replacement phrase is capitalised.
                    DictSettings.sLastDictatedResult = result
                    DictSettings.iResultType = 6
                    ' The phrase count can go negative here. The capitalisation rule above treats
                    ' negative counts like zero.
                    DictSettings.iState = DictSettings.iState - 1

                ElseIf LCase(key_) = "backspace" Or LCase(key_) = "back space" Then


                    ' Sends exactly one backspace, whatever was typed last. sLastDictatedWord is
                    ' cleared rather than shortened by one character.
                    Call dx_down(DxCode("vk_backspace"))
                    Call dx_up(DxCode("vk_backspace"))
                    Mouse.giveFeedback_Renamed((result))
                    checkDictation = True
                    ' Clearing the last word means a following "delete last fragment" deletes
                    ' nothing more and shows its message instead.
                    DictSettings.sLastDictatedWord = ""
                    ' Once stored as the last result, backspace sends the next phrase to the
                    ' lower-case rule, whatever the phrase count.
                    DictSettings.sLastDictatedResult = result
                    DictSettings.iResultType = 6


                ElseIf LCase(key_) = "activate computer microphone" Or LCase(key_) = "activate computer micro phone" Then


                    ' Accepts common misrecognitions of the phrase, but always reports the
                    ' canonical wording.
                    Mouse.giveFeedback_Renamed("activate computer microphone")

                    Mouse.muteUnmute(1)

                    ' The microphone branches leave the last word, the last result and iState
                    ' unchanged. The next phrase is cased and deleted as though the microphone
                    ' command had not been spoken.
                    DictSettings.iResultType = 4
                    checkDictation = True
                ElseIf LCase(key_) = "mute computer microphone" Or LCase(key_) = "mute computer micro phone" Or LCase(key_) = "meet computer microphone" Then


                    Mouse.giveFeedback_Renamed("mute computer microphone")

                    Mouse.muteUnmute(-1)

                    DictSettings.iResultType = 4
                    checkDictation = True

                Else

                    If result = vbCr & vbCr Then
                        Mouse.giveFeedback_Renamed("Paragraph")

                    Else
                        Mouse.giveFeedback_Renamed((result))
                    End If

                    ' When the foreground window has exactly this caption, nothing is typed, but
                    ' the phrase still counts as handled.
                    If getWindowName_Active() = "daltavo Speech Recognition Software- (c) 2006-11 Example Works Co. All Rights Reserved. Patent Pending." Then
                        ' Exit Function skips the grammar reset, the result type and the iState
                        ' increment below, so the phrase changes no dictation state.
                        checkDictation = True
                        Exit Function
                    End If


                    ' The argument is wrapped in parentheses, so processDictation gets a copy; its
                    ' case changes do not reach this function's result or the caller.
                    Call processDictation((result))
                    checkDictation = True
                    DictSettings.iResultType = 5

                    ' After typing, reload the default dictation topic and turn command rule 0 off
                    ' again. This undoes a preceding "spell" and leaves dictation active.
                    Mouse.Grammar.DictationSetState(SpeechLib.SpeechRuleState.SGDSInactive)
                    Mouse.Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSActive)

                    Mouse.Grammar.DictationLoad("", SpeechLib.SpeechLoadOption.SLOStatic)

                    Mouse.Grammar.DictationSetState(SpeechLib.SpeechRuleState.SGDSActive)

                    Mouse.Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSInactive)
                    Application.DoEvents()


                    ' Each typed phrase adds one to iState and delete last fragment subtracts one.
                    ' This is how the capitalisation test knows whether the deleted phrase began a
                    ' sentence.
                    DictSettings.iState = DictSettings.iState + 1
                End If

            End If

            Trace.WriteLine("mid:" & DictSettings.bLowerCaseDictation)
            Trace.WriteLine("end:" & DictSettings.bLowerCaseDictation)

        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message & vbCrLf & "mgCDN" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Function

    ''' <summary>
    ''' Taps the space key once through the table. It records nothing itself; each caller writes the
    ''' space into sLastDictatedWord as needed.
    ''' </summary>
    Public Sub dictateSpace()

        Call dx_down(DxCode("vk_space"))
        Call dx_up(DxCode("vk_space"))
    End Sub
    ''' <summary>
    ''' result is ByRef and receives the case-adjusted text. Callers that pass it in parentheses
    ''' keep their own value.
    ''' </summary>
    Public Sub processDictation(ByRef result As String)
        Try
            ' Lower-case mode lower-cases everything. Otherwise only the first letter is raised,
            ' for example "hello World" becomes "Hello World". A single character is simply
            ' upper-cased.
            If DictSettings.bLowerCaseDictation = True Then
                result = LCase(result)
            ElseIf Len(result) <= 1 Then
                result = UCase(result)
            Else

                result = UCase(Microsoft.VisualBasic.Left(result, 1)) & Right(result, Len(result) - 1)

            End If

            Dim iCount As Short
            ' Short length: text longer than 32767 characters overflows here, and the error is
            ' logged with nothing typed.
            Dim iLen As Short = Len(result)
            Dim sChar As String
            Dim iAsc As Short
            ' Mid is 1-based, so the loop runs from 1 to iLen. An empty result skips the loop, and
            ' only the trailing space below is typed, leaving a one-space fragment.
            For iCount = 1 To iLen
                sChar = Microsoft.VisualBasic.Mid(result, iCount, 1)

                ' Each character sets sLastDictatedWord, so the trailing-space tests for ?, ! and
                ' . see the character typed just before them, or the previous phrase at the start.
                If sChar = "$" Then
                    Call dx_down(DxCode("vk_shift"))
                    Application.DoEvents()

                    ' The dollar sign is typed as shift+4, because the table has no "$" row.
                    Call dx_down(DxCode("4"))
                    Call dx_up(DxCode("4"))
                    Application.DoEvents()
                    Call dx_up(DxCode("vk_shift"))
                    DictSettings.sLastDictatedWord = "$"


                ElseIf sChar = " " Then

                    dictateSpace()

                    DictSettings.sLastDictatedWord = " "


                ElseIf sChar = "?" Then

                    ' Remove a space before the question mark, then type shift+/ and two spaces.
                    ' The same pattern is used for "!".
                    If Microsoft.VisualBasic.Right(DictSettings.sLastDictatedWord, 1) = " " Then
                        Call dx_down(DxCode("vk_backspace"))
                        Call dx_up(DxCode("vk_backspace"))
                    End If
                    Call dx_down(DxCode("vk_shift"))
                    Application.DoEvents()

                    Call dx_down(DxCode("/"))
                    Call dx_up(DxCode("/"))
                    Application.DoEvents()
                    Call dx_up(DxCode("vk_shift"))
                    ' Two spaces follow the question mark. Because the stored last result then
                    ' ends in "?", the next phrase is capitalised.
                    dictateSpace()
                    dictateSpace()

                    ' This three-character value lasts only when the whole phrase is "?". For any
                    ' longer phrase, the code after the loop replaces it with the full phrase plus
                    ' a space.
                    DictSettings.sLastDictatedWord = "?  "

                ElseIf sChar = Chr(34) Then
                    ' A double quote is typed the same way as the insert quote command, with shift
                    ' and the apostrophe key, and is recorded as an apostrophe.
                    Call dx_down(DxCode("vk_shift"))
                    Application.DoEvents()

                    Call dx_down(DxCode("'"))
                    Call dx_up(DxCode("'"))
                    Application.DoEvents()
                    Call dx_up(DxCode("vk_shift"))

                    DictSettings.sLastDictatedWord = "'"

                ElseIf sChar = "!" Then

                    If Microsoft.VisualBasic.Right(DictSettings.sLastDictatedWord, 1) = " " Then
                        Call dx_down(DxCode("vk_backspace"))
                        Call dx_up(DxCode("vk_backspace"))

                    End If

                    Call dx_down(DxCode("vk_shift"))
                    Application.DoEvents()

                    Call dx_down(DxCode("1"))
                    Call dx_up(DxCode("1"))
                    Application.DoEvents()
                    Call dx_up(DxCode("vk_shift"))
                    dictateSpace()
                    dictateSpace()

                    DictSettings.sLastDictatedWord = "!  "

                ElseIf sChar = "-" Then

                    ' Hyphens are typed with the numeric keypad subtract key.
                    Call dx_down(DxCode("vk_subtract"))
                    Application.DoEvents()
                    Call dx_up(DxCode("vk_subtract"))

                    DictSettings.sLastDictatedWord = "-"

                Else
                    ' Asc gives the character code for the capital-letter range test. Characters
                    ' outside A to Z are looked up in the table under their own text.
                    iAsc = Microsoft.VisualBasic.Asc(sChar)

                    ' Capitals A to Z (codes 65 to 90) are typed as shift plus the lower-case key,
                    ' because the table is keyed by lower-case letters.
                    If iAsc > 64 And iAsc < 91 Then

                        Call dx_down(DxCode("vk_shift"))
                        Application.DoEvents()
                        Call dx_down(DxCode(LCase(sChar)))
                        Call dx_up(DxCode(LCase(sChar)))
                        Application.DoEvents()
                        Call dx_up(DxCode("vk_shift"))

                    Else

                        ' A lone "." pulls back the space the previous phrase added. For example,
                        ' "Hello " followed by "." gives "Hello. ". A period inside a longer
                        ' phrase is typed as it stands.
                        If iAsc = 46 And Microsoft.VisualBasic.Right(DictSettings.sLastDictatedWord, 1) = " " And iLen = 1 Then

                            Call dx_down(DxCode("vk_backspace"))
                            Call dx_up(DxCode("vk_backspace"))

                        End If

                        ' Characters not in the cipher table give code 0, and that value is still
                        ' sent as a key.
                        Call dx_down(DxCode(sChar))
                        Call dx_up(DxCode(sChar))
                    End If
                    DictSettings.sLastDictatedWord = sChar
                End If

            Next

            ' A lone "?" or "!" already typed two spaces, so no extra space is added. Every other
            ' phrase ends with one space, and the whole phrase plus that space becomes the
            ' fragment that "delete last fragment" removes.
            If result <> "?" And result <> "!" Then
                dictateSpace()
                DictSettings.sLastDictatedWord = result & " "
            End If

            ' The cased text is stored as the last result, so its last non-space character decides
            ' the case of the next phrase. "Is it?" ends in "?" and capitalises it; "and then"
            ' gives lower case.
            DictSettings.sLastDictatedResult = result


        Catch ex As Exception
            ' An error part-way through leaves the characters already sent on screen.
            ' sLastDictatedWord then holds the last fully processed character, and
            ' sLastDictatedResult is unchanged.
            RuntimeError("daltavo Error", ex.Message & vbCrLf & "mG_PD" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Sub

    ''' <summary>
    ''' Plays the stored keystrokes for a recognised profile phrase. It returns True after quit, a
    ''' repeated tap or a chord group. Frame-range groups are only added to lGameActions. An unknown
    ''' phrase, or a profile that is not in use, returns False.
    ''' </summary>
    Public Function checkCustomProfile(ByRef result As String) As Boolean
        Try
            ' A throwaway command whose Value serves as the search key. It is replaced by the
            ' matching list entry when the search succeeds.
            Dim oGameTempCommand As New cGameCommand
            Dim i2 As Short
            Dim i3 As Short
            If bUsingProfile = True Then
                oGameTempCommand.Value = result
                ' BinarySearch only works because LoadProfile leaves lGameCommands sorted by value
                ' with the same comparer. A search that finds nothing exits here and returns
                ' False.
                Dim iIndex As Integer = lGameCommands.BinarySearch(oGameTempCommand, New cGameCommand.SortByValue)

                If iIndex >= 0 Then

                    oGameTempCommand = lGameCommands.Item(iIndex)
                Else
                    Exit Function
                End If
                i7 = GetTickCount
                If Not iIndex = -1 Then
                    i8 = GetTickCount
                    Mouse.giveFeedback_Renamed((result))
                    ' Strips two characters from each end of the stored keystrokes. For example
                    ' "[[0-0||a][1-2||b]]" becomes "0-0||a][1-2||b", which splits into the groups
                    ' "0-0||a" and "1-2||b". Strings shorter than four characters make Mid throw,
                    ' and the error is logged.
                    Dim sTempResult As String = Mid(oGameTempCommand.keystrokes, 3, Len(oGameTempCommand.keystrokes) - 4)

                    ' For example, the stored keystrokes "[[quit]]" strip to "quit", which leaves
                    ' the profile instead of sending keys.
                    If sTempResult = "quit" Then


                        ' Quitting loads the muted click grammar and cycles rule 0 off and on. It
                        ' then loads the standard click grammar and cycles rule 0 again, pumping
                        ' messages between each off and on.
                        Mouse.Grammar.CmdLoadFromFile(dataFilesLoc & "\en_CLICK_mute.XML", SpeechLib.SpeechLoadOption.SLODynamic)

                        Mouse.Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSInactive)
                        Application.DoEvents()
                        Mouse.Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSActive)


                        Mouse.Grammar.CmdLoadFromFile(dataFilesLoc & "\en_CLICK.XML", SpeechLib.SpeechLoadOption.SLODynamic)

                        Mouse.Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSInactive)
                        Application.DoEvents()
                        Mouse.Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSActive)
                        ' The main form records that the standard grammar file is loaded again.
                        ' Clearing bUsingProfile then stops checkCustomProfile from matching later
                        ' phrases.
                        Mouse.sCurrentlyLoadedGrammar = sGrammarFile
                        bUsingProfile = False

                        checkCustomProfile = True
                        Exit Function
                    End If

                    ' Groups are separated by "][" and fields within a group by "||". Field 0 is
                    ' the range, and the remaining fields are codeTo names for DxCode.
                    Dim sTempSplit() As String = Split(sTempResult, "][")
                    For i2 = 0 To (UBound(sTempSplit))
                        Dim sTempSplit_02() As String = Split(sTempSplit(i2), "||")
                        If sTempSplit_02.Length > 3 Then

                            ' Four or more fields, with fields 1 to 3 naming the same key, means
                            ' tap that key three times. The function then returns, so later groups
                            ' in the same command are never played.
                            If (sTempSplit_02(1) = sTempSplit_02(2) AndAlso sTempSplit_02(2) = sTempSplit_02(3)) Then
                                Dim dxc As Int16


                                ' The key is looked up once, and the same code is pressed and
                                ' released three times in a row, with no message pumping between
                                ' taps.
                                dxc = DxCode(sTempSplit_02(1))
                                dx_down(dxc)
                                dx_up(dxc)
                                dx_down(dxc)
                                dx_up(dxc)
                                dx_down(dxc)
                                dx_up(dxc)

                                checkCustomProfile = True
                                Exit Function
                            End If
                        ElseIf sTempSplit_02.Length > 2 Then
                            ' Exactly three fields, with fields 1 and 2 equal, means tap the key
                            ' twice and return. A four-field group whose keys differ does not
                            ' reach this test and falls through to the range handling below.
                            If sTempSplit_02(1) = sTempSplit_02(2) Then
                                Dim dxc As Int16
                                dxc = DxCode(sTempSplit_02(1))

                                dx_down(dxc)
                                dx_up(dxc)
                                dx_down(dxc)
                                dx_up(dxc)




                                checkCustomProfile = True
                                Exit Function

                            End If
                        End If


                        ' A "0-0" range plays the group as a chord. Every key goes down in order,
                        ' then every key comes up in reverse order, so modifiers wrap the keys
                        ' after them.
                        If sTempSplit_02(0) = "0-0" Then
                            ' Keys go down from field 1 upward. For example, "0-0||vk_control||c"
                            ' presses control, then c, and releases c before control.
                            For i3 = 1 To UBound(sTempSplit_02)
                                Dim dxc As Int16 = DxCode(sTempSplit_02(i3))
                                dx_down(dxc)
                            Next

                            For i3 = UBound(sTempSplit_02) To 1 Step -1
                                Dim dxc As Int16 = DxCode(sTempSplit_02(i3))
                                dx_up(dxc)
                            Next
                            i9 = GetTickCount
                            ' Only chords and repeats set True. A command made only of frame-range
                            ' groups queues its actions but still returns False.
                            checkCustomProfile = True
                        Else

                            ' Any other range must be "start-end" with integer ends. Each key of
                            ' the group is queued with that range, so a held combination holds
                            ' all its keys. A non-numeric range makes CInt throw, and the
                            ' remaining groups are dropped.
                            Dim sTempSplit_03() As String = Split(sTempSplit_02(0), "-")


                            For i3 = 1 To UBound(sTempSplit_02)
                                oGameAction = New cGameAction

                                ' For example, "10-40||vk_up||vk_left" queues two actions, each
                                ' with startFrame 10 and endFrame 40. A range with no "-" has no
                                ' second field, so reading the end throws and the error is logged.
                                oGameAction.startFrame = CInt(sTempSplit_03(0))
                                oGameAction.endFrame = CInt(sTempSplit_03(1))

                                ' The key name, not its code, is stored on the action. DxCode is
                                ' not called for range groups here.
                                oGameAction.keystroke = (sTempSplit_02(i3))
                                lGameActions.Add(oGameAction)
                            Next
                        End If


                    Next
                End If
            End If
        Catch ex As Exception
            ' An error ends the whole command. Groups already played or queued stay done, and the
            ' return value is whatever was set before the error.
            RuntimeError("daltavo Error", ex.Message & vbCrLf & "Gccp" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Function


    ''' <summary>
    ''' Waits 500 ms per unit while pumping messages. For example, 2 waits one second. The wait uses
    ''' wall-clock time, so a clock change alters it.
    ''' </summary>
    Private Sub delayTime(ByRef dblSecs As Double)
        Try
            Dim dtNow As DateTime
            ' A negative dblSecs puts the deadline in the past, so the loop exits at once. A value
            ' of 0 returns almost immediately.
            dtNow = Now.AddMilliseconds(500 * dblSecs)
            Do Until Now > dtNow
                ' DoEvents keeps the window and its event handlers running during this busy wait.
                ' Those handlers can run, and re-enter this module, before the delay ends.
                Application.DoEvents()
            Loop
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message & vbCrLf & "mgDelT" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Sub

    ''' <summary>
    ''' Refills the profile list from profiles.xml. Each profile element becomes a cGameProfile read
    ''' from the cpg, cpc, d, sc and mt attributes; the list is then sorted, and its display names
    ''' are listed in that order. The untyped return value is never assigned, so callers get
    ''' Nothing.
    ''' </summary>
    Public Function loadGamingProfiles()
        Try
            Dim iCount As Int16 = 0
            Call Mouse.lboxGamingProfiles.Items.Clear()


            ' Without profiles.xml, the list box is emptied but lGameProfiles keeps its old
            ' entries. It is also left unchanged when the file has no profile elements.
            If (findFile(dataFilesLoc & "\profiles.xml") = True) Then

                Dim xmlDoc As New XmlDocument
                ' No resolver, so DTDs and external entities named in the file are not fetched.
                xmlDoc.XmlResolver = Nothing
                xmlDoc.Load(dataFilesLoc & "\profiles.xml")
                ' Every profile element in the document is read, at any depth.
                Dim oXML_Doc_NodeList_v_Books As XmlNodeList = xmlDoc.GetElementsByTagName("profile")

                If oXML_Doc_NodeList_v_Books.Count > 0 Then

                    Dim nodeCounter As Int16 = 0

                    lGameProfiles.Clear()
                    For Each node As XmlNode In oXML_Doc_NodeList_v_Books

                        oGameProfile = New cGameProfile
                        ' GetElementsByTagName returns only elements, so this conversion cannot
                        ' fail. A missing attribute reads as an empty string.
                        Dim nE As XmlElement = node
                        oGameProfile.cpg = nE.GetAttribute("cpg")
                        oGameProfile.cpc = nE.GetAttribute("cpc")
                        oGameProfile.displayName = nE.GetAttribute("d")
                        oGameProfile.startCommand = nE.GetAttribute("sc")
                        oGameProfile.mt = nE.GetAttribute("mt")

                        lGameProfiles.Add(oGameProfile)

                    Next
                    lGameProfiles.Sort(New cGameProfile.SortByName)
                    Mouse.lboxGamingProfiles.Items.Clear()
                    ' oGameProfile is a shared variable reused as the loop variable. After the
                    ' loop it refers to the last profile in name order, not to the one selected
                    ' below.
                    For Each oGameProfile In lGameProfiles
                        ' A profile with no display name is listed too, as a blank row, so list box
                        ' positions match list positions.
                        Mouse.lboxGamingProfiles.Items.Add(oGameProfile.displayName)

                    Next
                    xmlDoc = Nothing
                    Dim lboxProfiles_GOT As New ListBox
                    lboxProfiles_GOT = Mouse.lboxGamingProfiles
                    If lboxProfiles_GOT.Items.Count > 0 Then
                        ' Setting the selection raises the list box's SelectedIndexChanged event.
                        lboxProfiles_GOT.SelectedIndex = 0
                    End If

                End If
            End If
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message & vbCrLf & "mgGLGP" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try

    End Function

    Public Sub LoadAPIProfile(ByRef sCommandsFile As String, ByRef lView As System.Windows.Forms.ListView)
        Try
            Exit Sub
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message & vbCrLf & "mgLoAPro" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Sub
    ''' <summary>
    ''' Reads one commands file into lGameCommands and lists the named commands in lView. The list
    ''' must end up sorted by value, because checkCustomProfile binary-searches it with that
    ''' comparer.
    ''' </summary>
    Public Sub LoadProfile(ByRef sCommandsFile As String, ByRef lView As System.Windows.Forms.ListView)
        Try
            lView.Items.Clear()
            lView.Columns.Clear()

            lView.Columns.Insert(0, "Description", "Description", 105)
            ' Both columns are inserted at position 0, so "Command" ends up first and
            ' "Description" second.
            lView.Columns.Insert(0, "Command", "Command", 110)
            Dim lvItem As ListViewItem

            Dim xmlDoc As New XmlDocument
            xmlDoc.XmlResolver = Nothing
            ' If the file is missing or malformed, Load throws before lGameCommands is cleared.
            ' The previous profile's commands then stay loaded while lView shows only its column
            ' headers.
            xmlDoc.Load(dataFilesLoc & "\" & sCommandsFile)
            Dim oXML_Doc_NodeList_v_Books As XmlNodeList = xmlDoc.GetElementsByTagName("c")
            ' Commands without a display name are still loaded and matched by voice; they are just
            ' not listed.
            lGameCommands.Clear()
            For Each node As XmlNode In oXML_Doc_NodeList_v_Books
                Dim nE As XmlElement = node
                oGameCommand = New cGameCommand
                oGameCommand.displayName = nE.GetAttribute("d")

                ' k holds the keystroke string that checkCustomProfile strips of two characters at
                ' each end and splits into groups.
                oGameCommand.keystrokes = nE.GetAttribute("k")

                oGameCommand.description = nE.GetAttribute("e")
                oGameCommand.type = nE.GetAttribute("t")

                oGameCommand.suffix = nE.GetAttribute("sf")

                oGameCommand.prefix = nE.GetAttribute("pf")

                oGameCommand.interval1 = nE.GetAttribute("di")
                oGameCommand.interval2 = nE.GetAttribute("di2")
                ' The element's inner text is the recognised phrase that checkCustomProfile looks
                ' up.
                oGameCommand.Value = node.InnerText
                lGameCommands.Add(oGameCommand)
            Next

            ' Sorted by name first, so the ListView rows appear in name order.
            lGameCommands.Sort(New cGameCommand.SortByName)
            For Each oGameCommand In lGameCommands
                If Not oGameCommand.displayName = "" Then

                    ' Items.Add returns the new row, and the description is added to it as the
                    ' second column.
                    lvItem = lView.Items.Add(oGameCommand.displayName)

                    lvItem.SubItems.Add(oGameCommand.description)
                End If
            Next
            ' Re-sort by value after the name-ordered display pass, because checkCustomProfile
            ' binary-searches this list by value. Reversing these two sorts breaks voice matching.
            lGameCommands.Sort(New cGameCommand.SortByValue)
            xmlDoc = Nothing
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message & vbCrLf & "mgLoPro" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the text of every child of the first profiles element in profiles.xml into the
    ''' grammar file, as P phrases of the list under rule x5, then saves the grammar.
    ''' </summary>
    Public Sub reSynchProfilesGrammar()
        Try

            Dim xmlAttr As XmlAttribute
            Dim xmlDoc As New XmlDocument


            Dim oXML_Doc_NodeList_v_Books As XmlNodeList

            Dim xmlDoc_profiles As New XmlDocument


            xmlDoc_profiles.XmlResolver = Nothing
            xmlDoc_profiles.Load(dataFilesLoc & "\profiles.xml")
            oXML_Doc_NodeList_v_Books = xmlDoc_profiles.GetElementsByTagName("profiles")

            ' Only the first profiles element is used. Every child node of it is treated as one
            ' profile phrase.
            Dim PipsEle As XmlElement = oXML_Doc_NodeList_v_Books.Item(0)
            xmlDoc.XmlResolver = Nothing
            ' sGrammarFile is appended with no separator, so it must begin with a backslash.
            xmlDoc.Load(dataFilesLoc & sGrammarFile)

            Dim oXML_Doc_NodeList As XmlNodeList = xmlDoc.GetElementsByTagName("L")
            Dim bItExists As Boolean
            Dim hxEle As XmlElement

            ' Find the L list inside the rule named "x5". If there is none, hxEle stays Nothing,
            ' the first profile throws, and the grammar file is not saved.
            For Each node As XmlNode In oXML_Doc_NodeList


                ' Only the direct parent of each L element is checked for a NAME attribute, so the
                ' list must sit directly inside the rule.
                For Each xmlAttr In node.ParentNode.Attributes
                    If xmlAttr.Name = "NAME" Then

                        If xmlAttr.InnerText = "x5" Then
                            bItExists = True
                            hxEle = node
                            Exit For
                        End If
                    End If
                Next

                If bItExists = True Then
                    Exit For
                End If
            Next

            bItExists = False

            ' Add each profile's inner text as a new P phrase unless a phrase with the same text,
            ' ignoring case, already exists. Existing phrases are never removed.
            For Each node As XmlNode In PipsEle.ChildNodes
                ' Read afresh for each profile, so phrases appended earlier in this loop are
                ' included in the duplicate check for later profiles.
                Dim oNodeList As XmlNodeList = hxEle.ChildNodes

                For Each childNode As XmlNode In oNodeList
                    ' InnerText joins all the text inside the node. A profile element with several
                    ' text children is therefore compared, and added, as one combined phrase.
                    If LCase(node.InnerText) = LCase(childNode.InnerText) Then
                        bItExists = True
                        Exit For
                    End If
                Next

                If bItExists = False Then
                    Dim addNewEle As XmlElement = xmlDoc.CreateElement("P")
                    addNewEle.InnerText = node.InnerText
                    ' New phrases are added at the end of the list, and existing phrases keep
                    ' their order.
                    hxEle.AppendChild(addNewEle)

                End If
                bItExists = False

            Next node

            ' Saved to the same path it was loaded from. When any step above throws, the file on
            ' disk is left as it was.
            xmlDoc.Save(dataFilesLoc & sGrammarFile)
            xmlDoc = Nothing
            xmlDoc_profiles = Nothing
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message & vbCrLf & "mgRSPG" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Sub

    ''' <summary>
    ''' Appends the built-in command names and descriptions to lBasicCommands and
    ''' lDictationCommands. First it copies customization.xml from the documents folder; afterwards
    ''' it applies that file's dictation overrides.
    ''' </summary>
    Public Sub reSynchCustomDefaultCommands()
        Try


            Dim xmlDoc As XmlDocument

            'copy old customization files

            If findFile(Utilities.strMyDocsDir + "\customization.xml") Then
                ' FileCopy overwrites any customization file already in the data folder.
                FileCopy(Utilities.strMyDocsDir + "\customization.xml", dataFilesLoc + "\customization.xml")
            End If

            ' Reset first, so a file that has disappeared since the last call turns customised
            ' dictation off.
            bUseCustomizedDictation = False
            ' The flag depends only on whether the file is now in the data folder, whether it was
            ' copied just now or left from an earlier run.
            If findFile(dataFilesLoc + "\customization.xml") Then bUseCustomizedDictation = True

            ' The Then branch is empty: when basic commands are customised, nothing at all is
            ' added to lBasicCommands here.
            If bUseCustomizedBasic Then
            Else

                ' The first group (mouse, clipboard, start menu and close) is added only when the
                ' basic tab is enabled.
                If cUsingTabs.basic Then

                    ' oBasicCommand is a shared variable. Each New gives the list a separate
                    ' object, so later assignments do not alter entries already added.
                    oBasicCommand = New cBasicCommand
                    oBasicCommand.Name = "click"
                    oBasicCommand.command = "click"
                    oBasicCommand.description = "the same as clicking the mouse"
                    ' These lists are appended to and never cleared here, so each call adds
                    ' another copy of every command.
                    lBasicCommands.Add(oBasicCommand)

                    oBasicCommand = New cBasicCommand
                    oBasicCommand.Name = "double click"
                    oBasicCommand.command = "double click"
                    oBasicCommand.description = "the same as double clicking the mouse"
                    lBasicCommands.Add(oBasicCommand)

                    oBasicCommand = New cBasicCommand
                    oBasicCommand.Name = "context menu"
                    oBasicCommand.command = "context menu"
                    oBasicCommand.description = "the same as clicking the second mouse button"
                    lBasicCommands.Add(oBasicCommand)

                    oBasicCommand = New cBasicCommand
                    oBasicCommand.Name = "copy this"
                    oBasicCommand.command = "copy this"
                    oBasicCommand.description = "copies the selected text to the clipboard"
                    lBasicCommands.Add(oBasicCommand)

                    oBasicCommand = New cBasicCommand
                    oBasicCommand.Name = "paste here"
                    oBasicCommand.command = "paste here"
                    oBasicCommand.description = "pastes the contents of the clipboard"
                    lBasicCommands.Add(oBasicCommand)

                    oBasicCommand = New cBasicCommand
                    oBasicCommand.Name = "cut this"
                    oBasicCommand.command = "cut this"
                    oBasicCommand.description = "cuts the selected text and pastes it to the clipboard"
                    lBasicCommands.Add(oBasicCommand)

                    oBasicCommand = New cBasicCommand
                    oBasicCommand.Name = "start menu"
                    oBasicCommand.command = "start menu"
                    oBasicCommand.description = "activates the start button"
                    lBasicCommands.Add(oBasicCommand)

                    oBasicCommand = New cBasicCommand
                    oBasicCommand.Name = "close"
                    oBasicCommand.command = "close"
                    oBasicCommand.description = "closes the active window"
                    lBasicCommands.Add(oBasicCommand)

                End If

                ' The microphone and tab-selection commands are added whenever basic commands are
                ' not customised, whatever the basic-tab setting.
                oBasicCommand = New cBasicCommand
                oBasicCommand.Name = "mute computer microphone"
                oBasicCommand.command = "mute computer microphone"
                oBasicCommand.description = "mutes your microphone"
                lBasicCommands.Add(oBasicCommand)

                oBasicCommand = New cBasicCommand
                oBasicCommand.Name = "activate computer microphone"
                oBasicCommand.command = "activate computer microphone"
                oBasicCommand.description = "activates your microphone"
                lBasicCommands.Add(oBasicCommand)

                ' The program, help, launcher, navigation and browser commands also depend on the
                ' basic tab. Each name here is a phrase that checkBasicCommands has a case for.
                If cUsingTabs.basic Then



                    oBasicCommand = New cBasicCommand
                    oBasicCommand.Name = "conceal tasty (daltavo)"
                    oBasicCommand.command = "conceal tasty (daltavo)"
                    oBasicCommand.description = "hides this program"
                    lBasicCommands.Add(oBasicCommand)

                    oBasicCommand = New cBasicCommand
                    oBasicCommand.Name = "display tasty (daltavo)"
                    oBasicCommand.command = "display tasty (daltavo)"
                    oBasicCommand.description = "display this program"
                    lBasicCommands.Add(oBasicCommand)

                    oBasicCommand = New cBasicCommand
                    oBasicCommand.Name = "quit tasty (daltavo)"
                    oBasicCommand.command = "quit tasty (daltavo)"
                    oBasicCommand.description = "quits this program"
                    lBasicCommands.Add(oBasicCommand)

                    oBasicCommand = New cBasicCommand
                    oBasicCommand.Name = "get help"
                    oBasicCommand.command = "get help"
                    oBasicCommand.description = "get help"
                    lBasicCommands.Add(oBasicCommand)

                    oBasicCommand = New cBasicCommand
                    oBasicCommand.Name = "get webcam"
                    oBasicCommand.command = "get webcam"
                    oBasicCommand.description = "opens the chosen webcam or chat program"
                    lBasicCommands.Add(oBasicCommand)


                    oBasicCommand = New cBasicCommand
                    oBasicCommand.Name = "go calculator"
                    oBasicCommand.command = "go calculator"
                    oBasicCommand.description = "opens calculator"
                    lBasicCommands.Add(oBasicCommand)


                    oBasicCommand = New cBasicCommand
                    oBasicCommand.Name = "go media player"
                    oBasicCommand.command = "go media player"
                    oBasicCommand.description = "opens media player"
                    lBasicCommands.Add(oBasicCommand)


                    oBasicCommand = New cBasicCommand
                    oBasicCommand.Name = "go windows explorer"
                    oBasicCommand.command = "go windows explorer"
                    oBasicCommand.description = "opens windows explorer"
                    lBasicCommands.Add(oBasicCommand)


                    oBasicCommand = New cBasicCommand
                    oBasicCommand.Name = "go control panel"
                    oBasicCommand.command = "go control panel"
                    oBasicCommand.description = "opens control panel"
                    lBasicCommands.Add(oBasicCommand)

                    oBasicCommand = New cBasicCommand
                    oBasicCommand.Name = "go screen display"
                    oBasicCommand.command = "go screen display"
                    oBasicCommand.description = "opens screen display"
                    lBasicCommands.Add(oBasicCommand)


                    oBasicCommand = New cBasicCommand
                    oBasicCommand.Name = "tab next"
                    oBasicCommand.command = "tab next"
                    oBasicCommand.description = "tab next"
                    lBasicCommands.Add(oBasicCommand)


                    oBasicCommand = New cBasicCommand
                    oBasicCommand.Name = "tab previous"
                    oBasicCommand.command = "tab previous"
                    oBasicCommand.description = "tab previous"
                    lBasicCommands.Add(oBasicCommand)

                    oBasicCommand = New cBasicCommand
                    oBasicCommand.Name = "go to my desktop"
                    oBasicCommand.command = "go to my desktop"
                    oBasicCommand.description = "go to my desktop"
                    lBasicCommands.Add(oBasicCommand)


                    oBasicCommand = New cBasicCommand
                    oBasicCommand.Name = "go to my documents"
                    oBasicCommand.command = "go to my documents"
                    oBasicCommand.description = "go to my documents"
                    lBasicCommands.Add(oBasicCommand)

                    oBasicCommand = New cBasicCommand
                    oBasicCommand.Name = "go scroll up"
                    oBasicCommand.command = "go scroll up"
                    oBasicCommand.description = "go scroll up"
                    lBasicCommands.Add(oBasicCommand)

                    oBasicCommand = New cBasicCommand
                    oBasicCommand.Name = "go scroll down"
                    oBasicCommand.command = "go scroll down"
                    oBasicCommand.description = "go scroll down"
                    lBasicCommands.Add(oBasicCommand)

                    oBasicCommand = New cBasicCommand
                    oBasicCommand.Name = "go next program"
                    oBasicCommand.command = "go next program"
                    oBasicCommand.description = "next program"
                    lBasicCommands.Add(oBasicCommand)
                    oBasicCommand = New cBasicCommand
                    oBasicCommand.Name = "Refresh Browser"
                    oBasicCommand.command = "Refresh Browser"
                    oBasicCommand.description = "refresh current webpage"
                    lBasicCommands.Add(oBasicCommand)

                    oBasicCommand = New cBasicCommand
                    oBasicCommand.Name = "Browse Back"
                    oBasicCommand.command = "Browse Back"
                    oBasicCommand.description = "back to last webpage"
                    lBasicCommands.Add(oBasicCommand)




                End If

                oBasicCommand = New cBasicCommand
                oBasicCommand.Name = "go basic tab"
                oBasicCommand.command = "go basic tab"
                oBasicCommand.description = "selects the basic commands tab"
                lBasicCommands.Add(oBasicCommand)
                oBasicCommand = New cBasicCommand
                oBasicCommand.Name = "go jot a note tab"
                oBasicCommand.command = "go jot a note tab"
                oBasicCommand.description = "selects the jot-a-note commands tab"
                lBasicCommands.Add(oBasicCommand)

                oBasicCommand = New cBasicCommand
                oBasicCommand.Name = "go stuff tab"
                oBasicCommand.command = "go stuff tab"
                oBasicCommand.description = "selects the web commands tab"
                lBasicCommands.Add(oBasicCommand)

                oBasicCommand = New cBasicCommand
                oBasicCommand.Name = "go places tab"
                oBasicCommand.command = "go places tab"
                oBasicCommand.description = "selects the places commands tab"
                lBasicCommands.Add(oBasicCommand)

                oBasicCommand = New cBasicCommand
                oBasicCommand.Name = "go fun tab"
                oBasicCommand.command = "go fun tab"
                oBasicCommand.description = "selects the fun commands tab"
                lBasicCommands.Add(oBasicCommand)

                oBasicCommand = New cBasicCommand
                oBasicCommand.Name = "go custom tab"
                oBasicCommand.command = "go custom tab"
                oBasicCommand.description = "selects the custom commands tab"
                lBasicCommands.Add(oBasicCommand)

                oBasicCommand = New cBasicCommand
                oBasicCommand.Name = "go music tab"
                oBasicCommand.command = "go music tab"
                oBasicCommand.description = "selects the music commands tab"
                lBasicCommands.Add(oBasicCommand)


                oBasicCommand = New cBasicCommand
                oBasicCommand.Name = "go bookmarks tab"
                oBasicCommand.command = "go bookmarks tab"
                oBasicCommand.description = "selects the bookmarks commands tab"
                lBasicCommands.Add(oBasicCommand)

                oBasicCommand = New cBasicCommand
                oBasicCommand.Name = "go searches tab"
                oBasicCommand.command = "go searches tab"
                oBasicCommand.description = "selects the searches commands tab"
                lBasicCommands.Add(oBasicCommand)

                oBasicCommand = New cBasicCommand
                oBasicCommand.Name = "go social tab"
                oBasicCommand.command = "go social tab"
                oBasicCommand.description = "selects the social commands tab"
                lBasicCommands.Add(oBasicCommand)

                oBasicCommand = New cBasicCommand
                oBasicCommand.Name = "go gaming tab"
                oBasicCommand.command = "go gaming tab"
                oBasicCommand.description = "selects the gaming commands tab"
                lBasicCommands.Add(oBasicCommand)
                oBasicCommand = New cBasicCommand
                oBasicCommand.Name = "go a p i tab"
                oBasicCommand.command = "go a p i tab"
                oBasicCommand.description = "selects the api commands tab"
                lBasicCommands.Add(oBasicCommand)


                oBasicCommand = New cBasicCommand
                oBasicCommand.Name = "go options tab"
                oBasicCommand.command = "go options tab"
                oBasicCommand.description = "selects the options commands tab"
                lBasicCommands.Add(oBasicCommand)

            End If


            ' Dictation commands are always added. Several names match phrases that checkDictation
            ' tests for.
            oDictationCommand = New cDictationCommand
            oDictationCommand.Name = "begin dictating"
            oDictationCommand.command = "begin dictating"
            oDictationCommand.description = "starts dictation"
            lDictationCommands.Add(oDictationCommand)

            oDictationCommand = New cDictationCommand
            oDictationCommand.Name = "stop dictating"
            oDictationCommand.command = "stop dictating"
            oDictationCommand.description = "stops dictation"
            lDictationCommands.Add(oDictationCommand)

            oDictationCommand = New cDictationCommand
            oDictationCommand.Name = "spell"
            oDictationCommand.command = "spell"
            oDictationCommand.description = "lets you spell the next word or phrase"
            lDictationCommands.Add(oDictationCommand)

            oDictationCommand = New cDictationCommand
            oDictationCommand.Name = "backspace"
            oDictationCommand.command = "backspace"
            oDictationCommand.description = "the same as clicking the backspace key"
            lDictationCommands.Add(oDictationCommand)

            oDictationCommand = New cDictationCommand
            oDictationCommand.Name = "delete last fragment"
            oDictationCommand.command = "delete last fragment"
            oDictationCommand.description = "deletes the last phrase you dictated"
            lDictationCommands.Add(oDictationCommand)

            oDictationCommand = New cDictationCommand
            oDictationCommand.Name = "new sentence"
            oDictationCommand.command = "new sentence"
            oDictationCommand.description = "inserts a new sentence"
            lDictationCommands.Add(oDictationCommand)

            oDictationCommand = New cDictationCommand
            oDictationCommand.Name = "copy this"
            oDictationCommand.command = "copy this"
            oDictationCommand.description = "copies the selected text to the clipboard"
            lDictationCommands.Add(oDictationCommand)

            oDictationCommand = New cDictationCommand
            oDictationCommand.Name = "paste here"
            oDictationCommand.command = "paste here"
            oDictationCommand.description = "pastes the contents of the clipboard"
            lDictationCommands.Add(oDictationCommand)

            oDictationCommand = New cDictationCommand
            oDictationCommand.Name = "cut this"
            oDictationCommand.command = "cut this"
            oDictationCommand.description = "cuts the selected text and pastes it to the clipboard"
            lDictationCommands.Add(oDictationCommand)

            oDictationCommand = New cDictationCommand
            oDictationCommand.Name = "space"
            oDictationCommand.command = "space"
            oDictationCommand.description = "inserts a space"
            lDictationCommands.Add(oDictationCommand)

            oDictationCommand = New cDictationCommand
            oDictationCommand.Name = "period"
            oDictationCommand.command = "period"
            oDictationCommand.description = "inserts a period"
            lDictationCommands.Add(oDictationCommand)

            oDictationCommand = New cDictationCommand
            oDictationCommand.Name = "comma"
            oDictationCommand.command = "comma"
            oDictationCommand.description = "inserts a comma"
            lDictationCommands.Add(oDictationCommand)

            oDictationCommand = New cDictationCommand
            oDictationCommand.Name = "insert quote"
            oDictationCommand.command = "insert quote"
            oDictationCommand.description = "inserts a quote"
            lDictationCommands.Add(oDictationCommand)

            oDictationCommand = New cDictationCommand
            oDictationCommand.Name = "colon"
            oDictationCommand.command = "colon"
            oDictationCommand.description = "inserts a colon"
            lDictationCommands.Add(oDictationCommand)

            oDictationCommand = New cDictationCommand
            oDictationCommand.Name = "semicolon"
            oDictationCommand.command = "semicolon"
            oDictationCommand.description = "inserts a semicolon"
            lDictationCommands.Add(oDictationCommand)

            oDictationCommand = New cDictationCommand
            oDictationCommand.Name = "paragraph"
            oDictationCommand.command = "paragraph"
            oDictationCommand.description = "inserts a new paragraph"
            lDictationCommands.Add(oDictationCommand)

            oDictationCommand = New cDictationCommand
            oDictationCommand.Name = "click"
            oDictationCommand.command = "click"
            oDictationCommand.description = "the same as clicking the mouse"
            lDictationCommands.Add(oDictationCommand)

            oDictationCommand = New cDictationCommand
            oDictationCommand.Name = "double click"
            oDictationCommand.command = "double click"
            oDictationCommand.description = "the same as double clicking the mouse"
            lDictationCommands.Add(oDictationCommand)

            oDictationCommand = New cDictationCommand
            oDictationCommand.Name = "context menu"
            oDictationCommand.command = "context menu"
            oDictationCommand.description = "the same as clicking the second mouse button"
            lDictationCommands.Add(oDictationCommand)

            oDictationCommand = New cDictationCommand
            oDictationCommand.Name = "mute computer microphone"
            oDictationCommand.command = "mute computer microphone"
            oDictationCommand.description = "mutes your microphone"
            lDictationCommands.Add(oDictationCommand)

            oDictationCommand = New cDictationCommand
            oDictationCommand.Name = "activate computer microphone"
            oDictationCommand.command = "activate computer microphone"
            oDictationCommand.description = "activates your microphone"
            lDictationCommands.Add(oDictationCommand)

            ' Overrides apply only to dictation commands; basic commands are not read from
            ' customization.xml here.
            If bUseCustomizedDictation Then


                xmlDoc = New XmlDocument
                xmlDoc.XmlResolver = Nothing
                xmlDoc.Load(dataFilesLoc & "\customization.xml")


                ' Selects every action element under dictation under customizations, wherever the
                ' customizations element sits in the document.
                Dim sXpathDA As String = "//customizations/dictation/action"
                Dim nodeList As XmlNodeList
                nodeList = xmlDoc.SelectNodes(sXpathDA)
                Dim oCustomCommand As cDictationCommand

                For Each node As XmlNode In nodeList
                    ' Actions named "start dictation" are skipped. An action without a name
                    ' attribute, or a matched action without a command attribute, throws; the
                    ' error is logged and the remaining actions are not applied.
                    If Not node.Attributes.Item("name").InnerText = "start dictation" Then
                        oCustomCommand = New cDictationCommand
                        oCustomCommand.Name = node.Attributes.Item("name").InnerText

                        ' BinarySearch needs the list sorted with the same comparer, so it is
                        ' sorted before each search. Once any override is processed, the dictation
                        ' list stays in name order rather than the order added above.
                        lDictationCommands.Sort(New cDictationCommand.SortByName)

                        Dim iIndex As Integer = lDictationCommands.BinarySearch(oCustomCommand, New cDictationCommand.SortByName)
                        If iIndex >= 0 Then
                            oCustomCommand = lDictationCommands.Item(iIndex)
                            ' Only the command text changes; the name and description keep their
                            ' built-in values. An action named "spell" with command "spell it"
                            ' changes only that entry's command. Names that are not in the list
                            ' are ignored.
                            lDictationCommands.Item(iIndex).command = node.Attributes.Item("command").InnerText

                        End If
                    End If

                Next


            End If

            Exit Sub

        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message & vbCrLf & "mgRSAPG" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Sub
    ''' <summary>
    ''' Adds the voice-command of every entry in api.xml to the grammar as P phrases under rule x7,
    ''' creating that rule when the grammar has none. The grammar is saved only when api.xml has
    ''' entries.
    ''' </summary>
    Public Sub reSynchApiGrammar()
        Try


            Dim xmlAttr As XmlAttribute
            Dim xmlDoc As New XmlDocument


            Dim oXML_Doc_NodeList_v_Books As XmlNodeList

            Dim xmlDoc_apis As New XmlDocument


            xmlDoc_apis.XmlResolver = Nothing
            ' The API list is read from dataFilesAPI, while the grammar comes from dataFilesLoc.
            xmlDoc_apis.Load(dataFilesAPI & "\api.xml")
            oXML_Doc_NodeList_v_Books = xmlDoc_apis.GetElementsByTagName("apis")

            Dim PipsEle As XmlElement = oXML_Doc_NodeList_v_Books.Item(0)
            xmlDoc.XmlResolver = Nothing
            xmlDoc.Load(dataFilesLoc & sGrammarFile)

            Dim oXML_Doc_NodeList As XmlNodeList = xmlDoc.GetElementsByTagName("L")
            Dim bItExists As Boolean
            Dim hxEle As XmlElement

            ' Same search as in reSynchProfilesGrammar, but for rule x7 instead of x5.
            For Each node As XmlNode In oXML_Doc_NodeList


                For Each xmlAttr In node.ParentNode.Attributes
                    If xmlAttr.Name = "NAME" Then

                        If xmlAttr.InnerText = "x7" Then

                            bItExists = True
                            hxEle = node
                            Exit For
                        End If
                    End If
                Next

                If bItExists = True Then
                    Exit For
                End If
            Next

            ' Nothing is written when api.xml lists no entries. A missing "x7" rule is created
            ' only when there is something to add.
            If PipsEle.ChildNodes.Count > 0 Then
                If bItExists = False Then

                    ' A new rule containing an empty L list is built. hxEle points at that list,
                    ' so the phrases added below go into it.
                    Dim hxEle_Parent_xml As XmlElement = xmlDoc.CreateElement("L")

                    Dim hxEle_RULE As XmlElement = xmlDoc.CreateElement("RULE")
                    hxEle_RULE.SetAttribute("NAME", "x7")
                    hxEle_RULE.SetAttribute("TOPLEVEL", "ACTIVE")
                    hxEle_RULE.AppendChild(hxEle_Parent_xml)
                    hxEle = hxEle_Parent_xml
                    oXML_Doc_NodeList = xmlDoc.GetElementsByTagName("Grammar")
                    For Each node As XmlNode In oXML_Doc_NodeList
                        ' A node can have only one parent, so with several Grammar elements the
                        ' new rule ends up under the last one.
                        node.AppendChild(hxEle_RULE)
                    Next

                End If

                ' Reset before the loop, because the rule search above may have left it True.
                bItExists = False
                For Each node As XmlNode In PipsEle.ChildNodes
                    ' Read afresh for each entry, so a phrase appended for an earlier entry also
                    ' blocks a later duplicate.
                    Dim oNodeList As XmlNodeList = hxEle.ChildNodes


                    ' An empty list cannot hold a duplicate, so the first phrase is appended
                    ' without a comparison. Later entries then find it and are compared against
                    ' it.
                    If oNodeList.Count > 0 Then


                        For Each childNode As XmlNode In oNodeList


                            Dim PipElement_NEW As XmlElement = node
                            ' Phrases come from each entry's "voice-command" attribute and are
                            ' compared without regard to case.
                            If LCase(PipElement_NEW.GetAttribute("voice-command")) = LCase(childNode.InnerText) Then
                                bItExists = True
                                Exit For
                            End If
                        Next

                        If bItExists = False Then
                            Dim addNewEle As XmlElement = xmlDoc.CreateElement("P")
                            Dim PipElement_NEW As XmlElement = node
                            addNewEle.InnerText = PipElement_NEW.GetAttribute("voice-command")
                            hxEle.AppendChild(addNewEle)
                        End If
                        ' Reset for each api entry, so one match does not suppress later entries.
                        bItExists = False
                    Else
                        Dim addNewEle As XmlElement = xmlDoc.CreateElement("P")
                        Dim PipElement_NEW As XmlElement = node
                        addNewEle.InnerText = PipElement_NEW.GetAttribute("voice-command")
                        hxEle.AppendChild(addNewEle)
                    End If


                Next

                ' Written only inside this If, so an api.xml with no entries leaves the grammar
                ' file untouched, even when rule x7 was missing.
                xmlDoc.Save(dataFilesLoc & sGrammarFile)


                xmlDoc = Nothing
                xmlDoc_apis = Nothing

            End If

        Catch ex As Exception
            ' The same error tag is used in reSynchCustomDefaultCommands.
            RuntimeError("daltavo Error", ex.Message & vbCrLf & "mgRSAPG" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Sub


    ''' <summary>
    ''' Returns True when sCommand already appears in the grammar file, either as the exact NAME of
    ''' a rule or, more loosely, as the text of any list phrase.
    ''' </summary>
    Public Function isVCDuplicate(ByRef sCommand As String) As Boolean
        Try


            Dim xmlDoc As New XmlDocument

            Dim sGrammarFilePath As String
            Dim sTempCommand As String
            Dim oNodeParentList As XmlNode
            Dim bExists As Boolean
            Dim i3 As Short
            ' sGrammarFile is appended with no separator, as in reSynchProfilesGrammar.
            sGrammarFilePath = dataFilesLoc & sGrammarFile

            xmlDoc.XmlResolver = Nothing
            xmlDoc.Load(sGrammarFilePath)
            Dim oXML_Doc_NodeList As XmlNodeList = xmlDoc.GetElementsByTagName("Grammar")


            oNodeParentList = oXML_Doc_NodeList(0)


            Dim oParentNode As XmlNode
            Dim oChildNode As XmlNode


            Dim oEle As XmlElement

            sTempCommand = sCommand

            ' First pass: rule names must match exactly, including case. Every child of Grammar
            ' must be an element with a NAME attribute, or the error is logged and False is
            ' returned.
            For i3 = 0 To oXML_Doc_NodeList(0).ChildNodes.Count - 1

                oEle = oXML_Doc_NodeList(0).ChildNodes(i3)
                If oEle.GetAttributeNode("NAME").InnerText = sTempCommand Then

                    bExists = True
                    Exit For

                End If


            Next i3
            If bExists = False Then
                ' Runs only when no rule name matched. It searches every L list in the file, not
                ' just those of x5 and x7.
                oXML_Doc_NodeList = xmlDoc.GetElementsByTagName("L")

                For Each oParentNode In oXML_Doc_NodeList
                    For Each oChildNode In oParentNode.ChildNodes
                        ' Each child of an L must be an element. A text or comment child makes
                        ' this conversion throw, and the function returns False.
                        oEle = oChildNode
                        Dim vc As String = oEle.InnerText
                        ' Second pass: + and - count as spaces and case is ignored. For example,
                        ' "go+calculator" matches "Go Calculator".
                        vc = Replace(vc, "+", " ")
                        vc = Replace(vc, "-", " ")
                        vc = Replace(vc, "</P><P>", " ")
                        vc = Replace(vc, "</P>", " ")
                        vc = Replace(vc, "<P>", " ")
                        If LCase(vc) = LCase(sTempCommand) Then
                            bExists = True
                            Exit For
                        End If
                    Next
                Next

            End If

            ' Load or parse errors fall through to the handler and return False, the same as "not
            ' a duplicate".
            isVCDuplicate = bExists
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message & vbCrLf & "mgIsVCD" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try


    End Function
    ''' <summary>
    ''' Returns True when profiles.xml already has a profile whose d attribute equals ProfileName,
    ''' ignoring case. A missing or unreadable file is logged and gives False.
    ''' </summary>
    Public Function isProfileDuplicate(ByRef ProfileName As String) As Boolean
        Try
            Dim xmlDoc As New XmlDocument
            Dim bExists As Boolean
            ' Upper-cased once here; each profile name is upper-cased inside the loop for the
            ' comparison.
            Dim sTempPN As String = UCase(ProfileName)
            Dim spath As String = dataFilesLoc & "\profiles.xml"
            Dim i3 As Short
            xmlDoc.XmlResolver = Nothing
            xmlDoc.Load(spath)


            Dim oEle As XmlElement
            Dim oXML_Doc_NodeList As XmlNodeList = xmlDoc.GetElementsByTagName("profile")


            For i3 = 0 To oXML_Doc_NodeList.Count - 1

                oEle = oXML_Doc_NodeList(i3)
                ' Names are compared without regard to case. A profile without a "d" attribute
                ' throws, and the function then returns False.
                If UCase(oEle.GetAttributeNode("d").InnerText) = sTempPN Then

                    bExists = True
                    Exit For

                End If
            Next i3

            isProfileDuplicate = bExists
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message & vbCrLf & "mgIsPD" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try

    End Function
    ''' <summary>
    ''' Builds the key-name table that DxCode and KeyCode search. It must run before any keystroke
    ''' is sent, and running it again rebuilds the same table.
    ''' </summary>
    Public Sub BuildConverter()
        Try
            ' 107 slots (0 to 106). ReDim without Preserve discards any earlier table. Slots that
            ' are never filled keep zero codes.
            ReDim arCiphers(106)
            ' codeFrom is the readable name and codeTo is the key that DxCode and KeyCode match
            ' on. Profile keystroke fields therefore use codeTo names.
            arCiphers(0).codeFrom = "control"
            arCiphers(0).codeTo = "vk_control"
            ' The vkCode values are the standard Windows virtual-key codes, for example 17 for
            ' control and 65 for the A key.
            arCiphers(0).vkCode = 17
            arCiphers(0).dkCode = 29


            arCiphers(1).codeFrom = "shift"
            arCiphers(1).codeTo = "vk_shift"
            arCiphers(1).vkCode = 16
            arCiphers(1).dkCode = 42

            arCiphers(2).codeFrom = "enter"
            arCiphers(2).codeTo = "vk_enter"
            arCiphers(2).vkCode = 13
            ' Only the last dkCode assignment takes effect.
            arCiphers(2).dkCode = 1
            arCiphers(2).dkCode = 28

            arCiphers(3).codeFrom = "backspace"
            arCiphers(3).codeTo = "vk_backspace"
            arCiphers(3).vkCode = 8
            arCiphers(3).dkCode = 1
            arCiphers(3).dkCode = 14

            arCiphers(4).codeFrom = "home"
            arCiphers(4).codeTo = "vk_home"
            arCiphers(4).vkCode = 36
            arCiphers(4).dkCode = 1
            arCiphers(4).dkCode = 199

            arCiphers(5).codeFrom = "end"
            arCiphers(5).codeTo = "vk_end"
            arCiphers(5).vkCode = 35
            arCiphers(5).dkCode = 1
            arCiphers(5).dkCode = 207

            arCiphers(6).codeFrom = "page down"
            arCiphers(6).codeTo = "vk_pagedown"
            arCiphers(6).vkCode = 34
            arCiphers(6).dkCode = 1
            arCiphers(6).dkCode = 209

            arCiphers(7).codeFrom = "page up"
            arCiphers(7).codeTo = "vk_pageup"
            arCiphers(7).vkCode = 33
            arCiphers(7).dkCode = 1
            arCiphers(7).dkCode = 201

            arCiphers(8).codeFrom = "windows key"
            arCiphers(8).codeTo = "vk_windows"
            arCiphers(8).vkCode = 91
            arCiphers(8).dkCode = 219

            arCiphers(9).codeFrom = "insert"
            arCiphers(9).codeTo = "vk_insert"
            arCiphers(9).vkCode = 45
            arCiphers(9).dkCode = 210

            arCiphers(10).codeFrom = "delete"
            arCiphers(10).codeTo = "vk_delete"
            arCiphers(10).vkCode = 46
            arCiphers(10).dkCode = 211

            arCiphers(11).codeFrom = "up arrow"
            arCiphers(11).codeTo = "vk_up"
            arCiphers(11).vkCode = 38
            arCiphers(11).dkCode = 200

            arCiphers(12).codeFrom = "left arrow"
            arCiphers(12).codeTo = "vk_left"
            arCiphers(12).vkCode = 37
            arCiphers(12).dkCode = 203

            arCiphers(13).codeFrom = "right arrow"
            arCiphers(13).codeTo = "vk_right"
            arCiphers(13).vkCode = 39
            arCiphers(13).dkCode = 205

            arCiphers(14).codeFrom = "num lock"
            arCiphers(14).codeTo = "vk_numlock"
            arCiphers(14).vkCode = 144
            arCiphers(14).dkCode = 69

            arCiphers(15).codeFrom = "caps lock"
            arCiphers(15).codeTo = "vk_capslock"
            arCiphers(15).vkCode = 20
            arCiphers(15).dkCode = 58

            arCiphers(16).codeFrom = "esc"
            arCiphers(16).codeTo = "vk_esc"
            arCiphers(16).vkCode = 27
            arCiphers(16).dkCode = 1

            arCiphers(17).codeFrom = "right mouse btn"
            arCiphers(17).codeTo = "vk_rightmouse"
            ' Negative codes are picked up by dx_down and dx_up as mouse buttons, not keys.
            arCiphers(17).vkCode = -2
            arCiphers(17).dkCode = -2

            arCiphers(18).codeFrom = "f1"
            arCiphers(18).codeTo = "vk_f1"
            arCiphers(18).vkCode = 112
            arCiphers(18).dkCode = 59

            arCiphers(19).codeFrom = "f2"
            arCiphers(19).codeTo = "vk_f2"
            arCiphers(19).vkCode = 113
            arCiphers(19).dkCode = 60

            arCiphers(20).codeFrom = "f3"
            arCiphers(20).codeTo = "vk_f3"
            arCiphers(20).vkCode = 114
            arCiphers(20).dkCode = 61

            arCiphers(21).codeFrom = "f4"
            arCiphers(21).codeTo = "vk_f4"
            arCiphers(21).vkCode = 115
            arCiphers(21).dkCode = 62

            arCiphers(22).codeFrom = "f5"
            arCiphers(22).codeTo = "vk_f5"
            arCiphers(22).vkCode = 116
            arCiphers(22).dkCode = 63

            arCiphers(23).codeFrom = "f6"
            arCiphers(23).codeTo = "vk_f6"
            arCiphers(23).vkCode = 117
            arCiphers(23).dkCode = 64

            arCiphers(24).codeFrom = "f7"
            arCiphers(24).codeTo = "vk_f7"
            arCiphers(24).vkCode = 118
            arCiphers(24).dkCode = 65

            arCiphers(25).codeFrom = "f8"
            arCiphers(25).codeTo = "vk_f8"
            arCiphers(25).vkCode = 119
            arCiphers(25).dkCode = 66

            arCiphers(26).codeFrom = "f9"
            arCiphers(26).codeTo = "vk_f9"
            arCiphers(26).vkCode = 120
            arCiphers(26).dkCode = 67

            arCiphers(27).codeFrom = "f10"
            arCiphers(27).codeTo = "vk_f10"
            arCiphers(27).vkCode = 121
            arCiphers(27).dkCode = 68

            arCiphers(28).codeFrom = "f11"
            arCiphers(28).codeTo = "vk_f11"
            arCiphers(28).vkCode = 122
            arCiphers(28).dkCode = 87

            arCiphers(29).codeFrom = "f12"
            arCiphers(29).codeTo = "vk_f12"
            arCiphers(29).vkCode = 123
            arCiphers(29).dkCode = 88

            arCiphers(30).codeFrom = "scroll lock"
            arCiphers(30).codeTo = "vk_scrolllock"
            arCiphers(30).vkCode = 145
            arCiphers(30).dkCode = 70

            arCiphers(31).codeFrom = "left mouse btn"
            arCiphers(31).codeTo = "vk_leftmouse"
            arCiphers(31).vkCode = -1
            arCiphers(31).dkCode = -1

            arCiphers(32).codeFrom = "tab"
            arCiphers(32).codeTo = "vk_tab"
            arCiphers(32).vkCode = 9
            arCiphers(32).dkCode = 15

            arCiphers(33).codeFrom = "down arrow"
            arCiphers(33).codeTo = "vk_down"
            arCiphers(33).vkCode = 40
            arCiphers(33).dkCode = 208

            arCiphers(34).codeFrom = "alt"
            arCiphers(34).codeTo = "vk_alt"
            arCiphers(34).vkCode = 18
            arCiphers(34).dkCode = 56


            ' Letter rows use the lower-case letter for both names, which is why processDictation
            ' lower-cases capitals before calling DxCode.
            arCiphers(36).codeFrom = "a"
            arCiphers(36).codeTo = "a"
            arCiphers(36).vkCode = 65
            arCiphers(36).dkCode = 30

            arCiphers(37).codeFrom = "b"
            arCiphers(37).codeTo = "b"
            arCiphers(37).vkCode = 66
            arCiphers(37).dkCode = 48

            arCiphers(38).codeFrom = "c"
            arCiphers(38).codeTo = "c"
            arCiphers(38).vkCode = 67
            arCiphers(38).dkCode = 46


            arCiphers(40).codeFrom = "d"
            arCiphers(40).codeTo = "d"
            arCiphers(40).vkCode = 68
            arCiphers(40).dkCode = 32

            arCiphers(41).codeFrom = "e"
            arCiphers(41).codeTo = "e"
            arCiphers(41).vkCode = 69
            arCiphers(41).dkCode = 18

            arCiphers(42).codeFrom = "f"
            arCiphers(42).codeTo = "f"
            arCiphers(42).vkCode = 70
            arCiphers(42).dkCode = 33

            arCiphers(43).codeFrom = "g"
            arCiphers(43).codeTo = "g"
            arCiphers(43).vkCode = 71
            arCiphers(43).dkCode = 34

            arCiphers(44).codeFrom = "h"
            arCiphers(44).codeTo = "h"
            arCiphers(44).vkCode = 72
            arCiphers(44).dkCode = 35

            arCiphers(45).codeFrom = "i"
            arCiphers(45).codeTo = "i"
            arCiphers(45).vkCode = 73
            arCiphers(45).dkCode = 23


            arCiphers(46).codeFrom = "j"
            arCiphers(46).codeTo = "j"
            arCiphers(46).vkCode = 74
            arCiphers(46).dkCode = 36

            arCiphers(47).codeFrom = "k"
            arCiphers(47).codeTo = "k"
            arCiphers(47).vkCode = 75
            arCiphers(47).dkCode = 37

            arCiphers(48).codeFrom = "l"
            arCiphers(48).codeTo = "l"
            arCiphers(48).vkCode = 76
            arCiphers(48).dkCode = 38

            arCiphers(49).codeFrom = "m"
            arCiphers(49).codeTo = "m"
            arCiphers(49).vkCode = 77
            arCiphers(49).dkCode = 50

            arCiphers(50).codeFrom = "n"
            arCiphers(50).codeTo = "n"
            arCiphers(50).vkCode = 78
            arCiphers(50).dkCode = 49

            arCiphers(51).codeFrom = "o"
            arCiphers(51).codeTo = "o"
            arCiphers(51).vkCode = 79
            arCiphers(51).dkCode = 24

            arCiphers(52).codeFrom = "p"
            arCiphers(52).codeTo = "p"
            arCiphers(52).vkCode = 80
            arCiphers(52).dkCode = 25


            arCiphers(53).codeFrom = "q"
            arCiphers(53).codeTo = "q"
            arCiphers(53).vkCode = 81
            arCiphers(53).dkCode = 16

            arCiphers(54).codeFrom = "r"
            arCiphers(54).codeTo = "r"
            arCiphers(54).vkCode = 82
            arCiphers(54).dkCode = 19

            arCiphers(55).codeFrom = "s"
            arCiphers(55).codeTo = "s"
            arCiphers(55).vkCode = 83
            arCiphers(55).dkCode = 31

            arCiphers(56).codeFrom = "t"
            arCiphers(56).codeTo = "t"
            arCiphers(56).vkCode = 84
            arCiphers(56).dkCode = 20

            arCiphers(57).codeFrom = "u"
            arCiphers(57).codeTo = "u"
            arCiphers(57).vkCode = 85
            arCiphers(57).dkCode = 22

            arCiphers(58).codeFrom = "v"
            arCiphers(58).codeTo = "v"
            arCiphers(58).vkCode = 86
            arCiphers(58).dkCode = 47
            arCiphers(59).codeFrom = "w"
            arCiphers(59).codeTo = "w"
            arCiphers(59).vkCode = 87
            arCiphers(59).dkCode = 17

            arCiphers(60).codeFrom = "x"
            arCiphers(60).codeTo = "x"
            arCiphers(60).vkCode = 88
            arCiphers(60).dkCode = 45

            arCiphers(61).codeFrom = "y"
            arCiphers(61).codeTo = "y"
            arCiphers(61).vkCode = 89
            arCiphers(61).dkCode = 21

            arCiphers(62).codeFrom = "z"
            arCiphers(62).codeTo = "z"
            arCiphers(62).vkCode = 90
            arCiphers(62).dkCode = 44

            ' The digit rows let profiles and processDictation send the top-row digits.
            ' processDictation builds "$" and "!" from "4" and "1" with shift.
            arCiphers(63).codeFrom = "0"
            arCiphers(63).codeTo = "0"
            arCiphers(63).vkCode = 48
            arCiphers(63).dkCode = 11

            arCiphers(64).codeFrom = "1"
            arCiphers(64).codeTo = "1"
            arCiphers(64).vkCode = 49
            arCiphers(64).dkCode = 2

            arCiphers(65).codeFrom = "2"
            arCiphers(65).codeTo = "2"
            arCiphers(65).vkCode = 50
            arCiphers(65).dkCode = 3

            arCiphers(66).codeFrom = "3"
            arCiphers(66).codeTo = "3"
            arCiphers(66).vkCode = 51
            arCiphers(66).dkCode = 4

            arCiphers(67).codeFrom = "4"
            arCiphers(67).codeTo = "4"
            arCiphers(67).vkCode = 52
            arCiphers(67).dkCode = 5

            arCiphers(68).codeFrom = "5"
            arCiphers(68).codeTo = "5"
            arCiphers(68).vkCode = 53
            arCiphers(68).dkCode = 6


            arCiphers(69).codeFrom = "6"
            arCiphers(69).codeTo = "6"
            arCiphers(69).vkCode = 54
            arCiphers(69).dkCode = 7


            arCiphers(70).codeFrom = "7"
            arCiphers(70).codeTo = "7"
            arCiphers(70).vkCode = 55
            arCiphers(70).dkCode = 8


            arCiphers(71).codeFrom = "8"
            arCiphers(71).codeTo = "8"
            arCiphers(71).vkCode = 56
            arCiphers(71).dkCode = 9


            arCiphers(72).codeFrom = "9"
            arCiphers(72).codeTo = "9"
            arCiphers(72).vkCode = 57
            arCiphers(72).dkCode = 10


            ' Numeric keypad keys have vk_num names, so a typed digit never reaches these rows.
            arCiphers(73).codeFrom = "numpad 0"
            arCiphers(73).codeTo = "vk_num0"
            arCiphers(73).vkCode = 96
            arCiphers(73).dkCode = 82

            arCiphers(74).codeFrom = "numpad 1"
            arCiphers(74).codeTo = "vk_num1"
            arCiphers(74).vkCode = 97
            arCiphers(74).dkCode = 79

            arCiphers(75).codeFrom = "numpad 2"
            arCiphers(75).codeTo = "vk_num2"
            arCiphers(75).vkCode = 98
            arCiphers(75).dkCode = 80

            arCiphers(76).codeFrom = "numpad 3"
            arCiphers(76).codeTo = "vk_num3"
            arCiphers(76).vkCode = 99
            arCiphers(76).dkCode = 81

            arCiphers(77).codeFrom = "numpad 4"
            arCiphers(77).codeTo = "vk_num4"
            arCiphers(77).vkCode = 100
            arCiphers(77).dkCode = 75

            arCiphers(78).codeFrom = "numpad 5"
            arCiphers(78).codeTo = "vk_num5"
            arCiphers(78).vkCode = 101
            arCiphers(78).dkCode = 76

            arCiphers(79).codeFrom = "numpad 6"
            arCiphers(79).codeTo = "vk_num6"
            arCiphers(79).vkCode = 102
            arCiphers(79).dkCode = 77

            arCiphers(80).codeFrom = "numpad 7"
            arCiphers(80).codeTo = "vk_num7"
            arCiphers(80).vkCode = 103
            arCiphers(80).dkCode = 71

            arCiphers(81).codeFrom = "numpad 8"
            arCiphers(81).codeTo = "vk_num8"
            arCiphers(81).vkCode = 104
            arCiphers(81).dkCode = 72

            arCiphers(82).codeFrom = "numpad 9"
            arCiphers(82).codeTo = "vk_num9"
            arCiphers(82).vkCode = 105
            arCiphers(82).dkCode = 73

            arCiphers(83).codeFrom = "space"
            arCiphers(83).codeTo = "vk_space"
            arCiphers(83).vkCode = 32
            arCiphers(83).dkCode = 57

            ' The codeTo names for the keypad operators are vk_add, vk_subtract and vk_multiply. A
            ' lone "+" or "*" character therefore matches no row and DxCode returns 0, while
            ' processDictation maps "-" to vk_subtract itself.
            arCiphers(84).codeFrom = "+"
            arCiphers(84).codeTo = "vk_add"
            arCiphers(84).vkCode = 107
            arCiphers(84).dkCode = 78

            arCiphers(85).codeFrom = "-"
            arCiphers(85).codeTo = "vk_subtract"
            arCiphers(85).vkCode = 109
            arCiphers(85).dkCode = 74


            arCiphers(86).codeFrom = "*"
            arCiphers(86).codeTo = "vk_multiply"
            arCiphers(86).vkCode = 106
            arCiphers(86).dkCode = 55

            arCiphers(87).codeFrom = "pause"
            arCiphers(87).codeTo = "vk_pause"
            arCiphers(87).vkCode = 19
            arCiphers(87).dkCode = 197

            arCiphers(88).codeFrom = "print scrn"
            arCiphers(88).codeTo = "vk_printscreen"
            ' No dkCode is assigned, so DxCode("vk_printscreen") returns 0 while KeyCode returns
            ' 44.
            arCiphers(88).vkCode = 44

            ' Punctuation rows use the character itself as codeTo, so the default branch of
            ' processDictation finds them by the typed character.
            arCiphers(89).codeFrom = ","
            arCiphers(89).codeTo = ","
            arCiphers(89).vkCode = 188
            arCiphers(89).dkCode = 51

            arCiphers(90).codeFrom = "."
            arCiphers(90).codeTo = "."
            arCiphers(90).vkCode = 190
            arCiphers(90).dkCode = 52

            arCiphers(91).codeFrom = ";"
            arCiphers(91).codeTo = ";"
            arCiphers(91).vkCode = 186
            arCiphers(91).dkCode = 39

            arCiphers(92).codeFrom = "'"
            arCiphers(92).codeTo = "'"
            arCiphers(92).vkCode = 222
            arCiphers(92).dkCode = 40

            arCiphers(93).codeFrom = "/"
            arCiphers(93).codeTo = "/"
            arCiphers(93).vkCode = 191
            arCiphers(93).dkCode = 53
            arCiphers(94).codeFrom = "\"
            arCiphers(94).codeTo = "\"
            arCiphers(94).vkCode = 220
            arCiphers(94).dkCode = 43

            arCiphers(95).codeFrom = "["
            arCiphers(95).codeTo = "["
            arCiphers(95).vkCode = 219
            arCiphers(95).dkCode = 26

            arCiphers(96).codeFrom = "]"
            arCiphers(96).codeTo = "]"
            arCiphers(96).vkCode = 221
            arCiphers(96).dkCode = 27

            arCiphers(97).codeFrom = "="
            arCiphers(97).codeTo = "="
            arCiphers(97).vkCode = 187
            arCiphers(97).dkCode = 13

            arCiphers(98).codeFrom = "`"
            arCiphers(98).codeTo = "`"
            arCiphers(98).vkCode = 192
            arCiphers(98).dkCode = 41
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message & vbCrLf & "mgBdCV" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try


    End Sub

    ''' <summary>
    ''' buildDurationList must run first; otherwise UBound fails, the error is logged and the combo
    ''' stays empty. The first item, "Instantaneous", is selected.
    ''' </summary>
    Public Sub loadDurationCombo(ByRef cbo As ComboBox)
        Try
            cbo.Items.Clear()
            Dim iCount As Int16
            ' Items are added in array order, so combo index i corresponds to arDurationList(i).
            For iCount = 0 To UBound(arDurationList)
                cbo.Items.Add(arDurationList(iCount).description)
            Next
            cbo.SelectedIndex = 0
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message & vbCrLf & "mgLDC" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Sub
    Public Sub buildDurationList()
        Try
            ' Values are in quarter seconds, so value equals seconds times 4: "3 Seconds" is 12
            ' and "1 & 1/4 Second" is 5.
            ReDim arDurationList(19)
            arDurationList(0).description = "Instantaneous"
            arDurationList(0).value = 0

            arDurationList(1).description = "1/4 Second"
            arDurationList(1).value = 1

            arDurationList(2).description = "1/2 Second"
            arDurationList(2).value = 2

            arDurationList(3).description = "3/4 Second"
            arDurationList(3).value = 3

            arDurationList(4).description = "1 Second"
            arDurationList(4).value = 4

            arDurationList(5).description = "1 & 1/4 Second"
            arDurationList(5).value = 5

            arDurationList(6).description = "1 & 1/2 Second"
            arDurationList(6).value = 6

            arDurationList(7).description = "1 & 3/4 Second"
            arDurationList(7).value = 7

            arDurationList(8).description = "2 Seconds"
            arDurationList(8).value = 8

            ' Here the steps change from quarter seconds to whole seconds: 2 Seconds (8) is
            ' followed by 3 Seconds (12).
            arDurationList(9).description = "3 Seconds"
            arDurationList(9).value = 12

            arDurationList(10).description = "4 Seconds"
            arDurationList(10).value = 16

            arDurationList(11).description = "5 Seconds"
            arDurationList(11).value = 20

            arDurationList(12).description = "6 Seconds"
            arDurationList(12).value = 24

            arDurationList(13).description = "7 Seconds"
            arDurationList(13).value = 28

            arDurationList(14).description = "8 Seconds"
            arDurationList(14).value = 32

            arDurationList(15).description = "9 Seconds"
            arDurationList(15).value = 36

            arDurationList(16).description = "10 Seconds"
            arDurationList(16).value = 40

            ' Past 10 seconds the steps widen to 12, 15 and 20 seconds, stored as 48, 60 and 80.
            arDurationList(17).description = "12 Seconds"
            arDurationList(17).value = 48

            arDurationList(18).description = "15 Seconds"
            arDurationList(18).value = 60

            arDurationList(19).description = "20 Seconds"
            arDurationList(19).value = 80

        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message & vbCrLf & "mgBDL" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Sub


    ''' <summary>
    ''' Needs an exact description match. Unknown text returns 0, the same value as "Instantaneous".
    ''' </summary>
    Public Function getDuration(ByRef sComboValue As String) As Int16
        Try


            Dim iCount As Int16

            ' UBound fails when buildDurationList has not run; the error is logged and 0 is
            ' returned.
            For iCount = 0 To UBound(arDurationList)
                If sComboValue = arDurationList(iCount).description Then
                    ' The first entry with the exact description wins, and the loop exits at once.
                    getDuration = arDurationList(iCount).value
                    Exit For

                End If
            Next
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message & vbCrLf & "mgGetD" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Function
    ''' <summary>
    ''' The inverse of getDuration: maps a stored quarter-second count back to the text shown in the
    ''' combo.
    ''' </summary>
    Public Function getDurationReverse(ByRef sDuration As String) As String
        Try
            Dim iCount As Int16

            For iCount = 0 To UBound(arDurationList)
                ' The string is converted to a number for the comparison. For example, "12" gives
                ' "3 Seconds". Values with no entry, such as "9", return Nothing. Non-numeric text
                ' throws, and the error is logged.
                If sDuration = arDurationList(iCount).value Then
                    getDurationReverse = arDurationList(iCount).description
                    Exit For

                End If
            Next
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message & vbCrLf & "mgGetDR" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Function

    ''' <summary>
    ''' Returns the caption of the foreground window as an untyped Object; checkDictation compares
    ''' it with one fixed caption. Errors are logged and give Nothing.
    ''' </summary>
    Private Function getWindowName_Active()
        Try


            Dim hwnd As Integer
            hwnd = GetForegroundWindow

            Dim nRet As Integer
            Dim sCaption As String
            Dim sCaption1 As Integer

            ' The length is in characters. The buffer is filled with spaces so that the unmanaged
            ' call has room to write the caption.
            sCaption1 = GetWindowTextLength(hwnd)
            ' One extra character leaves room for the terminating null that GetWindowText writes.
            sCaption = Space(sCaption1 + 1)
            ' nRet is the number of characters copied, not counting the terminating null, so Left
            ' trims the buffer to exactly the caption.
            nRet = GetWindowText(hwnd, sCaption, sCaption1 + 1)


            ' An untitled window or a failed call returns Nothing instead of an empty string.
            If nRet > 0 Then getWindowName_Active = Microsoft.VisualBasic.Left(sCaption, nRet)


        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message & vbCrLf & "mgGetWN_A" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try

    End Function

    ''' <summary>
    ''' The parameter is ByRef, but callers pass DxCode(...) results, which Visual Basic passes
    ''' through a temporary, so nothing flows back to them.
    ''' </summary>
    Public Sub dx_up(ByRef dx_code As Short)
        Try

            ' Codes -1 and -2 are the table entries for the left and right mouse buttons and send
            ' button events instead of keys. All other values, including 0, go to the keyboard.
            If (dx_code = -1) Or (dx_code = -2) Then
                If dx_code = -1 Then Call cKS.classMouseSynthesize.mouseLeftUp()
                If dx_code = -2 Then Call cKS.classMouseSynthesize.mouseRightUp()
            Else
                Call cKS.classKeyUp.keyUp(dx_code)
            End If
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message & vbCrLf & "mgDU" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Sub

    Public Sub dx_down(ByRef dx_code As Short)
        Try

            ' Must mirror dx_up. Each -1 or -2 press needs the matching release, or the mouse
            ' button stays down.
            If (dx_code = -1) Or (dx_code = -2) Then
                If dx_code = -1 Then Call cKS.classMouseSynthesize.mouseLeftDown()
                If dx_code = -2 Then Call cKS.classMouseSynthesize.mouseRightDown()
            Else
                Call cKS.classKeyDown.keyDown(dx_code)
            End If
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message & vbCrLf & "mgDD" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Sub



    ''' <summary>
    ''' Acts on the basic commands that reSynchCustomDefaultCommands lists (rule x1 of the grammar)
    ''' and returns True when the phrase was one of them. The mute, activate and tab phrases of
    ''' that list are handled by the caller.
    ''' </summary>
    Public Function checkBasicCommands(ByVal result As String) As Boolean
        Try
            ' The phrase is lower-cased, so mixed-case list names such as "Refresh Browser" still
            ' match their lower-case cases here.
            Select Case LCase(result)
                Case "click"
                    Mouse.ButtonClick(gMouseClick)
                Case "double click"
                    Mouse.ButtonDblClick(gMouseClick)
                Case "context menu"
                    ' As in checkDictation: the button that is not the configured click button.
                    If gMouseClick = 1 Then
                        Mouse.ButtonClick(2)
                    ElseIf gMouseClick = 2 Then
                        Mouse.ButtonClick(1)
                    End If
                Case "copy this"
                    pressKeys("vk_control", "c")
                Case "paste here"
                    pressKeys("vk_control", "v")
                Case "cut this"
                    pressKeys("vk_control", "x")
                Case "start menu"
                    pressKeys("vk_windows")
                Case "close"
                    pressKeys("vk_alt", "vk_f4")
                Case "tab next"
                    pressKeys("vk_tab")
                Case "tab previous"
                    pressKeys("vk_shift", "vk_tab")
                Case "go scroll up"
                    pressKeys("vk_pageup")
                Case "go scroll down"
                    pressKeys("vk_pagedown")
                Case "go next program"
                    pressKeys("vk_alt", "vk_tab")
                Case "go to my desktop"
                    pressKeys("vk_windows", "d")
                Case "refresh browser"
                    pressKeys("vk_f5")
                Case "browse back"
                    pressKeys("vk_alt", "vk_left")
                Case "go calculator"
                    ' The launcher cases pass a program, folder or control-panel file to
                    ' ShellExecuteURL, with no verb or parameters and 1 as the last argument.
                    ShellExecuteURL(0, Nothing, "calc.exe", Nothing, Nothing, 1)
                Case "go media player"
                    ShellExecuteURL(0, Nothing, "wmplayer.exe", Nothing, Nothing, 1)
                Case "go windows explorer"
                    ShellExecuteURL(0, Nothing, "explorer.exe", Nothing, Nothing, 1)
                Case "go control panel"
                    ShellExecuteURL(0, Nothing, "control.exe", Nothing, Nothing, 1)
                Case "go screen display"
                    ShellExecuteURL(0, Nothing, "desk.cpl", Nothing, Nothing, 1)
                Case "go to my documents"
                    ShellExecuteURL(0, Nothing, GetSpecialFolderLocation(Environment.SpecialFolder.Personal), Nothing, Nothing, 1)
                Case "get help"
                    Mouse.mnuMenuHelp_Click()
                Case "get webcam"
                    ShellExecuteURL(0, Nothing, Mouse.sChatClient, Nothing, Nothing, 1)
                Case "conceal tasty (daltavo)"
                    Mouse.Hide()
                Case "display tasty (daltavo)"
                    Mouse.Show()
                Case "quit tasty (daltavo)"
                    ' Closing the main window ends the program, so the feedback comes first.
                    Mouse.giveFeedback_Renamed((result))
                    Mouse.mnuSysTrayClose_Click(Nothing, Nothing)
                Case Else
                    ' Any other phrase returns False at once, with no counting and no feedback.
                    Exit Function
            End Select

            ' Every matched case reaches these lines, so quit gives its feedback a second time if
            ' the close handler returns.
            Call AddToCounter()
            Mouse.giveFeedback_Renamed((result))
            checkBasicCommands = True
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message & vbCrLf & "mgCBC" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Function

    ''' <summary>
    ''' Presses the keys in order and releases them in reverse, so "vk_control", "c" is control+c
    ''' as checkDictation types it.
    ''' </summary>
    Private Sub pressKeys(ByVal ParamArray sKeys() As String)
        Dim i As Integer
        ' An empty ParamArray has UBound -1, so neither loop runs and no key is sent.
        For i = 0 To UBound(sKeys)
            Call dx_down(DxCode(sKeys(i)))
            ' Messages are pumped after every press and release, unlike the chord loop in
            ' checkCustomProfile, which sends its events back to back.
            Application.DoEvents()
        Next
        For i = UBound(sKeys) To 0 Step -1
            Call dx_up(DxCode(sKeys(i)))
            Application.DoEvents()
        Next
    End Sub
End Module
