''' <summary>
''' API profiles: created through the main window's Add API button and z_frmAPINew, given commands
''' in frmAPIListCommands, run by voice through Api.checkAPI, deleted through frmPopupDeleteProfile.
''' Every profile points at http://127.0.0.1/search?q=xxx&hl=en with the dummy string xxx.
''' </summary>
Public Class ApiTests
    Implements IDisposable
    Private Const sUrl As String = "http://127.0.0.1/search?q=xxx&hl=en"
    Private ReadOnly oTab As TabPage

    ''' <summary>The API tab's buttons work while it is shown; the tab shown before comes back after.</summary>
    Public Sub New()
        TestProgram.Start()
        oTab = OnUi(Function() MainWindow.TabStrip1.SelectedTab)
        Say("go a p i tab")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        OnUi(Sub() MainWindow.TabStrip1.SelectedTab = oTab)
    End Sub

    <Fact>
    Public Sub CreateWritesTheProfileAndItsPhraseStartsAndQuitsIt()
        Dim iErrors As Integer = TestProgram.Errors.Count
        CreateProfile("apitest create", False)
        Assert.Contains("name=""apitest create""", File.ReadAllText(dataFilesAPI & "/api.xml"))
        Assert.Contains("<P>start apitest create</P>", File.ReadAllText(dataFilesLoc & "/en_CLICK.XML"))
        Assert.Contains(">stop apitest create</c>", File.ReadAllText(dataFilesAPI & "/apitest_create_commands.xml"))

        Say("start apitest create")
        Assert.True(OnUi(Function() bUsingAPI))
        Assert.Equal(dataFilesAPI & "\apitest_create.xml", OnUi(Function() MainWindow.sCurrentlyLoadedGrammar))
        Say("stop apitest create")
        Assert.False(OnUi(Function() bUsingAPI))
        Assert.Equal(OnUi(Function() sGrammarFile), OnUi(Function() MainWindow.sCurrentlyLoadedGrammar))
        DeleteProfile("apitest create")

        ' A program whose name holds "pl" and a letter is no bad path.
        Dim sPlayer As String = Path.Combine(Path.GetTempPath(), "mplayer.exe")
        File.WriteAllText(sPlayer, "")
        CreateProfile("apitest player", False, sPlayer & " xxx")
        Assert.Contains("name=""apitest player""", File.ReadAllText(dataFilesAPI & "/api.xml"))
        DeleteProfile("apitest player")
        Assert.Equal(iErrors, TestProgram.Errors.Count)
    End Sub

    <Fact>
    Public Sub TheFormRefusesAnEmptyNameAndHidesTheFieldsItsOptionsDoNotUse()
        Dim sApis As String = File.ReadAllText(dataFilesAPI & "/api.xml")
        OnUi(Sub()
                 MainWindow.cmdAPIAdd.PerformClick()
                 With Forms.z_frmAPINew
                     .optModeSearch.Checked = True
                     Assert.False(.txtQuitCommand.Visible)
                     .OptModeGame.Checked = True
                     Assert.True(.txtQuitCommand.Visible)
                     .optParamSubstitute.Checked = True
                     Assert.True(.txtReplacementPattern.Visible)
                     .optParamAppend.Checked = True
                     Assert.False(.txtReplacementPattern.Visible)

                     FillIn("", False)
                     .cmdSave.PerformClick()
                     Assert.Equal("Please fill in all the information on this page before saving", Forms.frmPopupTimedAndTerminate.Label1.Text)
                     .Close()
                 End With
                 Forms.frmPopupTimedAndTerminate.Close()
             End Sub)
        Assert.Equal(sApis, File.ReadAllText(dataFilesAPI & "/api.xml"))
        ' A save that fails on a broken api.xml stops there: no phrase, and no "API Created" to come.
        Try
            File.WriteAllText(dataFilesAPI & "/api.xml", "<apis>")
            Assert.NotEqual(0, ErrorsDuring(Sub() OnUi(Sub()
                                                           MainWindow.cmdAPIAdd.PerformClick()
                                                           FillIn("apitest broken", False)
                                                           Forms.z_frmAPINew.cmdSave.PerformClick()
                                                           Assert.False(Forms.z_frmAPINew.Timer1.Enabled)
                                                           Forms.z_frmAPINew.Close()
                                                       End Sub)))
            Assert.DoesNotContain("start apitest broken", File.ReadAllText(dataFilesLoc & "/en_CLICK.XML"))
        Finally
            File.WriteAllText(dataFilesAPI & "/api.xml", sApis)
        End Try
    End Sub

    <Fact>
    Public Sub ACommandOpensTheUrlWithItsValueAndKeepsItsPhraseWhenEdited()
        Dim iErrors As Integer = TestProgram.Errors.Count
        CreateProfile("apitest commands", False)
        Dim sCommands As String = dataFilesAPI & "/apitest_commands_commands.xml"
        OnUi(Sub()
                 MainWindow.lboxApis.SelectedItem = "apitest commands"
                 Raise(MainWindow.lboxApis, "OnDoubleClick")
                 With Forms.frmAPIListCommands
                     .btnNew.PerformClick()
                     .txtVoiceCommand.Text = "find apitest"
                     .txtDescription.Text = "search"
                     .txtParam.Text = "cats"
                     .btnSave.PerformClick()
                     ' A second new command with the same phrase is refused.
                     .btnNew.PerformClick()
                     .txtVoiceCommand.Text = "find apitest"
                     .txtParam.Text = "dogs"
                     .btnSave.PerformClick()
                     Assert.Equal("Speech Command already used", Forms.frmPopupTimedAndTerminate.Label3.Text)
                     ' A command chosen from the list afterwards is edited, not added.
                     Forms.frmPopupTimedAndTerminate.cmdOK.PerformClick()
                     .lstViewAPI.FindItemWithText("find apitest").Selected = True
                     .lstViewAPI.FocusedItem = .lstViewAPI.SelectedItems(0)
                     Raise(.lstViewAPI, "OnClick")
                     .txtParam.Text = "birds"
                     .btnSave.PerformClick()
                     Assert.Equal("Command Saved", Forms.frmPopupTimedAndTerminate.Label3.Text)
                     .Close()
                 End With
                 Forms.frmPopupTimedAndTerminate.Close()
             End Sub)
        Assert.DoesNotContain("dogs", File.ReadAllText(sCommands))
        Assert.Contains("param=""birds"" d=""search"" num-params=""1"">find apitest</c>", File.ReadAllText(sCommands))

        ' Edited from the main window's command list: the same phrase, a new value.
        OnUi(Sub()
                 MainWindow.lstViewAPI.Items(0).Selected = True
                 Raise(MainWindow.lstViewAPI, "OnDoubleClick")
                 With Forms.frmAPIListCommands
                     Assert.True(.pctNew.Visible)
                     Assert.Equal("find apitest", .txtVoiceCommand.Text)
                     .txtParam.Text = "kittens"
                     .btnSave.PerformClick()
                     .Close()
                 End With
             End Sub)
        Assert.Contains("param=""kittens"" d=""search"" num-params=""1"">find apitest</c>", File.ReadAllText(sCommands))

        Say("start apitest commands")
        Assert.Contains("ShellExecute:  http://127.0.0.1/search?q=kittens", WinApiLines(Sub() Say("find apitest")))
        Say("stop apitest commands")

        Dim sPrinted As String = WinApiLines(Sub() OnUi(Sub() MainWindow.btnPrintAPI.PerformClick()))
        Assert.Contains("vc_api_profile.html", sPrinted)
        Assert.Contains("find apitest", File.ReadAllText(dataFilesLoc & "/vc_api_profile.html"))
        DeleteProfile("apitest commands")
        Assert.Equal(iErrors, TestProgram.Errors.Count)
    End Sub

    <Fact>
    Public Sub ADictatedValueReplacesThePatternInTheDefaultUrl()
        Dim iErrors As Integer = TestProgram.Errors.Count
        CreateProfile("apitest dictated", True)
        Say("start apitest dictated")
        Assert.Contains("ShellExecute:  http://127.0.0.1/search?q=ponies", WinApiLines(Sub() Say("ponies")))
        Say("stop apitest dictated")
        Assert.False(OnUi(Function() bUsingAPI))
        DeleteProfile("apitest dictated")
        Assert.Equal(iErrors, TestProgram.Errors.Count)
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheProfileItsFilesAndItsPhrase()
        CreateProfile("apitest delete", False)
        DeleteProfile("apitest delete")
        Assert.DoesNotContain("apitest delete", File.ReadAllText(dataFilesAPI & "/api.xml"))
        Assert.DoesNotContain("start apitest delete", File.ReadAllText(dataFilesLoc & "/en_CLICK.XML"))
        Assert.False(File.Exists(dataFilesAPI & "/apitest_delete.xml"))
        Assert.False(File.Exists(dataFilesAPI & "/apitest_delete_commands.xml"))
        Assert.DoesNotContain("apitest delete", OnUi(Function() MainWindow.lboxApis.Items.Cast(Of String).ToArray()))
        Say("start apitest delete")
        Assert.False(OnUi(Function() bUsingAPI))
        ' A recognized phrase last: three unrecognized ones in a row, across tests, bring up the quality alert.
        Say("go basic tab")
    End Sub

    ''' <summary>Fills in the open z_frmAPINew: a website (or the program given), the pattern xxx, gaming-style.</summary>
    Private Shared Sub FillIn(ByVal sName As String, ByVal bDictation As Boolean, Optional ByVal sProgram As String = Nothing)
        With Forms.z_frmAPINew
            .txtName.Text = sName
            .txtDescription.Text = "test profile"
            .txtVoiceCommand.Text = "start " & sName
            .optRunURL.Checked = sProgram Is Nothing
            .optRunProgram.Checked = sProgram IsNot Nothing
            .txtWebsite.Text = If(sProgram, sUrl)
            .txtReplacementPattern.Text = "xxx"
            .OptModeGame.Checked = True
            .txtQuitCommand.Text = "stop " & sName
            .optValueDictation.Checked = bDictation
            .optValueParameter.Checked = Not bDictation
        End With
    End Sub

    ''' <summary>Saves a profile through Add API; the form reloads the grammar and closes itself.</summary>
    Private Shared Sub CreateProfile(ByVal sName As String, ByVal bDictation As Boolean, Optional ByVal sProgram As String = Nothing)
        OnUi(Sub()
                 MainWindow.cmdAPIAdd.PerformClick()
                 FillIn(sName, bDictation, sProgram)
                 Forms.z_frmAPINew.cmdSave.PerformClick()
             End Sub)
        Dim dtUntil As Date = Now.AddSeconds(15)
        Do While OnUi(Function() Application.OpenForms.OfType(Of z_frmAPINew).Any()) And Now < dtUntil
            Threading.Thread.Sleep(200)
        Loop
        ' Its "API Created" notice is closed, as a modal notice cannot open while it shows.
        OnUi(Sub() Forms.frmPopupTimedAndTerminate.Close())
    End Sub

    Private Shared Sub DeleteProfile(ByVal sName As String)
        OnUi(Sub()
                 MainWindow.lboxApis.SelectedItem = sName
                 MainWindow.cmdAPIDelete.PerformClick()
                 Forms.frmPopupDeleteProfile.cmdYes.PerformClick()
             End Sub)
    End Sub
End Class
