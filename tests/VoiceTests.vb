Imports System.Threading
''' <summary>
''' Voice: web commands, searches, local searches, the microphone, tab phrases; the message boxes
''' these paths use; printing the voice-command list.
''' </summary>
Public Class VoiceTests
    ' Clicks a button of the modal box the step opens, from inside the box's own message loop.
    Private Shared Sub AnswerDialog(ByVal oClick As Action)
        Dim oTimer As New System.Windows.Forms.Timer With {.Interval = 300}
        AddHandler oTimer.Tick, Sub()
                                    oTimer.Stop()
                                    oClick()
                                End Sub
        oTimer.Start()
    End Sub

    <Fact>
    Public Sub AWebPhraseOpensItsUrlAndShowsWhatWasHeard()
        Assert.DoesNotContain("ShellExecute", WinApiLines(Sub() Say("blah blah")))
        Assert.Contains("ShellExecute:  https://www.weather.gov/", WinApiLines(Sub() Say("go weather")))
        Assert.Equal("I Heard: go weather", OnUi(Function() MainWindow.lblFeedback.Text))
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub ASearchTakesTheNextPhraseAsItsTermAndThenListensForCommandsAgain()
        Say("search google")
        Assert.Contains("https://www.google.com/search?q=cheap+flights+paris", WinApiLines(Sub() Say("cheap flights paris")))
        Assert.DoesNotContain("ShellExecute", WinApiLines(Sub() Say("cheap flights paris")))
        ' A recognized phrase last: three unrecognized ones in a row, across tests, bring up the quality alert.
        Say("go basic tab")
    End Sub

    <Fact>
    Public Sub ASpellSearchJoinsTheSpelledLetters()
        Say("spellsearch google")
        Assert.Contains("https://www.google.com/search?q=dog ", WinApiLines(Sub() Say("d o g")))
    End Sub

    <Fact>
    Public Sub ALocalSearchUsesTheLocationSavedInItsSettings()
        Dim sOld As String = OnUi(Function() readINI("Lobuteha", "location", "abc", 150))
        OnUi(Sub()
                 Forms.frmLocalSearchSettings.Show()
                 Forms.frmLocalSearchSettings.txtLocation.Text = "Columbus OH"
                 Forms.frmLocalSearchSettings.cmdSave.PerformClick()
             End Sub)
        Assert.Equal("Current Location: Columbus OH", OnUi(Function() MainWindow.lblLocation.Text))
        Say("search local")
        Assert.Contains("find_desc=pizza&find_loc=Columbus OH", WinApiLines(Sub() Say("pizza")))
        OnUi(Sub() writeINI("Lobuteha", "location", sOld))
    End Sub

    <Fact>
    Public Sub ALocalSearchWithoutALocationShowsTheSettingsAndListensForCommandsAgain()
        Dim sOld As String = OnUi(Function() readINI("Lobuteha", "location", "abc", 150))
        OnUi(Sub()
                 Forms.frmLocalSearchSettings.Show()
                 Forms.frmLocalSearchSettings.txtLocation.Text = ""
                 Forms.frmLocalSearchSettings.cmdSave.PerformClick()
             End Sub)
        Assert.Equal("x", OnUi(Function() readINI("Lobuteha", "location", "abc", 150)))
        Say("search local")
        Dim sLines As String = WinApiLines(Sub() OnUi(Sub()
                                                          AnswerDialog(Sub() Forms.frmPopupTimedAndTerminate.cmdOK.PerformClick())
                                                          MainWindow.rc.Hear("pizza")
                                                      End Sub))
        Assert.DoesNotContain("ShellExecute", sLines)
        Assert.True(OnUi(Function() Forms.frmLocalSearchSettings.Visible And Not MainWindow.Visible))
        OnUi(Sub() Forms.frmLocalSearchSettings.cmdCancel.PerformClick())
        Assert.True(OnUi(Function() MainWindow.Visible))
        Dim bFalse As Boolean = False
        Dim oHandler As SpeechLib.SpInProcRecoContext.FalseRecognitionEventHandler = Sub(a, b, c) bFalse = True
        OnUi(Sub() AddHandler MainWindow.rc.FalseRecognition, oHandler)
        Say("pizza")
        OnUi(Sub() RemoveHandler MainWindow.rc.FalseRecognition, oHandler)
        Assert.True(bFalse)
        ' A recognized phrase last: three unrecognized ones in a row, across tests, bring up the quality alert.
        Say("go basic tab")
        OnUi(Sub() writeINI("Lobuteha", "location", sOld))
    End Sub

    <Fact>
    Public Sub WhileMutedWebPhrasesGoUnheard()
        Say("mute computer microphone")
        Assert.DoesNotContain("ShellExecute", WinApiLines(Sub() Say("go weather")))
        Say("activate computer microphone")
        Assert.Contains("https://www.weather.gov/", WinApiLines(Sub() Say("go weather")))
    End Sub

    <Fact>
    Public Sub TheTrayItemTogglesTheMicrophoneButNotWhileAProfileGrammarIsLoaded()
        OnUi(Sub() MainWindow.mnuMuteDaltavo.PerformClick())
        Assert.Equal("\en_CLICK_mute.XML", OnUi(Function() If(gMute, MainWindow.sCurrentlyLoadedGrammar, "")))
        OnUi(Sub() MainWindow.mnuMuteDaltavo.PerformClick())
        Assert.Equal(sGrammarFile, OnUi(Function() If(gMute, "", MainWindow.sCurrentlyLoadedGrammar)))
        OnUi(Sub()
                 MainWindow.sCurrentlyLoadedGrammar = "\game.cpg"
                 AnswerDialog(Sub() Forms.frmPopupTimedAndTerminate.cmdOK.PerformClick())
                 MainWindow.mnuMuteDaltavo.PerformClick()
                 MainWindow.sCurrentlyLoadedGrammar = sGrammarFile
             End Sub)
        Assert.False(OnUi(Function() gMute))
    End Sub

    <Fact>
    Public Sub GoTabPhrasesSwitchToTabsThatAreOn()
        Say("go stuff tab")
        Assert.Equal("Stuff", OnUi(Function() MainWindow.TabStrip1.SelectedTab.Text))
        OnUi(Sub() cUsingTabs.fun = False)
        Say("go fun tab")
        OnUi(Sub() cUsingTabs.fun = True)
        Assert.Equal("Stuff", OnUi(Function() MainWindow.TabStrip1.SelectedTab.Text))
        Say("go basic tab")
        Assert.Equal("Basic", OnUi(Function() MainWindow.TabStrip1.SelectedTab.Text))
    End Sub

    <Fact>
    Public Sub AModalMessageBoxReturnsTheButtonPressed()
        Assert.Equal(6S, OnUi(Function()
                                  AnswerDialog(Sub() Forms.frmPopupButton.cmdYes.PerformClick())
                                  Return openCustomMsgbox("Question", "yesno", "Go on?", "", True)
                              End Function))
        Assert.Equal(1S, OnUi(Function()
                                  AnswerDialog(Sub() Forms.frmPopupButton.cmdOK.PerformClick())
                                  Return openCustomMsgbox("Note", "ok", "Done.", "", True)
                              End Function))
        Assert.Equal(0S, OnUi(Function() openCustomMsgbox("Note", "ok", "Saved.", "", False)))
        Assert.True(OnUi(Function() Forms.frmPopupButton.Visible))
        OnUi(Sub() Forms.frmPopupButton.cmdOK.PerformClick())
    End Sub

    <Fact>
    Public Sub ATimedDialogShowsItsTextAndClosesItself()
        OnUi(Sub() callTimedDialog("Title", "Body", 300, False))
        Assert.Equal("Title|Body", OnUi(Function() Forms.frmPopupTimedAndTerminate.Label3.Text & "|" & Forms.frmPopupTimedAndTerminate.Label1.Text))
        Thread.Sleep(1000)
        Assert.False(OnUi(Function() Application.OpenForms.OfType(Of frmPopupTimedAndTerminate).Any()))
    End Sub

    <Fact>
    Public Sub TheErrorBoxLinkOpensItsAction()
        OnUi(Sub() OpenErrorMsgboxButton("Problem", "ok", "Something failed.", "Read more", "http://127.0.0.1/help"))
        Dim sLines As String = WinApiLines(Sub() OnUi(Sub() GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Forms.frmPopupButtonLink.LinkLabel, {New LinkLabelLinkClickedEventArgs(Nothing)})))
        Assert.Contains("ShellExecute:  http://127.0.0.1/help", sLines)
        OnUi(Sub() Forms.frmPopupButtonLink.cmdOK.PerformClick())
    End Sub

    <Fact>
    Public Sub PrintCommandsWritesThePagesAndOpensThem()
        Dim sLines As String = WinApiLines(Sub() OnUi(Sub() MainWindow.cmdPrint.PerformClick()))
        Assert.Contains("vc_basic.html", sLines)
        Assert.Contains("<td>go weather</td>", File.ReadAllText(dataFilesLoc & "\vc_web.html"))
        Assert.Contains("<td>spellsearch google</td>", File.ReadAllText(dataFilesLoc & "\vc_search.html"))
        Assert.Empty(Errors)
    End Sub
End Class
