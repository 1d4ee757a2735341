' Handles a two-step voice flow for placing a call. checkJajah is given recognized text. The
' trigger phrase loads account details from the INI file, turns the command grammar off and
' dictation on, and sets bJajah to "Call". The next dictated result is cleaned into digits and
' passed to jajahCall, after which the grammar is restored and bJajah is cleared. The module-level
' fields carry the account details and this dialog state from one call to the next.
Option Explicit On
Option Strict On


Module modJajah
    Private Declare Function Beep_Renamed Lib "kernel32" (ByVal dwFreq As Integer, ByVal dwDuration As Integer) As Integer
    ''' <summary>
    ''' Dialog state shared across checkJajah calls: "Call" means the next result is read as the
    ''' number to dial.
    ''' </summary>
    Public bJajah As String
    Public bJajahSWF As Boolean
    Public iTimerCycles As Short
    Private sUser As String
    Private sPassword As String
    Public bReturnToCall As Boolean
    Private sFromNumber As Object
    Private sToNumber As String

    Function JasonJajahDemo(ByRef result As String) As Boolean
    End Function

    Function checkJajah(ByRef result As String) As Boolean

        Dim jajaherror As Boolean
        Dim ReturnCode As Short
        Dim strTemp As String

        ' A negative Err.Number raises error 5 to the caller, a value of 1 falls through to the
        ' logging block below, and any other value runs the voice flow.
        Select Case Err.Number
            Case Is < 0
                Err.Raise(5)

            Case 1

            Case Else 'not an error - keep processing
                If Trim(result) = "call jaw jaw from home" Then
                    sUser = readINI("modJ", "u", "abc", 100)
                    sPassword = readINI("modJ", "p", "abc", 100)
                    sFromNumber = readINI("modJ", "h", "abc", 100)
                    ' "abc" is the default passed to readINI, so if either value still equals it,
                    ' the user is sent to setup instead of dialing.
                    If sUser = "abc" Or sPassword = "abc" Then
                        jajaherror = setupJajah(result)
                        Exit Function
                    End If

                    ' call jaw jaw from home
                    Mouse.Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSInactive)
                    Mouse.MakeBeep(500, 200)

                    System.Windows.Forms.Application.DoEvents()

                    Mouse.Grammar.DictationSetState(SpeechLib.SpeechRuleState.SGDSActive)

                    bJajah = "Call"

                ElseIf bJajah = "Call" Then
                    result = LCase(result)
                    strTemp = cleanString(result)
                    ' For example "(12) 34-56" becomes "123456", which is numeric; words or stray
                    ' letters fail this test.
                    If IsNumeric(strTemp) Then
                        sToNumber = strTemp

                        Mouse.Grammar.DictationSetState(SpeechLib.SpeechRuleState.SGDSInactive)
                        Mouse.Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSActive)

                        Mouse.muteUnmute(-1)
                        checkJajah = jajahCall(result, CStr(sFromNumber), sToNumber)

                        bJajah = ""
                    Else
                        Mouse.muteUnmute(1)

                        ReturnCode = openCustomMsgbox("Unable To Remove A Command", "ok", "I couldn't understand you and couldn't place your call. Please try again.", CStr(True), False)
                    End If

                End If

                Exit Function
        End Select

        With Err
            Dim strerr As String
            strerr = .Description
            debuglist(strerr)

            .Description = strerr
        End With

    End Function

    Private Function jajahCall(ByVal result As String, ByVal fromNumber As String, ByVal toNumber As String) As Boolean

    End Function

    Private Function parseSynonym(ByRef sWord As String) As String
        parseSynonym = ""
        Select Case LCase(sWord)
            Case "work", "office"
                parseSynonym = "w"
            Case "home", "house"
                parseSynonym = "h"
            Case "cell", "mobile"
                parseSynonym = "m"
        End Select
    End Function

    Private Function cleanString(ByVal sinput As String) As String

        sinput = Replace(sinput, "(", "")
        sinput = Replace(sinput, ")", "")
        sinput = Replace(sinput, "-", "")
        sinput = Replace(sinput, " ", "")

        cleanString = sinput
    End Function

    Private Function setupJajah(ByRef result As String) As Boolean

    End Function
End Module
