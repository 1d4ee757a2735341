''' <summary>
''' Gaming profiles: create, edit their commands, print, start by voice and play their keys through
''' the cKS stand-in, delete.
''' </summary>
Public Class GamingTests
    Private Const Name As String = "GamingTestProfile"
    Private Const StartPhrase As String = "start gaming test"
    Private Const StopPhrase As String = "stop gaming test"

    <Fact>
    Public Sub CreateListsTheProfileAndDeleteRemovesItFromTheListTheGrammarAndItsFiles()
        Try
            CreateProfile()
            Assert.Contains(Name, OnUi(Function() MainWindow.lboxGamingProfiles.Items.Cast(Of String).ToList()))
            ' A downloaded profile's conflict check reads the main grammar's P phrases.
            Assert.Contains(StartPhrase, Phrases(dataFilesLoc & sGrammarFile, "P"))
            Assert.Contains(StopPhrase, Phrases(DataFile(Name & ".xml"), "p"))
            ' With no profile listed, the main window's Print Profile prints nothing. A profile
            ' without a name, listed first, leaves each row on its own profile.
            Dim sProfiles As String = File.ReadAllText(DataFile("profiles.xml"))
            Try
                File.WriteAllText(DataFile("profiles.xml"), "<profiles></profiles>")
                OnUi(Sub()
                         gaming.loadGamingProfiles()
                         Raise(MainWindow.btnPrintProfile, "OnClick")
                     End Sub)
                File.WriteAllText(DataFile("profiles.xml"), sProfiles.Replace("</profiles>", "<profile cpg=""" & Name & ".xml"" cpc=""" & Name & "_commands.xml"" sc=""start nameless"" d="""">start nameless</profile></profiles>"))
                OnUi(Sub()
                         gaming.loadGamingProfiles()
                         MainWindow.lboxGamingProfiles.SelectedItem = Name
                     End Sub)
                Assert.StartsWith("Say '" & StartPhrase & " '", OnUi(Function() MainWindow.lblProfileTrigger.Text))
                OnUi(Sub()
                         Dim iTab As Integer = MainWindow.TabStrip1.SelectedIndex
                         MainWindow.mnuMoreGameProfiles.PerformClick()
                         Forms.frmImportExportProfile.lboxGamingProfiles.SelectedItem = Name.ToLower
                         Assert.Equal(StartPhrase, lGameProfiles(Forms.frmImportExportProfile.lboxGamingProfiles.SelectedIndex).startCommand)
                         Forms.frmImportExportProfile.Close()
                         MainWindow.TabStrip1.SelectedIndex = iTab
                     End Sub)
            Finally
                File.WriteAllText(DataFile("profiles.xml"), sProfiles)
                OnUi(Sub() gaming.loadGamingProfiles())
            End Try
            DeleteProfile()
            Assert.DoesNotContain(Name, OnUi(Function() MainWindow.lboxGamingProfiles.Items.Cast(Of String).ToList()))
            Assert.DoesNotContain(StartPhrase, Phrases(dataFilesLoc & sGrammarFile, "P"))
            Assert.False(File.Exists(DataFile(Name & "_commands.xml")))
            Assert.Empty(Errors)
        Finally
            DeleteProfile()
        End Try
    End Sub

    <Fact>
    Public Sub SavedCommandsArePrintedAndPlayTheirKeysInOrderWhenTheProfileIsStartedByVoice()
        Try
            CreateProfile()
            SaveSingleKey("jump", "z", "1/2 Second")
            SaveCombination("attack", "1 Second", "1/4 Second", "control", "a")
            SaveMacro("say hi", "hi", "1/2 Second", "1/4 Second")
            SaveSingleKey("hide", "insert", "1/2 Second")
            Assert.Equal("[[0-4||vk_control][1-4||a]]", KeysOf("attack"))
            Assert.Equal("[[0-0||vk_enter][2-1||h][3-1||i][4-1||vk_enter]]", KeysOf("say hi"))
            Assert.Contains("vc_gaming_profile.html", WinApiLines(Sub() OnUi(Sub() Forms.frmGamingProfileCommands.btnPrintProfile.PerformClick())))
            Assert.Contains("say hi", File.ReadAllText(DataFile("vc_gaming_profile.html")))
            Say(StartPhrase)
            Assert.Equal({"down Z", "up Z"}, KeysPlayed("jump"))
            Assert.Equal({"down Ctrl", "down A", "up Ctrl", "up A"}, KeysPlayed("attack"))
            Assert.Equal({"down Insert", "up Insert"}, KeysPlayed("hide"))
            Assert.Equal({"down Enter", "up Enter", "down H", "up H", "down I", "up I", "down Enter", "up Enter"}, KeysPlayed("say hi"))
            Say(StopPhrase)
            Assert.Equal(sGrammarFile, OnUi(Function() MainWindow.sCurrentlyLoadedGrammar))
            Assert.Empty(Errors)
        Finally
            DeleteProfile()
        End Try
    End Sub

    <Fact>
    Public Sub ADuplicatePhraseIsRefusedAndADeletedCommandLeavesBothFiles()
        Try
            CreateProfile()
            SaveSingleKey("jump", "z", "1/2 Second")
            Assert.Contains("Duplicate Speech Command", SaveSingleKey("Jump", "x", "1/4 Second"))
            Assert.Equal("[[0-2||z]]", KeysOf("jump"))
            Assert.Contains("Speech Command Deleted", Notices(
                Sub()
                    Edit("jump")
                    Forms.frmGamingProfileCommands.btnDelete1.PerformClick()
                End Sub))
            Assert.Null(KeysOf("jump"))
            Assert.DoesNotContain("jump", Phrases(DataFile(Name & ".xml"), "p"))
            Assert.Empty(Errors)
        Finally
            DeleteProfile()
        End Try
    End Sub

    <Fact>
    Public Sub EveryKeyOfACombinationIsHeldForTheChosenDurationAndTwentySecondsIsShownAgain()
        Try
            CreateProfile()
            SaveCombination("strike", "1/2 Second", "1/4 Second", "control", "shift", "a")
            Assert.Equal("[[0-2||vk_control][1-2||vk_shift][2-2||a]]", KeysOf("strike"))
            SaveCombination("guard", "1/2 Second", Nothing, "shift", "a")
            SaveSingleKey("charge", "z", "20 Seconds")
            OnUi(Sub() Edit("charge"))
            Assert.Equal("20 Seconds", OnUi(Function() Forms.frmGamingProfileCommands.cboSingleDuration.Text))
            Say(StartPhrase)
            Assert.Equal({"down Shift", "down A", "up Shift", "up A"}, KeysPlayed("guard"))
            Assert.Empty(Errors)
        Finally
            DeleteProfile()
        End Try
    End Sub

    Private Shared Function DataFile(ByVal sName As String) As String
        Return dataFilesLoc & "\" & sName
    End Function

    Private Shared Function Phrases(ByVal sFile As String, ByVal sTag As String) As List(Of String)
        Dim oDoc As New XmlDocument
        oDoc.Load(sFile)
        Return oDoc.GetElementsByTagName(sTag).Cast(Of XmlNode).Select(Function(n) n.InnerText).ToList()
    End Function

    Private Shared Function KeysOf(ByVal sPhrase As String) As String
        Dim oDoc As New XmlDocument
        oDoc.Load(DataFile(Name & "_commands.xml"))
        Return oDoc.GetElementsByTagName("c").Cast(Of XmlElement).Where(Function(e) e.InnerText = sPhrase).Select(Function(e) e.GetAttribute("k")).FirstOrDefault()
    End Function

    Private Shared Sub CreateProfile()
        OnUi(
            Sub()
                With Forms.frmGamingNewProfile
                    .Show()
                    .txtName.Text = Name
                    .txtStart.Text = StartPhrase
                    .txtEnd.Text = StopPhrase
                    .Command1.PerformClick()
                End With
                ' Its notice is closed as by its OK button: under Mono a modal notice that reuses
                ' the form while this modeless one is up never closes.
                Forms.frmPopupTimedAndTerminate.cmdOK.PerformClick()
                MainWindow.lboxGamingProfiles.SelectedItem = Name
            End Sub)
    End Sub

    ''' <summary>Deletes the profile as the Delete Profile button does, after leaving it and its editor.</summary>
    Private Shared Sub DeleteProfile()
        OnUi(
            Sub()
                If gaming.bUsingProfile Then MainWindow.rc.Hear(StopPhrase)
                If Application.OpenForms.OfType(Of frmGamingProfileCommands).Any() Then Forms.frmGamingProfileCommands.Close()
                MainWindow.lboxGamingProfiles.SelectedItem = Name
                If MainWindow.lboxGamingProfiles.SelectedIndex < 0 Then Return
                Forms.frmPopupDeleteProfile.Show()
                Forms.frmPopupDeleteProfile.Tag = "gaming"
                Forms.frmPopupDeleteProfile.cmdYes.PerformClick()
            End Sub)
    End Sub

    ''' <summary>Runs a step on the UI thread; returns the titles of the timed notices it opened, cut short.</summary>
    Private Shared Function Notices(ByVal oStep As Action) As List(Of String)
        Dim lTitles As New List(Of String)
        Dim bDone As Boolean
        Dim oWatch As New Threading.Thread(
            Sub()
                Do Until bDone
                    Threading.Thread.Sleep(100)
                    OnUi(
                        Sub()
                            Dim f = Forms.frmPopupTimedAndTerminate
                            If f.Timer1.Enabled And f.Timer1.Interval > 1 Then lTitles.Add(f.Label3.Text) : f.Timer1.Interval = 1
                        End Sub)
                Loop
            End Sub)
        oWatch.Start()
        OnUi(oStep)
        bDone = True
        oWatch.Join()
        Return lTitles
    End Function

    ''' <summary>Shows a saved command in the editor, as a click on its row does.</summary>
    Private Shared Sub Edit(ByVal sPhrase As String)
        Forms.frmGamingProfileCommands.reselectComboItem(Forms.frmGamingProfileCommands.lstViewGaming, sPhrase)
    End Sub

    Private Shared Sub Pick(ByVal cbo As ComboBox, ByVal sText As String)
        cbo.SelectedIndex = cbo.FindStringExact(sText)
    End Sub

    ''' <summary>In the editor a double-click on the profile opens: New, the phrase, the type, then the rest.</summary>
    Private Shared Function SaveNew(ByVal sPhrase As String, ByVal oType As Func(Of frmGamingProfileCommands, RadioButton), ByVal oFill As Action(Of frmGamingProfileCommands)) As List(Of String)
        Return Notices(
            Sub()
                Dim f = Forms.frmGamingProfileCommands
                f.Show()
                f.btnNew.PerformClick()
                f.txtVoiceCommand.Text = sPhrase
                f.txtDescription.Text = sPhrase
                oType(f).Checked = True
                oFill(f)
            End Sub)
    End Function

    Private Shared Function SaveSingleKey(ByVal sPhrase As String, ByVal sKey As String, ByVal sDuration As String) As List(Of String)
        Return SaveNew(sPhrase, Function(f) f.optSingleKey,
            Sub(f)
                Pick(f.imgCboSingle, sKey)
                Pick(f.cboSingleDuration, sDuration)
                f.btnSaveKey.PerformClick()
            End Sub)
    End Function

    ''' <summary>Saves a combination; an interval is chosen in the Advanced dialog.</summary>
    Private Shared Sub SaveCombination(ByVal sPhrase As String, ByVal sDuration As String, ByVal sInterval As String, ByVal ParamArray sKeys() As String)
        SaveNew(sPhrase, Function(f) f.optKeyCombination,
            Sub(f)
                Pick(f.cboCombDuration1, sDuration)
                Dim oCombos() As ComboBox = {f.imgCboCombkey1, f.imgCboCombkey2, f.imgCboCombkey3}
                For i As Integer = 0 To sKeys.Length - 1
                    Pick(oCombos(i), sKeys(i))
                Next
                If sInterval IsNot Nothing Then
                    f.btnCombAdvanced.PerformClick()
                    Pick(Forms.frmGamingAdvancedComboKey.cboDuration, sInterval)
                    Forms.frmGamingAdvancedComboKey.cmdOK.PerformClick()
                End If
                f.btnSaveCombination.PerformClick()
            End Sub)
    End Sub

    ''' <summary>Saves a macro typed between two Enter keys, timed in the Troubleshoot dialog.</summary>
    Private Shared Sub SaveMacro(ByVal sPhrase As String, ByVal sText As String, ByVal sDelay As String, ByVal sInterval As String)
        SaveNew(sPhrase, Function(f) f.optMacro,
            Sub(f)
                Pick(f.imgCboPrefix, "enter")
                f.txtMacroCommand.Text = sText
                Pick(f.imgCboSuffix, "enter")
                f.btnTroubleshootMacro.PerformClick()
                Pick(Forms.frmGamingAdvancedMacro.cboDuration1, sDelay)
                Pick(Forms.frmGamingAdvancedMacro.cboDuration2, sInterval)
                Forms.frmGamingAdvancedMacro.cmdOK.PerformClick()
                f.btnSaveMacro.PerformClick()
            End Sub)
    End Sub

    ''' <summary>Says a phrase; returns the keys cKS printed ("cKS: key down 0x2C Z" as "down Z") until all are played.</summary>
    Private Shared Function KeysPlayed(ByVal sPhrase As String) As String()
        Dim oError As TextWriter = Console.Error
        Dim oLines As New StringWriter
        Console.SetError(oLines)
        Try
            Say(sPhrase)
            Dim dtUntil As Date = Now.AddSeconds(10)
            Do While OnUi(Function() modPublicClassDeclarations.lGameActions.Count > 0) And Now < dtUntil
                Threading.Thread.Sleep(100)
            Loop
        Finally
            Console.SetError(oError)
        End Try
        Return oLines.ToString().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Where(Function(s) s.StartsWith("cKS: key ")).Select(Function(s) Split(s.Trim())(2) & " " & Split(s.Trim())(4)).ToArray()
    End Function
End Class
