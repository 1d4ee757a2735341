' Shows what the speech engine heard and the current location on the form and in tray balloons,
' and moves tab pages between two tab strips and the holding collection tpc. hideTab moves a page
' whose Text matches from a strip into tpc, and showTab moves it back from tpc onto a strip.
' showHideTabs first sweeps nearly every page into tpc and then re-adds pages according to the
' cUsingTabs flags, so the calls' order sets the visible tab order. The rest resets the grammar
' rule after enough commands and wires buttons to other forms, printing and help.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Runtime.InteropServices
Imports sapi = SpeechLib
Imports iTunesLib

Partial Friend Class Mouse
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    Public WithEvents lstViewAPI As System.Windows.Forms.ListView
    Public WithEvents Label52 As System.Windows.Forms.Label
    Public WithEvents objApp As iTunesLib.iTunesApp
    Public WithEvents rc As SpeechLib.SpInProcRecoContext
#End Region

    ''' <summary>
    ''' Long text is cut at a word boundary so the label and balloon stay readable. Because result
    ''' is ByRef, the caller also sees the shortened text.
    ''' </summary>
    Public Sub giveFeedback_Renamed(ByRef result As Object)
        Try
            Dim x As Short
            If Not IsNothing(result) Then
                ' Example: for a 50-character result whose last space is at 47, the loop steps
                ' back to the first space at or before position 42 (say 40), and result becomes
                ' the first 39 characters plus "...".
                If Len(result) >= 45 Then
                    x = InStrRev(result, " ")
                    Do While x > 42 'So each line isnt longer then 42 characters
                        ' Each pass searches backwards from just before the space found last time,
                        ' so x only moves left.
                        x = InStrRev(result, " ", x - 1)
                    Loop
                    result = Strings.Left(result, x - 1) & "..."
                End If

                lblFeedback.Text = "I Heard: " & result
                ' Balloons off and unregistered shows an upgrade prompt instead. Balloons off and
                ' registered shows no balloon at all.
                If Utilities.bShowBalloons = False And bIsRegistered = False Then
                    NotifyIcon1.ShowBalloonTip(5000, "Click here to upgrade daltavo and re-enable hidden balloons", "I Heard: " & result, ToolTipIcon.None)
                ElseIf Utilities.bShowBalloons = True Then
                    NotifyIcon1.ShowBalloonTip(5000, "I Heard", result, ToolTipIcon.None)
                End If
            End If

        Catch ex As Exception
            ' The short code in each handler's message (here "MGFR") tells the error report which
            ' method failed.
            Call Utilities.RuntimeError("daltavo Error", ex.Message & vbNewLine & "MGFR" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Sub
    Public Sub giveFeedbackTooManyTabs(ByRef result As Object)
        NotifyIcon1.ShowBalloonTip(5000, "Too Many Browser Tabs Or Browser Windows Open", result, ToolTipIcon.Warning)
    End Sub

    Public Sub giveLocationFeedback(ByRef sZypLocation As String)
        Try
            ' The stored location is copied to "last" before it is overwritten, so these two
            ' writes must stay in this order.
            Call Utilities.writeINI("Lobuteha", "last", Utilities.readINI("Lobuteha", "location", "abc", 150))
            Call Utilities.writeINI("Lobuteha", "location", sZypLocation)

            ' The full location is already saved, and only the displayed copy is shortened. Since
            ' the parameter is ByRef, the caller's string changes too: 40 characters become 32
            ' plus "...", or 35.
            If Len(sZypLocation) >= 35 Then sZypLocation = Strings.Left(sZypLocation, 32) & "..."

            lblLocation.Text = "Current Location: " & sZypLocation
        Catch ex As Exception
            Call Utilities.RuntimeError("daltavo Error", ex.Message & vbNewLine & "FmouGLFB" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Sub

    Public Sub hideTab(ByRef sTabTag As String, ByRef oTabStrip As TabControl)
        Try
            ' A tag of "basic" is never hidden.
            If sTabTag = "basic" Then Exit Sub

            For Each oTab As TabPage In oTabStrip.TabPages
                If sTabTag = oTab.Text Then
                    ' The page is parked in tpc before removal so that showTab can find and
                    ' restore it later.
                    tpc.Add(oTab)
                    oTabStrip.TabPages.Remove(oTab)
                    ' Leaving the loop right after Remove stops enumeration of the collection that
                    ' was just changed.
                    Exit For
                End If
            Next

        Catch ex As Exception
            Call Utilities.RuntimeError("daltavo Error", ex.Message & vbNewLine & "FmouHdTb" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Sub
    '-------------------------------------------------------------------------------------
    Public Sub showTab(ByRef sTabTag As String, ByRef oTabStrip As TabControl)
        Try
            ' Only pages parked in tpc can be shown. A tag that is unknown or already on a strip
            ' does nothing.
            For Each oTab As TabPage In tpc
                If sTabTag = oTab.Text Then
                    oTabStrip.TabPages.Add(oTab)
                    tpc.Remove(oTab)
                    Exit For
                End If
            Next
        Catch ex As Exception
            Call Utilities.RuntimeError("daltavo Error", ex.Message & vbNewLine & "FmouShTb" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Sub
    Public Sub showHideTabs()
        Try

            ' ToList takes a snapshot, so removing pages inside the loop does not disturb the
            ' enumeration.
            For Each t As TabPage In tabStripBasic.TabPages.Cast(Of TabPage).ToList()
                ' The sweep keeps pages by Name, while hideTab and showTab match by Text.
                If t.Name <> "tabBasic" And t.Name <> "tabBasicBasic" Then
                    tpc.Add(t)
                    tabStripBasic.TabPages.Remove(t)
                End If
            Next

            For Each t As TabPage In TabStrip1.TabPages.Cast(Of TabPage).ToList()
                If t.Name <> "tabBasic" And t.Name <> "tabBasicBasic" Then
                    tpc.Add(t)
                    TabStrip1.TabPages.Remove(t)
                End If
            Next


            ' After the sweep, most pages sit in tpc, so hideTab calls usually find nothing on the
            ' strip. The showTab calls re-add pages at the end of the strip, in call order.
            If cUsingTabs.dictation = False Then
                Me.hideTab("Jot-A-Note Commands", tabStripBasic)
            Else
                Me.showTab("Jot-A-Note Commands", tabStripBasic)
            End If

            If cUsingTabs.stuff = False Then
                Me.hideTab("Stuff", TabStrip1)
            Else
                Me.showTab("Stuff", TabStrip1)
            End If

            If cUsingTabs.places = False Then
                Me.hideTab("Places", TabStrip1)
            Else
                Me.showTab("Places", TabStrip1)
            End If


            If cUsingTabs.fun = False Then
                Me.hideTab("Fun", TabStrip1)
            Else
                Me.showTab("Fun", TabStrip1)
            End If

            ' Custom, Gaming, API and Options are shown whatever the flags are.
            Me.showTab("Custom", TabStrip1)


            If cUsingTabs.music = False Then
                Me.hideTab("Music", TabStrip1)
            Else
                Me.showTab("Music", TabStrip1)
            End If

            If cUsingTabs.bookmark = False Then
                Me.hideTab("Bookmarks", TabStrip1)
            Else
                Me.showTab("Bookmarks", TabStrip1)
            End If

            If cUsingTabs.search = False Then
                Me.hideTab("Searches", TabStrip1)
            Else
                Me.showTab("Searches", TabStrip1)
            End If

            If cUsingTabs.social = False Then
                Me.hideTab("Social", TabStrip1)
            Else
                Me.showTab("Social", TabStrip1)
            End If

            Me.showTab("Gaming", TabStrip1)
            Me.showTab("API", TabStrip1)
            Me.showTab("Options", TabStrip1)

            ' If the sweep already moved Welcome into tpc, this call finds nothing to remove.
            Me.hideTab("Welcome", TabStrip1)

        Catch ex As Exception
            Call Utilities.RuntimeError("daltavo Error", ex.Message & vbNewLine & "FmouSHTbs" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Sub
    ''''''''''''''
    Public Sub resetGrammarDueToCounter()
        Try
            ' Once more than 10 commands have been counted, rule 0 is switched off and on twice.
            ' DoEvents lets pending messages run between the switches, and the counter restarts at
            ' 0.
            If commandCounter > 10 Then
                Grammar.CmdSetRuleIdState(0, sapi.SpeechRuleState.SGDSInactive)
                Application.DoEvents()
                Grammar.CmdSetRuleIdState(0, sapi.SpeechRuleState.SGDSActive)

                Grammar.CmdSetRuleIdState(0, sapi.SpeechRuleState.SGDSInactive)
                Application.DoEvents()
                Grammar.CmdSetRuleIdState(0, sapi.SpeechRuleState.SGDSActive)

                commandCounter = 0
            End If
        Catch ex As Exception
            Call Utilities.RuntimeError("daltavo Error", ex.Message & vbNewLine & "FmouRGDTC" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Sub
    Public Sub sessionLog()

    End Sub

    Private Sub btnGamingHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnGamingHelp.Click
        ' Reuses the gaming menu handler rather than duplicating its logic.
        mnuGaming_Click(mnuGaming, New System.EventArgs())
    End Sub

    Private Sub btnAdvanced_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnAdvanced.Click
        ' Opens the debug options form and hides this one.
        frmOptionsDebug.Show()
        Me.Hide()
    End Sub

    Private Sub btnPrintProfile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnPrintProfile.Click
        ' With no selection there is nothing to print. Otherwise the list box index is used
        ' directly as the index into lGameProfiles.
        If lboxGamingProfiles.SelectedIndex = -1 Then Exit Sub
        PrintCommandsFunctions.printGamingProfile(modPublicClassDeclarations.lGameProfiles(lboxGamingProfiles.SelectedIndex).cpc, modPublicClassDeclarations.lGameProfiles(lboxGamingProfiles.SelectedIndex).displayName, modPublicClassDeclarations.lGameProfiles(lboxGamingProfiles.SelectedIndex).startCommand)
    End Sub

    Private Sub ckBalloons_click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ckBalloons.Click
        ' The check state is written and then read back, so bShowBalloons follows the stored
        ' value.
        Call Utilities.writeINI("Balloons", "Display", ckBalloons.CheckState) 'Shows the Balloons on the Screen when used
        bShowBalloons = Utilities.readINI("Balloons", "Display", "abc", 250)
    End Sub

    Private Sub cmdAPIAdd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAPIAdd.Click
        z_frmAPINew.Show()
    End Sub

    Private Sub cmdAPIDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAPIDelete.Click
        frmPopupDeleteProfile.Show()
        frmPopupDeleteProfile.Tag = "api"
    End Sub

    Private Sub cmdAPIHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAPIHelp.Click
        Dim nRet As Integer
        'HTML help blogic
        nRet = HtmlHelp(Me.Handle.ToInt32, My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/tab_api.html", 0, 0)
    End Sub

End Class
