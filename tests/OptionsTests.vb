''' <summary>
''' The Options tab: voice commands of tabs on and off with their conflicts and order, start with the
''' computer, the chat client, the social log-ins and the audio options.
''' </summary>
Public Class OptionsTests
    <Fact>
    Public Sub TurnedOffTabsAreHiddenAndTheirPhrasesUnheardUntilTurnedOnAgain()
        TestProgram.Start()
        Dim oShown As TabPage = OnUi(Function() MainWindow.TabStrip1.SelectedTab)
        SetTabs(False)
        Assert.Equal({"Basic", "Custom", "Gaming", "Options", "API"}.OrderBy(Function(s) s), OnUi(Function() TabTexts()))
        Assert.Equal("False", OnUi(Function() Utilities.readINI("Talladega", "sovereign", "x", 300)))
        Assert.DoesNotContain("facebook.com", WinApiLines(Sub() Say("go facebook home")))
        Assert.DoesNotContain("weather", WinApiLines(Sub() Say("go weather")))
        SetTabs(True)
        Assert.Contains("Social", OnUi(Function() TabTexts()))
        Assert.Equal(12, OnUi(Function() TabTexts().Count))
        Assert.Contains("weather.gov", WinApiLines(Sub() Say("go weather")))
        Assert.Contains("facebook.com/home.php", WinApiLines(Sub() Say("go facebook home")))
        OnUi(Sub() MainWindow.TabStrip1.SelectedTab = oShown)
        Assert.Empty(TestProgram.Errors)
    End Sub

    <Fact>
    Public Sub ABuiltInCommandThatAUserCommandAlsoUsesIsListedWithItsTabAndPrinted()
        TestProgram.Start()
        Dim oProfile As New cGameProfile With {.displayName = "i1213 conflict", .startCommand = "go facebook home"}
        OnUi(Sub()
                 lGameProfiles.Add(oProfile)
                 Forms.frmTabOptionsControl.Show()
                 Forms.frmTabOptionsControl.cmdConflicts.PerformClick()
             End Sub)
        Assert.Equal({"go facebook home | Social"}, OnUi(Function() Forms.frmOptionsTabConflicts.lvwConflicts.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & " | " & i.SubItems(1).Text).ToArray()))
        Assert.Contains("_tabconflicts.txt", WinApiLines(Sub() OnUi(Sub() Forms.frmOptionsTabConflicts.cmdPrint.PerformClick())))
        Assert.Contains("go facebook home", File.ReadAllText(OnUi(Function() dataFilesLoc) & "\_tabconflicts.txt"))
        OnUi(Sub()
                 lGameProfiles.Remove(oProfile)
                 Forms.frmOptionsTabConflicts.Close()
                 Forms.frmTabOptionsControl.Close()
             End Sub)
        Assert.Empty(TestProgram.Errors)
    End Sub

    <Fact>
    Public Sub AChatClientChosenFromTheListIsShownAndStoredForTheNextStart()
        TestProgram.Start()
        Dim sName As String = OnUi(Function() Utilities.readINI("Webcam", "WebcamName", "abc", 50))
        Dim sPath As String = OnUi(Function() Utilities.readINI("Webcam", "Webcam", "abc", 150))
        Dim sLabel As String = OnUi(Function() MainWindow.lblWebcamSelected.Text)
        OnUi(Sub() MainWindow.cboChatList.SelectedIndex = MainWindow.cboChatList.Items.IndexOf("Trillian"))
        Assert.Equal("Opens the program: Trillian", OnUi(Function() MainWindow.lblWebcamSelected.Text))
        Assert.Equal("Trillian", OnUi(Function() Utilities.readINI("Webcam", "WebcamName", "abc", 50)))
        Assert.EndsWith("Trillian.lnk", OnUi(Function() Utilities.readINI("Webcam", "Webcam", "abc", 150)))
        ' A program found with cmdAddChat is no list entry: the list leaves it alone.
        OnUi(Sub() MainWindow.cboChatList.Text = "/opt/i1213/chat")
        Assert.Equal("Trillian", OnUi(Function() Utilities.readINI("Webcam", "WebcamName", "abc", 50)))
        OnUi(Sub()
                 Utilities.writeINI("Webcam", "WebcamName", sName)
                 Utilities.writeINI("Webcam", "Webcam", sPath)
                 MainWindow.lblWebcamSelected.Text = sLabel
             End Sub)
        Assert.Empty(TestProgram.Errors)
    End Sub

    <Fact>
    Public Sub ASocialPhraseOpensTheSignInPageWithTheSavedLogInAndAsksForAMissingOne()
        TestProgram.Start()
        OnUi(Sub()
                 ProfileTests.ClickWhenShown(Function() Forms.frmPopupTimedAndTerminate.cmdOK)
                 MainWindow.rc.Hear("login to facebook")
             End Sub)
        Assert.Equal("Cannot log onto Facebook", OnUi(Function() Forms.frmPopupTimedAndTerminate.Label3.Text))
        Assert.True(OnUi(Function() Forms.frmSocialSetup.Visible))
        OnUi(Sub()
                 Forms.frmSocialSetup.txtFacebookUser.Text = "i1213@example.org"
                 Forms.frmSocialSetup.txtFacebookPassword.Text = "pw-i1213"
                 Forms.frmSocialSetup.cmdSave.PerformClick()
             End Sub)
        Assert.True(OnUi(Function() MainWindow.Visible))
        Assert.Contains("login to facebook", OnUi(Function() MainWindow.lstViewLogin.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()))
        Assert.True(OnUi(Function() MainWindow.lstViewLogin.Enabled))
        Assert.Contains("facebook.html", WinApiLines(Sub() Say("login to facebook")))
        Dim sPage As String = File.ReadAllText(OnUi(Function() dataFilesLoc) & "\facebook.html")
        Assert.Contains("value=""i1213@example.org""", sPage)
        Assert.Contains("value=""pw-i1213""", sPage)
        OnUi(Sub()
                 Utilities.writeINI("Flatrock", "a", "x")
                 Utilities.writeINI("Flatrock", "b", "x")
                 Utilities.writeINI("Flatrock", "l", "")
             End Sub)
        Assert.Empty(TestProgram.Errors)
    End Sub

    <Fact>
    Public Sub ACustomSoundWithoutAChosenFileIsNotSaved()
        TestProgram.Start()
        Dim sIntro As String = OnUi(Function() Utilities.readINI("Auglaize", "intellect", "x", 10))
        OnUi(Sub()
                 Forms.frmOptionsAudio.Show()
                 Forms.frmOptionsAudio.optIntroCustom.Checked = True
                 ProfileTests.ClickWhenShown(Function() Forms.frmPopupTimedAndTerminate.cmdOK)
                 Forms.frmOptionsAudio.btnSave.PerformClick()
             End Sub)
        Assert.Equal("No custom WAV file was selected for Intro", OnUi(Function() Forms.frmPopupTimedAndTerminate.Label1.Text))
        Assert.Equal(sIntro, OnUi(Function() Utilities.readINI("Auglaize", "intellect", "x", 10)))
        OnUi(Sub() Forms.frmOptionsAudio.btnCancel.PerformClick())
        Assert.Empty(TestProgram.Errors)
    End Sub

    <Fact>
    Public Sub TheTabsKeepTheirOrderAfterTwoAreTurnedOffAndOn()
        TestProgram.Start()
        Dim lOrder As List(Of String) = OnUi(Function() MainWindow.TabStrip1.TabPages.Cast(Of TabPage).Select(Function(t) t.Text).ToList())
        For Each bOn As Boolean In {False, True}
            OnUi(Sub()
                     Forms.frmTabOptionsControl.Show()
                     Forms.frmTabOptionsControl.ckPlaces.Checked = bOn
                     Forms.frmTabOptionsControl.ckMusic.Checked = bOn
                     Forms.frmTabOptionsControl.cmdOK.PerformClick()
                 End Sub)
        Next
        Assert.Equal(lOrder, OnUi(Function() MainWindow.TabStrip1.TabPages.Cast(Of TabPage).Select(Function(t) t.Text).ToList()))
        Assert.Empty(TestProgram.Errors)
    End Sub

    <Fact>
    Public Sub StartWithTheComputerPutsTheShortcutInTheStartupFolderAndTheNextStartShowsTheBoxTicked()
        TestProgram.Start()
        Dim sShortcut As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "/Microsoft/Windows/Start Menu/Programs/Startup/daltavo.lnk"
        OnUi(Sub() Raise(MainWindow.ckAutoStart, "OnClick"))
        Assert.True(File.Exists(sShortcut))
        ' The next start: the main window's Load ticks the box from the shortcut (the chat list it
        ' fills is emptied first).
        OnUi(Sub()
                 MainWindow.cboChatList.Items.Clear()
                 GetType(daltavo.Mouse).GetMethod("Mouse_Load", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(MainWindow, {MainWindow, EventArgs.Empty})
             End Sub)
        Assert.Equal(CheckState.Checked, OnUi(Function() MainWindow.ckAutoStart.CheckState))
        OnUi(Sub() Raise(MainWindow.ckAutoStart, "OnClick"))
        Assert.False(File.Exists(sShortcut))
        Assert.Empty(TestProgram.Errors)
    End Sub

    ' Every tab but Basic on or off, through the form and its Save button.
    Private Shared Sub SetTabs(ByVal bOn As Boolean)
        OnUi(Sub()
                 Forms.frmTabOptionsControl.Show()
                 For Each oCheck As CheckBox In Forms.frmTabOptionsControl.Controls.OfType(Of CheckBox)()
                     If oCheck.Name <> "ckBasic" Then oCheck.Checked = bOn
                 Next
                 Forms.frmTabOptionsControl.cmdOK.PerformClick()
             End Sub)
    End Sub

    Private Shared Function TabTexts() As List(Of String)
        Return MainWindow.TabStrip1.TabPages.Cast(Of TabPage).Select(Function(t) t.Text).OrderBy(Function(s) s).ToList()
    End Function
End Class
