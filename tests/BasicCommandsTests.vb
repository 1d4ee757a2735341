''' <summary>
''' Basic commands (gaming.checkBasicCommands, grammar rule x1) and Jot-A-Note dictation
''' (gaming.checkDictation, rule x2), heard as the recognizer hears them. The keyboard and mouse are
''' the lines the cKS stand-in prints on standard error.
''' </summary>
Public Class BasicCommandsTests

    ''' <summary>The cKS lines printed while the step runs on the UI thread.</summary>
    Private Function Capture(ByVal oStep As Action) As String()
        TestProgram.Start()
        Return OnUi(Function()
                        Dim oError As TextWriter = Console.Error
                        Dim oOut As New StringWriter()
                        Console.SetError(oOut)
                        Try
                            oStep()
                        Finally
                            Console.SetError(oError)
                        End Try
                        Return oOut.ToString().Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries).Where(Function(s) s.StartsWith("cKS: ")).ToArray()
                    End Function)
    End Function

    Private Function Heard(ByVal ParamArray sPhrases() As String) As String()
        Return Capture(Sub() Array.ForEach(sPhrases, Sub(s) MainWindow.rc.Hear(s)))
    End Function

    ''' <summary>The keys pressed, by name: "cKS: key down 0x23 H" gives "H".</summary>
    Private Function Typed(ByVal ParamArray sPhrases() As String) As String
        Return String.Join(" ", Heard(sPhrases).Where(Function(s) s.StartsWith("cKS: key down ")).Select(Function(s) Mid(s, 20)))
    End Function

    <Fact>
    Public Sub ClickDoubleClickAndKeyCommandsReachTheMouseAndKeyboard()
        Assert.Equal({"cKS: mouse left down", "cKS: mouse left up"}, Heard("click"))
        Assert.Equal({"cKS: mouse left down", "cKS: mouse left up", "cKS: mouse left down", "cKS: mouse left up"}, Heard("double click"))
        Assert.Equal({"cKS: key down 0x1D Ctrl", "cKS: key down 0x2E C", "cKS: key up 0x2E C", "cKS: key up 0x1D Ctrl"}, Heard("copy this"))
        ' The grammar spells this one with capitals.
        Assert.Equal("Alt Left", Typed("Browse Back"))
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub AProgramCommandOpensTheProgram()
        Assert.Contains("ShellExecute:  calc.exe", WinApiLines(Sub() Say("go calculator")))
    End Sub

    <Fact>
    Public Sub GetWebcamOpensTheChosenChatProgramAndNothingWhenNoneIsChosen()
        TestProgram.Start()
        Dim sChosen As String = OnUi(Function() MainWindow.sChatClient)
        Try
            OnUi(Sub() MainWindow.sChatClient = "/opt/i21/chat")
            Assert.Contains("ShellExecute:  /opt/i21/chat", WinApiLines(Sub() Say("get webcam")))
            ' "No webcam or chat program is selected"
            OnUi(Sub() MainWindow.sChatClient = Nothing)
            Say("get webcam")
        Finally
            OnUi(Sub() MainWindow.sChatClient = sChosen)
        End Try
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub ALeftHandedMouseIsKeptForTheNextStart()
        Dim sKept As String = Environment.GetEnvironmentVariable("HOME") & "/.winapi-standin-swapped"
        Dim oTab As TabPage = OnUi(Function() MainWindow.TabStrip1.SelectedTab)
        Say("go options tab")
        Capture(Sub() MainWindow.btnApplyNewSetting.PerformClick())
        Try
            Assert.True(File.Exists(sKept))
            ' The next start sets the click button from the buttons the system keeps.
            OnUi(Sub()
                     gMouseClick = 0
                     Utilities.SetApplyChangeButton()
                 End Sub)
            Assert.Equal({"cKS: mouse right down", "cKS: mouse right up"}, Heard("click"))
        Finally
            OnUi(Sub()
                     MainWindow.btnApplyNewSetting.PerformClick()
                     MainWindow.TabStrip1.SelectedTab = oTab
                 End Sub)
        End Try
        Assert.False(File.Exists(sKept))
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub ContextMenuClicksTheOtherButtonAndOtherPhrasesAreLeftToTheCaller()
        Assert.Equal({"cKS: mouse right down", "cKS: mouse right up"}, Heard("context menu"))
        Dim iOld As Integer = OnUi(Function() gMouseClick)
        OnUi(Sub() gMouseClick = 2)
        Try
            Assert.Equal({"cKS: mouse left down", "cKS: mouse left up"}, Heard("context menu"))
        Finally
            OnUi(Sub() gMouseClick = iOld)
        End Try
        ' Tab switching comes after checkBasicCommands in the caller.
        Dim bHandled As Boolean
        Assert.Empty(Capture(Sub() bHandled = gaming.checkBasicCommands("go nowhere") Or gaming.checkBasicCommands("go basic tab")))
        Assert.False(bHandled)
    End Sub

    <Fact>
    Public Sub ADictatedSentenceIsTypedAsKeysUntilStopDictating()
        Try
            Assert.Equal("Shift H E L L O Space W O R L D Space", Typed("begin dictating", "hello world"))
        Finally
            Say("stop dictating")
        End Try
        ' Command rules are back: this is a basic command again, not text.
        Assert.Equal("Tab", Typed("tab next"))
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub ControlPhrasesAndPunctuationShapeWhatIsTyped()
        Try
            Say("begin dictating")
            ' The space before "?" is taken back, not the letter before it.
            Assert.StartsWith("Shift I S Space I T Shift /", Typed("is it?"))
            Assert.Equal("Shift T H E N Space", Typed("then"))
            Assert.Equal("Backspace . Space Space", Typed("new sentence"))
            Assert.Equal("Shift O K Space", Typed("ok"))
            Assert.Equal("M O R E Space", Typed("more"))
            Assert.Equal("Backspace Backspace Backspace Backspace Backspace", Typed("delete last fragment"))
            Assert.Equal("Enter Enter", Typed("paragraph"))
        Finally
            Say("stop dictating")
        End Try
    End Sub

    <Fact>
    Public Sub SpokenPunctuationWordsAreTypedAsTheirMarks()
        Try
            Say("begin dictating")
            Assert.Equal("Shift W E L L , Space W E Space M E T . Space", Typed("well comma we met period"))
        Finally
            Say("stop dictating")
        End Try
    End Sub
End Class
