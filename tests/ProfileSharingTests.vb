Imports System.Net
Imports System.Reflection
''' <summary>
''' Sharing, downloading and importing gaming profiles against the server stand-in. Mono's
''' WebBrowser has no engine, so a download starts at its Navigated event for the download page.
''' </summary>
Public Class ProfileSharingTests
    Private Const USER As String = "test-sharer@example.com"
    Private Const TITLE As String = "test racer: keys & macros"
    Private Const SITE As String = "https://www.daltavo.example/2.0_profiles/"

    Private Shared sShown As String
    Private Shared sSaveAs() As String

    ''' <summary>
    ''' Runs a step on the UI thread and gives the timed dialogs it opened ("title: text" lines),
    ''' closing each. The save-download window gets sSaveAs (name, start, stop) if given, and is saved.
    ''' </summary>
    Private Shared Function Dialogs(ByVal oStep As Action, ByVal ParamArray asSaveAs() As String) As String
        sShown = ""
        sSaveAs = asSaveAs
        OnUi(Sub()
                 Dim oTimer As New Timer With {.Interval = 100}
                 AddHandler oTimer.Tick, AddressOf CheckDialogs
                 oTimer.Start()
                 oStep()
                 oTimer.Dispose()
                 CheckDialogs(Nothing, Nothing)
             End Sub)
        Return sShown
    End Function

    Private Shared Sub CheckDialogs(ByVal sender As Object, ByVal e As EventArgs)
        Dim oSave = Application.OpenForms.OfType(Of daltavo.frmProfilesSaveDownload).FirstOrDefault()
        If oSave IsNot Nothing AndAlso oSave.Visible AndAlso sSaveAs IsNot Nothing Then
            If sSaveAs.Length = 3 Then oSave.txtNewName.Text = sSaveAs(0) : oSave.txtNewStartCommand.Text = sSaveAs(1) : oSave.txtNewEndCommand.Text = sSaveAs(2)
            sSaveAs = Nothing
            ' From the message loop, so that the timer ticks while it runs.
            oSave.BeginInvoke(New Action(AddressOf oSave.btnSave.PerformClick))
        End If
        Dim oDialog = Application.OpenForms.OfType(Of daltavo.frmPopupTimedAndTerminate).FirstOrDefault()
        If oDialog IsNot Nothing AndAlso oDialog.Visible Then
            sShown &= oDialog.Label3.Text & ": " & oDialog.Label1.Text & vbLf
            oDialog.Close()
        End If
    End Sub

    ''' <summary>Makes the gaming profile "test racer" and the account, once.</summary>
    Private Shared Sub MakeProfile()
        TestProgram.Start()
        If OnUi(Function() lGameProfiles.Any(Function(p) p.startCommand = "start test racer")) Then Return
        Dialogs(Sub()
                    Dim f = Forms.frmGamingNewProfile
                    f.Show()
                    f.txtName.Text = "test racer" : f.txtStart.Text = "start test racer" : f.txtEnd.Text = "stop test racer"
                    f.Command1.PerformClick()
                End Sub)
        Call New WebClient().UploadString(SITE & "register.php", "user=" & USER & "&password=secret")
    End Sub

    ''' <summary>Runs a step in the profiles window, opened from the main menu, then closes it.</summary>
    Private Shared Function InProfilesWindow(ByVal oStep As Action(Of daltavo.frmImportExportProfile), ByVal ParamArray sSaveAs() As String) As String
        Return Dialogs(Sub()
                           Dim iTab As Integer = MainWindow.TabStrip1.SelectedIndex
                           MainWindow.mnuMoreGameProfiles.PerformClick()
                           oStep(Forms.frmImportExportProfile)
                           Forms.frmImportExportProfile.Close()
                           MainWindow.TabStrip1.SelectedIndex = iTab
                       End Sub, sSaveAs)
    End Function

    Private Shared Function Share(ByVal sPassword As String, Optional ByVal sUser As String = USER) As String
        MakeProfile()
        Return InProfilesWindow(Sub(f)
                                    f.TabStrip1.SelectedIndex = 1
                                    f.lboxGamingProfiles.SelectedItem = "test racer"
                                    f.txtEmail.Text = sUser : f.txtProfilePassword.Text = sPassword
                                    f.txtProfileName.Text = TITLE : f.txtProfileSummary.Text = "100% = win"
                                    f.cboGenre.SelectedIndex = 0
                                    f.btnShare.PerformClick()
                                End Sub)
    End Function

    ''' <summary>The id of the shared profile in the stand-in's list, "" when it is not listed.</summary>
    Private Shared Function Listed() As String
        Dim sList As String = New WebClient().DownloadString(SITE & "list_profiles.php")
        Return Text.RegularExpressions.Regex.Match(sList, "profile=(\d+)"">" & Text.RegularExpressions.Regex.Escape(WebUtility.HtmlEncode(TITLE)) & "<").Groups(1).Value
    End Function

    ''' <summary>The id of the shared profile, shared first if it is not listed yet.</summary>
    Private Shared Function SharedId() As String
        MakeProfile()
        If Listed() = "" Then Share("secret")
        Return Listed()
    End Function

    ''' <summary>The profiles window as its browser lands on the download page of profile sId.</summary>
    Private Shared Function Download(ByVal sId As String, ByVal ParamArray sSaveAs() As String) As String
        Return InProfilesWindow(Sub(f) GetType(WebBrowser).GetMethod("OnNavigated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.WebBrowser1, {New WebBrowserNavigatedEventArgs(New Uri(SITE & "download.html?profile=" & sId))}), sSaveAs)
    End Function

    Private Shared Sub StartAndStopByVoice(ByVal sName As String, ByVal sStart As String, ByVal sStop As String)
        Try
            Say(sStart)
            Assert.Equal("\" & sName & ".xml", OnUi(Function() If(bUsingProfile, MainWindow.sCurrentlyLoadedGrammar, "")))
            Say(sStop)
            Assert.False(OnUi(Function() bUsingProfile))
        Finally
            OnUi(Sub()
                     If bUsingProfile Then bUsingProfile = False : MainWindow.muteUnmute(1)
                 End Sub)
        End Try
    End Sub

    <Fact>
    Public Sub ASharedProfileIsListedByTheServer()
        Assert.Equal("Upload completed.: " & vbLf, Share("secret"))
        Assert.NotEqual("", Listed())
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub AnUnknownAccountOrAWrongPasswordIsRefused()
        Dim sLines As String = WinApiLines(Sub() Assert.Equal("That email address has not been registered.: " & vbLf, Share("secret", "test-nobody@example.com")))
        Assert.Contains("2.0_profiles/register.php", sLines)
        Assert.Equal("That password is invalid && the profile was not uploaded.: " & vbLf, Share("wrong"))
    End Sub

    <Fact>
    Public Sub AServerThatFailsIsNotAnUpload()
        MakeProfile()
        ' The stand-in answers an error status when it cannot store the profile.
        Dim sShared As String = Path.Combine(Environment.GetEnvironmentVariable("STANDIN_DATA"), "profiles", "shared")
        Directory.CreateDirectory(sShared)
        Directory.Move(sShared, sShared & ".away")
        File.WriteAllText(sShared, "")
        Try
            Assert.Equal("The upload failed.: Please try again later, or contact daltavo.example" & vbLf, Share("secret"))
        Finally
            File.Delete(sShared)
            Directory.Move(sShared & ".away", sShared)
        End Try
        ' A server that cannot be reached gives an empty answer, after its report.
        Dim sAnswer As String = Nothing
        Assert.NotEqual(0, ErrorsDuring(Sub() sAnswer = OnUi(Function() Web.postToWeb("http://localhost:1/", "user=" & USER))))
        Assert.Equal("", sAnswer)
    End Sub

    <Fact>
    Public Sub ADownloadedProfileIsSavedUnderANewNameAndStartsByVoice()
        Assert.Equal("The profile has been downloaded.: " & vbLf, Download(SharedId(), "test racer two", "start test racer two", "stop test racer two"))
        Assert.Contains("test racer two", OnUi(Function() MainWindow.lboxGamingProfiles.Items.Cast(Of String).ToList()))
        StartAndStopByVoice("test racer two", "start test racer two", "stop test racer two")
        Assert.Equal("The download failed.: Please try again later, or contact daltavo.example" & vbLf, Download("999"))
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub ADownloadOverAnExistingProfileIsSavedFromTheConflictsWindow()
        Assert.Equal("There was conflict with an existing profile.: " & vbLf, Download(SharedId()))
        Dim sShown As String = Dialogs(Sub()
                                           Dim f = Forms.frmGamingProfileConflicts
                                           Assert.True(f.Visible)
                                           f.lvwConflicts.Items(0).Selected = True
                                           f.cmdSave.PerformClick()
                                           f.txtNewName.Text = "test racer three"
                                           f.txtNewStartCommand.Text = "start test racer three"
                                           f.cmdSave.PerformClick()
                                           Assert.False(f.Visible)
                                       End Sub)
        Assert.StartsWith("Still In Conflict: ", sShown)
        StartAndStopByVoice("test racer three", "start test racer three", "stop test racer")
        Assert.Empty(Errors)
    End Sub
End Class
