''' <summary>
''' Voice profiles: create, select and properties through the menu's forms, and the engine's
''' recognition quality alert. The stand-in prints each wizard it is asked to show.
''' </summary>
Public Class ProfileTests
    <Fact>
    Public Sub CreatingAProfileMakesItCurrentAndRefusesAnEmptyOrTakenName()
        TestProgram.Start()
        Dim sBefore As String = OnUi(Function() MainWindow.getProfile("currentprofile"))
        Dim sOut As String = SpeechLibLines(Sub() OnUi(Sub()
                                                           MainWindow.mnuCreateProfile.PerformClick()
                                                           Forms.frmProfileCreateNewProfile.txtProfileName.Text = "Den"
                                                           ClickWhenShown(Function() Forms.frmPopupTimedAndTerminate.cmdOK)
                                                           Forms.frmProfileCreateNewProfile.cmdCreate.PerformClick()
                                                       End Sub))
        Assert.Contains("DisplayUI MicTraining", sOut)
        Assert.Contains("DisplayUI UserTraining", sOut)
        Assert.Equal("Den - e0", OnUi(Function() MainWindow.getProfile("currentprofile")))
        Assert.True(OnUi(Function() MainWindow.Visible))

        ' An empty name keeps the form open with its message.
        OnUi(Sub()
                 Forms.frmProfileCreateNewProfile.Show()
                 ClickWhenShown(Function() Forms.frmPopupTimedAndTerminate.cmdOK)
                 Forms.frmProfileCreateNewProfile.cmdCreate.PerformClick()
             End Sub)
        Assert.Equal("You must enter a name for the new profile", OnUi(Function() Forms.frmPopupTimedAndTerminate.Label3.Text))
        Assert.True(OnUi(Function() Forms.frmProfileCreateNewProfile.Visible))

        ' A taken name creates nothing and keeps the form open too.
        Dim iCount As Integer = OnUi(Function() MainWindow.objRecognizer.GetProfiles().Count)
        OnUi(Sub()
                 Forms.frmProfileCreateNewProfile.txtProfileName.Text = "Den"
                 Forms.frmProfileCreateNewProfile.cmdCreate.PerformClick()
             End Sub)
        Assert.Contains("already exists", OnUi(Function() Forms.frmPopupButton.Label1.Text))
        Assert.Equal(iCount, OnUi(Function() MainWindow.objRecognizer.GetProfiles().Count))
        Assert.True(OnUi(Function() Forms.frmProfileCreateNewProfile.Visible))
        OnUi(Sub()
                 Forms.frmPopupButton.cmdOK.PerformClick()
                 Forms.frmProfileCreateNewProfile.cmdCancel.PerformClick()
                 MainWindow.profileTraining("ChangeProfile", sBefore)
             End Sub)
        Assert.Empty(TestProgram.Errors)
    End Sub

    <Fact>
    Public Sub ASelectedDefaultProfileIsCurrentAndShownInTheProperties()
        TestProgram.Start()
        Dim sBefore As String = OnUi(Function() MainWindow.getProfile("currentprofile"))
        Dim sDefault As String = OnUi(Function() Utilities.readINI("Parallax", "visual", "", 250))
        OnUi(Sub()
                 ClickWhenShown(Function() Forms.frmPopupTimedAndTerminate.cmdOK)
                 MainWindow.profileTraining("CreateProfile", "Study")
                 MainWindow.profileTraining("ChangeProfile", "Default Speech Profile")
                 MainWindow.mnuSelectProfile.PerformClick()
                 Forms.frmProfileSelectProfile.listProfiles.SelectedItem = "Study - e0"
                 Forms.frmProfileSelectProfile.ckDefault.Checked = True
                 ClickWhenShown(Function() Forms.frmPopupTimedAndTerminate.cmdOK)
                 Forms.frmProfileSelectProfile.cmdSelect.PerformClick()
                 MainWindow.mnuProfileSettings.PerformClick()
             End Sub)
        Assert.Equal("Study - e0", OnUi(Function() Forms.frmProfileProperties.lblCurrentProfile.Text))
        Assert.Equal("Study - e0", OnUi(Function() Forms.frmProfileProperties.lblDefaultProfile.Text))
        OnUi(Sub()
                 Forms.frmProfileProperties.cmdOK.PerformClick()
                 Utilities.writeINI("Parallax", "visual", sDefault)
                 MainWindow.profileTraining("ChangeProfile", sBefore)
             End Sub)
        Assert.True(OnUi(Function() MainWindow.Visible))
        Assert.Empty(TestProgram.Errors)
    End Sub

    <Fact>
    Public Sub ThreeUnknownPhrasesInARowBringUpTheQualityAlertThatTrainsOnYesOnly()
        TestProgram.Start()
        Dim sYes As String = SpeechLibLines(Sub() OnUi(Sub()
                                                           ClickWhenShown(Function() Forms.frmPopupButton.cmdYes)
                                                           Array.ForEach({"mumble", "mumble", "mumble"}, AddressOf MainWindow.rc.Hear)
                                                       End Sub))
        Assert.Contains("DisplayUI UserTraining", sYes)
        Dim sNo As String = SpeechLibLines(Sub() OnUi(Sub()
                                                          ClickWhenShown(Function() Forms.frmPopupButton.cmdNo)
                                                          Array.ForEach({"mumble", "mumble", "mumble"}, AddressOf MainWindow.rc.Hear)
                                                      End Sub))
        Assert.DoesNotContain("DisplayUI", sNo)
        Assert.True(OnUi(Function() MainWindow.mnuTraining.Enabled))
        Assert.Empty(TestProgram.Errors)
    End Sub

    ' Clicks the button once its dialog shows, for the program waits on the dialog.
    Friend Shared Sub ClickWhenShown(ByVal oButton As Func(Of Button))
        Dim oTimer As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler oTimer.Tick, Sub()
                                    If oButton().FindForm().Visible Then
                                        oTimer.Stop()
                                        oButton().PerformClick()
                                    End If
                                End Sub
        oTimer.Start()
    End Sub

    ' What the SpeechLib stand-in printed while the step ran.
    Private Shared Function SpeechLibLines(ByVal oStep As Action) As String
        Dim oError As TextWriter = Console.Error
        Dim oLines As New StringWriter()
        Console.SetError(oLines)
        Try
            oStep()
        Finally
            Console.SetError(oError)
        End Try
        Return oLines.ToString()
    End Function
End Class
