''' <summary>The licence state, activation, updates and error reports.</summary>
Public Class LicenceTests
    Private Shared ReadOnly sStandIn As String = Environment.GetEnvironmentVariable("STANDIN_DATA")

    ''' <summary>Runs a step that opens the program's timed dialog, and returns its title and text.</summary>
    Private Shared Function TimedDialogDuring(ByVal oStep As Action) As String
        Return DialogDuring(Of daltavo.frmPopupTimedAndTerminate)(oStep, Function(d) d.Label3.Text & ": " & d.Label1.Text)
    End Function

    ''' <summary>Runs a step that opens a dialog of the given kind (also with ShowDialog); returns what oRead reads from it, then closes it.</summary>
    Private Shared Function DialogDuring(Of TDialog As Form)(ByVal oStep As Action, ByVal oRead As Func(Of TDialog, String)) As String
        Dim sShown As String = ""
        OnUi(Sub()
                 Dim oTimer As New Timer With {.Interval = 200}
                 AddHandler oTimer.Tick, Sub()
                                             Dim oDialog = Application.OpenForms.OfType(Of TDialog).FirstOrDefault()
                                             If oDialog IsNot Nothing AndAlso oDialog.Visible Then
                                                 sShown = oRead(oDialog)
                                                 oDialog.Close()
                                             End If
                                         End Sub
                 oTimer.Start()
                 oStep()
                 oTimer.Dispose()
             End Sub)
        Return sShown
    End Function

    <Fact>
    Public Sub AFreshInstallIsAStandardEditionInItsTrial()
        TestProgram.Start()
        OnUi(Sub()
                 Assert.True(oManageTrial.isRegistered())
                 Assert.True(oManageTrial.isTrial)
                 MainWindow.mnuAbout.PerformClick()
                 Assert.Equal(constStandardEdition, Forms.frmAbout.lblEdition.Text)
                 Forms.frmAbout.Close()
                 Assert.True(MainWindow.Visible)
             End Sub)
    End Sub

    <Fact>
    Public Sub TheTrialEndsAfterItsDaysOrItsUses()
        OnUi(Sub()
                 Dim sYear As String = oManageTrial.readINI("date", "firstuseyear", "", 100)
                 Dim sUses As String = oManageTrial.readINI("date", "uses", "", 100)
                 Try
                     oManageTrial.writeINI("date", "firstuseyear", CStr(Today.Year - 1))
                     Assert.False(oManageTrial.isRegistered())
                     oManageTrial.writeINI("date", "firstuseyear", sYear)
                     oManageTrial.writeINI("date", "uses", CStr(constMaxUses))
                     Assert.False(oManageTrial.isRegistered())
                 Finally
                     oManageTrial.writeINI("date", "firstuseyear", sYear)
                     oManageTrial.writeINI("date", "uses", sUses)
                 End Try
                 Assert.True(oManageTrial.isRegistered())
             End Sub)
    End Sub

    <Fact>
    Public Sub ActivationIsRefusedAndTheEditionStaysStandard()
        TestProgram.Start()
        Dim sShown As String = TimedDialogDuring(Sub()
                                                     MainWindow.mnuUpgradeActivate.PerformClick()
                                                     Forms.frmActivation.txtEmail.Text = "user@example.com"
                                                     Forms.frmActivation.txtOrder.Text = "A-1234"
                                                     Forms.frmActivation.cmdActivate.PerformClick()
                                                 End Sub)
        Assert.Equal("Order ID Invalid: The order id you used could not be found in our records.  Please check and retype the order id", sShown)
        OnUi(Sub()
                 Assert.Equal(RegStatusCode.FREE, CType(oManageTrial.eRegistrationState, RegStatusCode))
                 Assert.Equal("x", readINI("Willamette", "Tillamook", "x", 5000))
                 Forms.frmActivation.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub AStandardCopyCannotBeDeactivated()
        TestProgram.Start()
        Assert.False(OnUi(Function() MainWindow.DeactivateThisComputerToolStripMenuItem.Enabled))
        Dim sShown As String = TimedDialogDuring(Sub() modActivation.deactivateThisCopy())
        Assert.StartsWith("Not Activated", sShown)
        Assert.Equal(RegStatusCode.FREE, OnUi(Function() CType(oManageTrial.eRegistrationState, RegStatusCode)))
    End Sub

    <Fact>
    Public Sub AnUpdateChangesACommandsUrl()
        TestProgram.Start()
        Dim sCommands As String = OnUi(Function() dataFilesLoc & "/commands.xml")
        Dim sSaved As String = File.ReadAllText(sCommands)
        Try
            File.WriteAllText(Path.Combine(sStandIn, "update.xml"),
                "<update day=""1"" month=""2"" year=""2030"" count=""1""><item action=""updatecommandsearchurl""><c vc=""search google"" concatenator=""-"" pattern=""q="" language=""en"" webcommandtype=""3"">https://search.example.org/find?</c></item></update>")
            OnUi(Sub()
                     Updater.runUpdater()
                     Load.loadCommands()
                 End Sub)
            Dim oSearch = OnUi(Function() lVoiceCommandList.First(Function(c) c.voiceCommand = "search google"))
            Assert.Equal("https://search.example.org/find?", oSearch.url)
            Assert.Equal("-", oSearch.concatenator)
            Assert.Equal("3", oSearch.webCommandType)
            Assert.Equal(New Date(2030, 2, 1), OnUi(Function() oManageTrial.dtCheckAgainstDate))
        Finally
            File.Delete(Path.Combine(sStandIn, "update.xml"))
            File.WriteAllText(sCommands, sSaved)
            OnUi(Sub() Load.loadCommands())
        End Try
    End Sub

    <Fact>
    Public Sub AnUpdatedCommandsFileRenamesTheCustomCommandsItTakesAndShowsThem()
        TestProgram.Start()
        Dim sCommands As String = OnUi(Function() dataFilesLoc & "/commands.xml")
        Dim sCustom As String = OnUi(Function() dataFilesLoc & "/commands_customfree.xml")
        Dim sDocsCustom As String = OnUi(Function() strMyDocsDir & "/commands_customfree.xml")
        Dim sGrammar As String = OnUi(Function() dataFilesLoc & sGrammarFile)
        Dim sSavedCommands As String = File.ReadAllText(sCommands), sSavedCustom As String = File.ReadAllText(sCustom)
        Dim sSavedDocsCustom As String = File.ReadAllText(sDocsCustom), sSavedGrammar As String = File.ReadAllText(sGrammar)
        Try
            ' As at a start: the store and its Documents copy, the update, then the resynch.
            File.WriteAllText(sCustom, sSavedCustom.Replace("</cset>", "<c d=""test clash"" u=""http://mine.example.org/"">test clash</c></cset>"))
            File.Copy(sCustom, sDocsCustom, True)
            Dim sServed As String = sSavedCommands.Replace("</cset>", "<c>" & EncryptXML("test clash") & "</c></cset>")
            File.WriteAllText(Path.Combine(sStandIn, "update.xml"),
                "<update day=""1"" month=""2"" year=""2030"" count=""1""><item action=""updatefile""><f name=""commands.xml"">" & Convert.ToBase64String(Text.Encoding.UTF8.GetBytes(sServed)) & "</f></item></update>")
            Dim sShown As String = DialogDuring(Of daltavo.frmVcConflicts)(Sub() Updater.runUpdater(), Function(d) d.lblMsg.Text)
            OnUi(Sub() Utilities.reSynchCustomGrammar())
            Assert.Contains("test clash is now => 'my test clash'", sShown)
            Assert.Contains("<c d=""my test clash"" u=""http://mine.example.org/"">my test clash</c>", File.ReadAllText(sCustom))
            Assert.Contains("<c d=""my test clash"" u=""http://mine.example.org/"">my test clash</c>", File.ReadAllText(sDocsCustom))
        Finally
            File.Delete(Path.Combine(sStandIn, "update.xml"))
            File.WriteAllText(sCommands, sSavedCommands)
            File.WriteAllText(sCustom, sSavedCustom)
            File.WriteAllText(sDocsCustom, sSavedDocsCustom)
            File.WriteAllText(sGrammar, sSavedGrammar)
            OnUi(Sub() Load.loadCommands())
        End Try
    End Sub

    <Fact>
    Public Sub AReplyWithoutAnUpdateChangesNothing()
        TestProgram.Start()
        File.WriteAllText(Path.Combine(sStandIn, "update.xml"), "<nothing/>")
        Try
            OnUi(Sub() Updater.runUpdater())
            Assert.Empty(TestProgram.Errors)
        Finally
            File.Delete(Path.Combine(sStandIn, "update.xml"))
        End Try
        ' An update server that cannot be reached ends the check, after its report.
        Dim sServer As String = OnUi(Function() readINI("Etowah", "s", "", 150))
        Try
            Assert.NotEqual(0, ErrorsDuring(Sub() OnUi(Sub()
                                                           writeINI("Etowah", "s", EncryptXML("http://localhost:1/"))
                                                           Updater.runUpdater()
                                                       End Sub)))
        Finally
            OnUi(Sub() writeINI("Etowah", "s", sServer))
        End Try
    End Sub

    <Fact>
    Public Sub AnErrorIsReportedToTheServerOnce()
        TestProgram.Start()
        Dim sReports As String = Path.Combine(sStandIn, "errorreports")
        Dim iBefore As Integer = If(Directory.Exists(sReports), Directory.GetFiles(sReports).Length, 0)
        ErrorsDuring(Sub() OnUi(Sub() Utilities.RuntimeError("daltavo Error", "bad input file" & vbCrLf & "test")))
        Assert.Equal(iBefore + 1, Directory.GetFiles(sReports).Length)
        Assert.Contains("bad input file" & vbCrLf & "test", File.ReadAllText(Directory.GetFiles(sReports).OrderBy(Function(f) File.GetLastWriteTime(f)).Last()))
    End Sub

    <Fact>
    Public Sub HelpMenusShowTheirTopic()
        TestProgram.Start()
        Dim sLines As String = WinApiLines(Sub() OnUi(Sub() MainWindow.mnuHelpOverview.PerformClick()))
        Assert.Contains("HtmlHelp: ", sLines)
        Assert.Contains("daltavo_r1.chm", sLines)
    End Sub
End Class
