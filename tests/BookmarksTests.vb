Imports Microsoft.Win32
Imports Mono.Data.Sqlite
''' <summary>
''' Bookmarks: importing them from the four sources as voice commands, and searching them by voice.
''' Each test makes the browsers' files and registry values in the test run's home (./run points
''' Mono's registry there).
''' </summary>
Public Class BookmarksTests
    Private ReadOnly sHome As String = Environment.GetEnvironmentVariable("HOME")
    Private ReadOnly sProfiles As String = sHome & "/.config/Mozilla/Firefox/Profiles"
    Private oTab As TabPage

    Private Sub MakeBrowsers()
        ' The Favorites folder is there, as on Windows (./run makes it).
        File.WriteAllText(sHome & "/Favorites/Weather Report.url", "[InternetShortcut]" & vbCrLf & "URL=http://www.example.org/weather" & vbCrLf)
        Directory.CreateDirectory(sHome & "/Favorites/News")
        File.WriteAllText(sHome & "/Favorites/News/Daily News.url", "[InternetShortcut]" & vbCrLf & "URL=http://news.example.org/" & vbCrLf)
        MakeFirefoxAndChrome()
    End Sub

    Private Sub MakeFirefoxAndChrome()
        Registry.LocalMachine.CreateSubKey("SOFTWARE\Classes\FirefoxHTML\DefaultIcon").SetValue("", "C:\Firefox\firefox.exe,1")
        Registry.LocalMachine.CreateSubKey("SOFTWARE\Clients\StartMenuInternet\FIREFOX.EXE\DefaultIcon").SetValue("", "C:\Firefox\firefox.exe,0")
        Registry.LocalMachine.CreateSubKey("Software\mozilla\Mozilla Firefox").SetValue("CurrentVersion", "3.6.13 (en-US)")
        Registry.ClassesRoot.CreateSubKey("ChromeHTML\DefaultIcon").SetValue("", "C:\Chrome\chrome.exe,0")
        Registry.LocalMachine.CreateSubKey("SOFTWARE\Clients\StartMenuInternet\Google Chrome\DefaultIcon").SetValue("", "C:\Chrome\chrome.exe,0")
        Directory.CreateDirectory(sProfiles & "/x1.default")
        If Not File.Exists(sProfiles & "/x1.default/places.sqlite") Then
            ' A bookmark, a smart bookmark (place:) and a folder (type 2): only the first is read.
            Using oDb As New SqliteConnection("Data Source=" & sProfiles & "/x1.default/places.sqlite")
                oDb.Open()
                Dim oCmd As New SqliteCommand("create table moz_places(id integer, url text); create table moz_bookmarks(type integer, fk integer, title text); " &
                    "insert into moz_places values (1, @p0), (2, @p1); insert into moz_bookmarks values (1, 1, @p2), (1, 2, @p3), (2, 1, @p4)", oDb)
                Dim arValues() As String = {"http://fox.example.org/recipes", "place:folder=TOOLBAR", "weather recipes", "Smart Folder", "Menu"}
                For i As Integer = 0 To 4
                    oCmd.Parameters.AddWithValue("@p" & i, arValues(i))
                Next
                oCmd.ExecuteNonQuery()
            End Using
        End If
        Dim sChrome As String = sHome & "/.local/share/Google/Chrome/User Data/Default"
        Directory.CreateDirectory(sChrome)
        File.WriteAllText(sChrome & "/Bookmarks", "{""roots"":{""bookmark_bar"":{""name"":""Bar"",""type"":""folder"",""children"":[" &
            "{""name"":""Chrome Mail"",""type"":""url"",""url"":""http://mail.example.org/""},{""name"":""Work"",""type"":""folder"",""children"":[" &
            "{""name"":""Project Wiki"",""type"":""url"",""url"":""http://wiki.example.org/""}]}]}},""version"":1}")
    End Sub

    ''' <summary>Runs the step with a del.icio.us account on the tests' server stand-in.</summary>
    Private Sub WithDeliciousAccount(ByVal oStep As Action)
        Dim sAccounts As String = Environment.GetEnvironmentVariable("STANDIN_DATA") & "/delicious"
        Directory.CreateDirectory(sAccounts)
        File.WriteAllText(sAccounts & "/testreader.password", "tea")
        File.WriteAllText(sAccounts & "/testreader.xml", "<posts user=""testreader""><post href=""http://tea.example.org/"" description=""Tea Shop"" />" &
            "<post href=""http://maps.example.org/"" description=""City Maps"" /></posts>")
        oStep()
    End Sub

    ''' <summary>Opens the import dialog from the bookmarks tab's button; it stays modal while the steps run.</summary>
    Private Sub OpenImport()
        oTab = OnUi(Function() MainWindow.TabStrip1.SelectedTab)
        Say("go bookmarks tab")
        OnUi(Sub() MainWindow.BeginInvoke(New MethodInvoker(AddressOf MainWindow.Command1.PerformClick)))
        Dim dtUntil As Date = Now.AddSeconds(10)
        Do Until OnUi(Function() Forms.frmImport.Visible) Or Now > dtUntil
            Threading.Thread.Sleep(100)
        Loop
    End Sub

    Private Sub CloseImport()
        OnUi(Sub()
                 Forms.frmImportMatchBookmarks.Close()
                 Forms.frmImport.Close()
                 MainWindow.TabStrip1.SelectedTab = oTab
             End Sub)
    End Sub

    Private Function Rows() As List(Of String)
        Return OnUi(Function() Forms.frmImportMatchBookmarks.ListView1.Items.Cast(Of ListViewItem).Select(Function(x) x.SubItems(1).Text & ": " & x.SubItems(2).Text & " " & x.Text).OrderBy(Function(s) s).ToList())
    End Function

    <Fact>
    Public Sub EachSourceImportsAndASavedBookmarkOpensItsSiteByVoice()
        MakeBrowsers()
        OpenImport()
        Try
            WithDeliciousAccount(Sub() OnUi(Sub()
                                                With Forms.frmImport
                                                    .ckIE.Checked = True : .ckFF.Checked = True : .ckChrome.Checked = True : .ckDL.Checked = True
                                                    .txtDlUsername.Text = "testreader" : .txtDlPassword.Text = "tea"
                                                    .Command2.PerformClick()
                                                End With
                                            End Sub))
            Dim arExpected() As String = {"Chrome: Chrome Mail http://mail.example.org/", "Chrome: Project Wiki http://wiki.example.org/",
                "del.icio.us: City Maps http://maps.example.org/", "del.icio.us: Tea Shop http://tea.example.org/",
                "Firefox: Weather Recipes http://fox.example.org/recipes", "Internet Explorer: Daily News http://news.example.org/",
                "Internet Explorer: Weather Report http://www.example.org/weather"}
            Assert.Equal(arExpected, Rows())

            OnUi(Sub()
                     With Forms.frmImportMatchBookmarks.ListView1
                         .FocusedItem = .Items.Cast(Of ListViewItem).First(Function(x) x.SubItems(2).Text = "Chrome Mail")
                         Raise(Forms.frmImportMatchBookmarks.ListView1, "OnClick")
                     End With
                 End Sub)
            Assert.Equal("http://mail.example.org/ Chrome", OnUi(Function() Forms.frmCustomEditBookmark.lblWebsite.Text & " " & Forms.frmCustomEditBookmark.lblSource.Text))
            OnUi(Sub()
                     Forms.frmCustomEditBookmark.txtCommand.Text = "open eleven chrome mail"
                     Forms.frmCustomEditBookmark.cmdSave.PerformClick()
                 End Sub)
            ' Saving builds the list again: no source's rows are doubled.
            Assert.Equal(arExpected, Rows())
            Assert.Contains("ShellExecute:  http://mail.example.org/", WinApiLines(Sub() Say("open eleven chrome mail")))
        Finally
            CloseImport()
        End Try
        Assert.Empty(TestProgram.Errors)
    End Sub

    <Fact>
    Public Sub SearchByVoiceListsTheBookmarksWhoseTitleHoldsTheWord()
        MakeBrowsers()
        Dim sPage As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "/daltavo/bookmark_results.html"
        Say("search bookmarks")
        Assert.Contains("bookmark_results.html", WinApiLines(Sub() Say("weather")))
        Dim sResults As String = File.ReadAllText(sPage)
        Assert.Contains("<a href=""http://www.example.org/weather"" target=""_blank"">Weather Report</a>", sResults)
        Assert.Contains("<a href=""http://fox.example.org/recipes"" target=""_blank"">Weather Recipes</a>", sResults)
        ' A Chrome folder has no URL of its own: it is no result.
        Say("search bookmarks")
        Say("work")
        sResults = File.ReadAllText(sPage)
        Assert.Contains("Results For 'work'", sResults)
        Assert.DoesNotContain(">Work</a>", sResults)
        Assert.Empty(TestProgram.Errors)
    End Sub

    <Fact>
    Public Sub ASourceWithNoFileGivesTheCodesMessage()
        MakeBrowsers()
        Directory.Delete(sProfiles, True)
        Dim sMessage As String = ""
        OpenImport()
        Try
            OnUi(Sub()
                     MainWindow.BeginInvoke(New MethodInvoker(Sub()
                                                                  sMessage = Forms.frmPopupButton.Label1.Text
                                                                  Forms.frmPopupButton.cmdOK.PerformClick()
                                                              End Sub))
                     Forms.frmImport.ckFF.Checked = True
                     Forms.frmImport.Command2.PerformClick()
                 End Sub)
        Finally
            CloseImport()
        End Try
        Assert.Equal("No items were found to import.", sMessage)
        Assert.Empty(TestProgram.Errors)
    End Sub

    <Fact>
    Public Sub BuildGivesNoErrorBoxWhileProcessesComeAndGo()
        MakeBrowsers()
        Dim oLoop As Process = Process.Start("sh", "-c ""while :; do /bin/true; done""")
        OpenImport()
        Try
            OnUi(Sub()
                     Forms.frmImport.ckFF.Checked = True
                     For i As Integer = 1 To 5
                         Forms.frmImport.Command2.PerformClick()
                     Next
                 End Sub)
        Finally
            oLoop.Kill()
            CloseImport()
        End Try
        Assert.Empty(TestProgram.Errors)
    End Sub

    <Fact>
    Public Sub ANewUsersVoiceSearchRunsWithNoErrorBox()
        MakeFirefoxAndChrome()
        Say("search bookmarks")
        Say("recipes")
        Assert.Contains(">Weather Recipes</a>", File.ReadAllText(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "/daltavo/bookmark_results.html"))
        Assert.Empty(TestProgram.Errors)
    End Sub

    <Fact>
    Public Sub AWrongDeliciousPasswordGivesTheCodesMessage()
        OpenImport()
        Try
            WithDeliciousAccount(Sub() OnUi(Sub()
                                                Forms.frmImport.ckDL.Checked = True
                                                Forms.frmImport.txtDlUsername.Text = "testreader" : Forms.frmImport.txtDlPassword.Text = "coffee"
                                                Forms.frmImport.Command2.PerformClick()
                                            End Sub))
        Finally
            CloseImport()
        End Try
        Assert.Equal("The Del.icio.us username and/or password you entered was not valid.", OnUi(Function() Forms.frmPopupTimedAndTerminate.Label3.Text))
        Assert.Empty(TestProgram.Errors)
    End Sub
End Class
