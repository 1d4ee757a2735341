Imports System.Threading.Tasks
''' <summary>
''' Custom voice commands: added, edited and deleted on the Custom tab, heard and opened, refused
''' where the rules say so, and repaired at start.
''' </summary>
Public Class CustomCommandTests
    <Fact>
    Public Sub AddedWebsiteAndProgramCommandsAreHeardAndOpened()
        Dim iTab As Integer = ShowCustomTab()
        AddCommand("test open news", "http://news.example.org/test")
        AddCommand("test run true", "C:\bin\true", True)
        Assert.Contains("ShellExecute:  http://news.example.org/test", WinApiLines(Sub() Say("test open news")))
        Assert.Contains("ShellExecute:  C:\bin\true", WinApiLines(Sub() Say("test run true")))
        DeleteCommand("test open news")
        DeleteCommand("test run true")
        OnUi(Sub() MainWindow.TabStrip1.SelectedIndex = iTab)
        Assert.Empty(TestProgram.Errors)
    End Sub

    <Fact>
    Public Sub EditedCommandOpensItsNewTarget()
        Dim iTab As Integer = ShowCustomTab()
        AddCommand("test open docs", "http://docs.example.org/old")
        OnUi(Sub()
                 FocusRow(MainWindow.lvwCustCommands1, "test open docs")
                 GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(MainWindow.lvwCustCommands1, {EventArgs.Empty})
                 Assert.True(Forms.frmCustomEdit.txtCommand.ReadOnly)
                 Forms.frmCustomEdit.txtWebsite.Text = "http://docs.example.org/new"
                 Forms.frmCustomEdit.cmdSave.PerformClick()
             End Sub)
        Assert.Contains("docs.example.org/new", WinApiLines(Sub() Say("test open docs")))
        DeleteCommand("test open docs")
        OnUi(Sub() MainWindow.TabStrip1.SelectedIndex = iTab)
        Assert.Empty(TestProgram.Errors)
    End Sub

    <Fact>
    Public Sub DeletedCommandIsNoLongerHeard()
        Dim iTab As Integer = ShowCustomTab()
        AddCommand("test open shop", "http://shop.example.org/test")
        AddCommand("test open blog", "http://blog.example.org/test")
        WithDialog(Sub()
                       FocusRow(MainWindow.lvwCustCommands1, "test open shop")
                       MainWindow.cmdRemoveCommand.PerformClick()
                   End Sub, Function() Forms.frmDeleteCommand, Sub() OnUi(Sub() Forms.frmDeleteCommand.cmdYes.PerformClick()))
        Assert.DoesNotContain("shop.example.org", WinApiLines(Sub() Say("test open shop")))
        Assert.DoesNotContain("test open shop", File.ReadAllText(CustomFile))
        DeleteCommand("test open blog")
        ' A recognized phrase last: three unrecognized ones in a row, across tests, bring up the quality alert.
        Say("go basic tab")
        OnUi(Sub() MainWindow.TabStrip1.SelectedIndex = iTab)
        Assert.Empty(TestProgram.Errors)
    End Sub

    <Fact>
    Public Sub CommandWithoutTargetOrWithAPhraseInUseOrOverTheLimitIsRefused()
        Dim iTab As Integer = ShowCustomTab()
        Dim sSaved As String = File.ReadAllText(CustomFile)
        AddCommand("test no target", "")
        Assert.True(OnUi(Function() Forms.frmPopupButton.Visible And Forms.frmPopupButton.Text = "Missing Required Text"))
        OnUi(Sub() Forms.frmPopupButton.Close())
        AddCommand("go custom tab", "http://taken.example.org/test")
        Assert.DoesNotContain("taken.example.org", File.ReadAllText(CustomFile))
        Dim iLimit As Integer = OnUi(Function() If(oManageTrial.isTrial, 35, 75))
        File.WriteAllText(CustomFile, "<cset>" & String.Concat(Enumerable.Range(1, iLimit).Select(Function(i) "<c d=""test " & i & """ u=""x"">test " & i & "</c>")) & "</cset>")
        AddCommand("test over limit", "http://limit.example.org/test")
        Assert.DoesNotContain("limit.example.org", File.ReadAllText(CustomFile))
        File.WriteAllText(CustomFile, sSaved)
        OnUi(Sub()
                 Forms.frmCustomEdit.Close()
                 MainWindow.TabStrip1.SelectedIndex = iTab
             End Sub)
        Assert.Empty(TestProgram.Errors)
    End Sub

    <Fact>
    Public Sub AProgramWithParametersRunsWithThem()
        Dim iTab As Integer = ShowCustomTab()
        Dim sDir As String = Path.Combine(Path.GetTempPath(), "greeter" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(sDir)
        File.WriteAllText(Path.Combine(sDir, "greeter.sh"), "#!/bin/sh" & vbLf & "echo ""$# $*"" > " & sDir & "/out.txt" & vbLf)
        Diagnostics.Process.Start("chmod", "+x " & sDir & "/greeter.sh").WaitForExit()
        AddProgramWithParameters("test run greeter", sDir & "/greeter.sh", "/loud 3")
        Say("test run greeter")
        Dim dtUntil As Date = Now.AddSeconds(10)
        Do Until (File.Exists(sDir & "/out.txt") AndAlso New FileInfo(sDir & "/out.txt").Length > 0) Or Now > dtUntil
            Threading.Thread.Sleep(100)
        Loop
        Assert.Equal("2 /loud 3", File.ReadAllText(sDir & "/out.txt").Trim())
        DeleteCommand("test run greeter")
        OnUi(Sub() MainWindow.TabStrip1.SelectedIndex = iTab)
        Assert.Empty(TestProgram.Errors)
    End Sub

    <Fact>
    Public Sub TheNextCommandsParametersBoxStartsEmpty()
        Dim iTab As Integer = ShowCustomTab()
        AddProgramWithParameters("test first params", "/bin/true", "/first")
        Assert.Equal("", AddProgramWithParameters("test second params", "/bin/true", "/second"))
        DeleteCommand("test first params")
        DeleteCommand("test second params")
        OnUi(Sub() MainWindow.TabStrip1.SelectedIndex = iTab)
        Assert.Empty(TestProgram.Errors)
    End Sub

    <Fact>
    Public Sub RepairAtStartListsGrammarEntriesWithoutCommandAndSavesTheFixedOnes()
        TestProgram.Start()
        Dim xdoc As New XmlDocument
        xdoc.Load(GrammarFile)
        For Each sPhrase As String In {"test repair fixed", "test repair dropped", "test repair comma"}
            xdoc.SelectSingleNode("//RULE[@NAME='x6']/L").AppendChild(xdoc.CreateElement("P")).InnerText = sPhrase
        Next
        xdoc.Save(GrammarFile)
        ' A command whose address holds a comma keeps it through the repair.
        Dim xcust As New XmlDocument
        xcust.Load(CustomFile)
        Dim xComma As XmlElement = xcust.DocumentElement.AppendChild(xcust.CreateElement("c"))
        xComma.InnerText = "test repair comma"
        xComma.SetAttribute("u", "http://comma.example.org/?q=1,2")
        xComma.SetAttribute("d", "test repair comma")
        xcust.Save(CustomFile)
        WithDialog(Sub() Repair.repairDaltavo(), Function() Forms.frmRepairResolution,
                   Sub()
                       WithDialog(Sub()
                                      Assert.Equal({"test repair fixed", "test repair dropped"}, Forms.frmRepairResolution.lvwConflicts.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                                      FocusRow(Forms.frmRepairResolution.lvwConflicts, "test repair fixed")
                                      Forms.frmRepairResolution.cmdEditCommand.PerformClick()
                                  End Sub, Function() Forms.frmRepairCustomEdit,
                                  Sub() OnUi(Sub()
                                                 Forms.frmRepairCustomEdit.txtWebsite.Text = "http://fixed.example.org/test"
                                                 Forms.frmRepairCustomEdit.cmdOK.PerformClick()
                                             End Sub))
                       OnUi(Sub()
                                FocusRow(Forms.frmRepairResolution.lvwConflicts, "test repair dropped")
                                Forms.frmRepairResolution.cmdRemoveCommand.PerformClick()
                                Forms.frmRepairResolution.btnSave.PerformClick()
                            End Sub)
                   End Sub)
        Assert.Contains("u=""http://fixed.example.org/test"" d=""test repair fixed""", File.ReadAllText(CustomFile))
        Assert.DoesNotContain("test repair dropped", File.ReadAllText(GrammarFile))
        Assert.Contains("u=""http://comma.example.org/?q=1,2""", File.ReadAllText(CustomFile))
        OnUi(Sub() Utilities.deleteCommand("test repair fixed"))
        OnUi(Sub() Utilities.deleteCommand("test repair comma"))
        Assert.Empty(TestProgram.Errors)
    End Sub

    <Fact>
    Public Sub RepairRemovesAClassicRuleWhateverTheCaseOfItsName()
        TestProgram.Start()
        Dim sDir As String = Path.Combine(Path.GetTempPath(), "classic" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(sDir)
        File.WriteAllText(Path.Combine(sDir, "en_CLICK.XML"), "<Grammar><RULE NAME=""Open Pics"" TOPLEVEL=""ACTIVE""><P>Open Pics</P></RULE></Grammar>")
        File.WriteAllText(Path.Combine(sDir, "commands_customfree.xml"), "<cset></cset>")
        OnUi(Sub()
                 Dim sDataDir As String = Repair.dataFilesDir, sVersion As String = Repair.installVersion
                 Repair.dataFilesDir = sDir
                 Repair.installVersion = "classic"
                 Repair.arGramC = {New Repair.gramCommand With {.text = "Open Pics", .action = "tbd"}}
                 Forms.frmRepairResolution.Show()
                 FocusRow(Forms.frmRepairResolution.lvwConflicts, "Open Pics")
                 Forms.frmRepairResolution.cmdRemoveCommand.PerformClick()
                 Forms.frmRepairResolution.btnSave.PerformClick()
                 Repair.dataFilesDir = sDataDir
                 Repair.installVersion = sVersion
             End Sub)
        Assert.DoesNotContain("Open Pics", File.ReadAllText(Path.Combine(sDir, "en_CLICK.XML")))
        Assert.Empty(TestProgram.Errors)
    End Sub

    Private ReadOnly Property CustomFile As String
        Get
            Return dataFilesLoc & "\commands_customfree.xml"
        End Get
    End Property

    Private ReadOnly Property GrammarFile As String
        Get
            Return dataFilesLoc & "\en_CLICK.XML"
        End Get
    End Property

    ''' <summary>Says "go custom tab"; returns the tab that was shown before.</summary>
    Private Function ShowCustomTab() As Integer
        TestProgram.Start()
        ShowCustomTab = OnUi(Function() MainWindow.TabStrip1.SelectedIndex)
        Say("go custom tab")
    End Function

    ''' <summary>Adds a command as the Custom tab's Add button and the edit form's Save do.</summary>
    Private Sub AddCommand(ByVal sPhrase As String, ByVal sTarget As String, Optional ByVal bProgram As Boolean = False)
        OnUi(Sub()
                 MainWindow.cmdAddCommand.PerformClick()
                 Forms.frmCustomEdit.txtCommand.Text = sPhrase
                 If bProgram Then Forms.frmCustomEdit.Option1.Checked = True Else Forms.frmCustomEdit.Option2.Checked = True
                 Forms.frmCustomEdit.txtWebsite.Text = sTarget
                 Forms.frmCustomEdit.cmdSave.PerformClick()
             End Sub)
    End Sub

    ''' <summary>
    ''' Adds a program-with-parameters command: the program as Browse fills it in, the parameters
    ''' typed into the Parameters dialog. Returns what that dialog's box held when it opened.
    ''' </summary>
    Private Function AddProgramWithParameters(ByVal sPhrase As String, ByVal sProgram As String, ByVal sParams As String) As String
        Dim sShown As String = Nothing
        OnUi(Sub()
                 MainWindow.cmdAddCommand.PerformClick()
                 Forms.frmCustomEdit.txtCommand.Text = sPhrase
                 Forms.frmCustomEdit.Option4.Checked = True
                 Forms.frmCustomEdit.txtWebsite.Text = sProgram
             End Sub)
        WithDialog(Sub() Forms.frmCustomEdit.cmdParameters.PerformClick(), Function() Forms.frmCommandLineParameters,
                   Sub() OnUi(Sub()
                                  sShown = Forms.frmCommandLineParameters.txtCommandLineParameters.Text
                                  Forms.frmCommandLineParameters.txtCommandLineParameters.Text = sParams
                                  Forms.frmCommandLineParameters.cmdOk.PerformClick()
                              End Sub))
        OnUi(Sub() Forms.frmCustomEdit.cmdSave.PerformClick())
        Return sShown
    End Function

    ''' <summary>Removes a command as the delete dialog's Delete button does.</summary>
    Private Sub DeleteCommand(ByVal sPhrase As String)
        WithDialog(Sub()
                       Forms.frmDeleteCommand.Tag = sPhrase
                       Forms.frmDeleteCommand.ShowDialog()
                   End Sub, Function() Forms.frmDeleteCommand, Sub() OnUi(Sub() Forms.frmDeleteCommand.cmdYes.PerformClick()))
    End Sub

    Private Sub FocusRow(ByVal lvw As ListView, ByVal sText As String)
        lvw.FocusedItem = lvw.Items.Cast(Of ListViewItem).First(Function(i) i.Text = sText)
    End Sub

    ''' <summary>Runs a step that opens a dialog with ShowDialog, then, once it shows, the steps that close it.</summary>
    Private Sub WithDialog(ByVal oOpen As Action, ByVal oDialog As Func(Of Form), ByVal oInDialog As Action)
        Dim oTask As Task = Task.Run(Sub() OnUi(oOpen))
        Dim dtUntil As Date = Now.AddSeconds(20)
        Do Until OnUi(Function() oDialog().Visible) Or Now > dtUntil
            Threading.Thread.Sleep(100)
        Loop
        oInDialog()
        oTask.Wait()
    End Sub
End Class
