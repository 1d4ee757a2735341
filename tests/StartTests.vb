Public Class StartTests
    <Fact>
    Public Sub MainShowsTheMainWindowListeningWithoutAnError()
        TestProgram.Start()
        Assert.True(OnUi(Function() MainWindow.Visible))
        Assert.NotNull(OnUi(Function() MainWindow.rc))
        Assert.Empty(TestProgram.Errors)
    End Sub

    <Fact>
    Public Sub HideAndTheTraysShowHideAndShowTheMainWindow()
        TestProgram.Start()
        OnUi(Sub()
                 MainWindow.btnHide.PerformClick()
                 Assert.False(MainWindow.Visible)
                 MainWindow.mnuSysTrayShow.PerformClick()
                 Assert.True(MainWindow.Visible)
             End Sub)
    End Sub

    ''' <summary>
    ''' A first run with an update message, closed before the new profile is created.
    ''' The shared program is a second start, so this start goes through Sub Main in a domain of
    ''' its own, on a fresh data folder under XDG_CONFIG_HOME (Mono's ApplicationData).
    ''' </summary>
    <Fact>
    Public Sub AFirstRunWithAnUpdateMessageEndsWithAnEnabledMainWindow()
        Dim sUpdate As String = Path.Combine(Environment.GetEnvironmentVariable("STANDIN_DATA"), "update.xml")
        Dim sConfig As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        ' The installer's data files (src/data), beside the tests' tests/bin/Debug/net48.
        FileIO.FileSystem.CopyDirectory(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../src/data"), Path.Combine(sConfig, "daltavo"))
        File.WriteAllText(sUpdate, "<update day=""1"" month=""2"" year=""2030"" count=""1""><item action=""sendmessage""><m>A new version is out.</m></item></update>")
        Dim sXdg As String = Environment.GetEnvironmentVariable("XDG_CONFIG_HOME")
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", sConfig)
        Dim oDomain As AppDomain = AppDomain.CreateDomain("first run", Nothing, AppDomain.CurrentDomain.SetupInformation)
        Try
            Dim oStart = CType(oDomain.CreateInstanceAndUnwrap(GetType(FirstRunStart).Assembly.FullName, GetType(FirstRunStart).FullName), FirstRunStart)
            Assert.Equal("1 message, main window enabled: True", oStart.CloseTheMessageAndCreateAProfile())
        Finally
            AppDomain.Unload(oDomain)
            Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", sXdg)
            File.Delete(sUpdate)
            Directory.Delete(sConfig, True)
        End Try
    End Sub
End Class

''' <summary>Runs a first-run start in the domain it is made in, through TestProgram.</summary>
Public Class FirstRunStart
    Inherits MarshalByRefObject

    ''' <summary>
    ''' Closes the update message if it shows beside the profile wizard, creates a profile, closes
    ''' the message if it shows then, and tells how many messages were closed and whether the main
    ''' window is up and enabled.
    ''' </summary>
    Public Function CloseTheMessageAndCreateAProfile() As String
        TestProgram.FirstRun = True
        TestProgram.Start()
        Dim iClosed As Integer = 0
        Dim oCloseMessages = Sub()
                                 For Each oMessage In Application.OpenForms.OfType(Of daltavo.frmBrowserMessage).ToList()
                                     oMessage.cmdClose.PerformClick()
                                     iClosed += 1
                                 Next
                             End Sub
        Try
            OnUi(Sub()
                     oCloseMessages()
                     Forms.frmProfileCreateNewProfile.txtProfileName.Text = "Home"
                     Forms.frmProfileCreateNewProfile.cmdCreate.PerformClick()
                 End Sub)
            OnUi(oCloseMessages)
            Return iClosed & " message, main window enabled: " & OnUi(Function() MainWindow.Visible And MainWindow.Enabled)
        Finally
            TestProgram.EndProgram(Nothing, Nothing)
        End Try
    End Function
End Class
