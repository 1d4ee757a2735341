''' <summary>
''' Lets the user choose, separately for the startup intro sound and for the voice-search signal,
''' between the default sound, a custom WAV file or no sound. Load reads a mode and a path for each
''' from the "Auglaize" INI section, checks the matching radio button and fills the path label, and
''' the label's text is where the chosen path is kept until Save writes it back. The CheckedChanged
''' handlers show a label only while its custom option is checked, and the Browse buttons rely on
''' this. The Test buttons play the current choice without saving anything. Save validates both
''' custom paths, writes both mode/path pairs and closes, while Cancel closes without writing.
''' </summary>
Public Class frmOptionsAudio

    ''' <summary>
    ''' Checking the custom option first also shows the path label through its CheckedChanged
    ''' handler. A chosen file's name then goes to the label, and that text is what Save stores as
    ''' the custom path.
    ''' </summary>
    Private Sub btnBrowseBeep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseBeep.Click
        optBeepCustom.Checked = True
        Mouse.CommonDialog1Open.Title = "Select A WAV File"
        Mouse.CommonDialog1Open.Filter = "Sounds (*.wav)|*.wav"
        Mouse.CommonDialog1Open.DefaultExt = ".wav"
        If Mouse.CommonDialog1Open.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            lblBeep.Text = Mouse.CommonDialog1Open.FileName
        End If
    End Sub

    ''' <summary>
    ''' Works like the beep Browse button but for the intro. If the dialog is cancelled, custom
    ''' stays checked and the label keeps its old text, which may still be Load's placeholder.
    ''' </summary>
    Private Sub btnIntoBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIntroBrowse.Click
        optIntroCustom.Checked = True
        Mouse.CommonDialog1Open.Title = "Select A WAV File"
        Mouse.CommonDialog1Open.Filter = "Sounds (*.wav)|*.wav"
        Mouse.CommonDialog1Open.DefaultExt = ".wav"
        If Mouse.CommonDialog1Open.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            lblIntro.Text = Mouse.CommonDialog1Open.FileName
        End If
    End Sub

    ''' <summary>
    ''' Closes without calling writeINI, so nothing chosen on the form is stored.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnTestIntro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestIntro.Click
        Try
            ' Load normally leaves exactly one option checked, so this guard mainly matters if
            ' Load's Try block failed before setting any of them.
            If optIntroDefault.Checked = False And optIntroCustom.Checked = False And optIntroNothing.Checked = False Then
                Call Utilities.callTimedDialog("Nothing Selected", "You must select an option first", 5000, True)
                Exit Sub
            End If

            If optIntroDefault.Checked = True Then 'default intro
                ' The built-in intro comes from an embedded resource rather than a file, so it
                ' needs no existence check.
                My.Computer.Audio.Play(My.Resources.Resources.welcome, AudioPlayMode.Background)
            ElseIf optIntroCustom.Checked = True Then 'custom wave file
                ' Only an empty label counts as "not defined" here. If custom was checked without
                ' browsing, the label holds Load's placeholder, which is passed to findFile and
                ' ends in the "Missing File" dialog.
                If lblIntro.Text <> "" Then 'intro wav file is defined
                    If FileFunctions.findFile(lblIntro.Text) = True Then 'it exists
                        My.Computer.Audio.Play(lblIntro.Text)
                    Else
                        Call Utilities.callTimedDialog("Missing File", "Cannot find the selected WAV file", 5000, True) 'it does not exist
                    End If
                Else 'intro wav file is NOT defined
                    Call Utilities.callTimedDialog("Select A File", "Please select a WAV file first", 5000, True)
                End If
            ElseIf optIntroNothing.Checked = True Then
                Call Utilities.callTimedDialog("No Intro Will Play", "You have chosen not to play an intro when daltavo opens", 5000, True)
            End If
        Catch ex As Exception
            ' The short tag in the message identifies which handler raised the error, and each
            ' handler passes its own.
            Call Utilities.RuntimeError("daltavo Error", ex.Message & vbCrLf & "fOA_BTI_C" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try

        Exit Sub
    End Sub

    Private Sub btnTestBeep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestBeep.Click
        Try
            If optBeepDefault.Checked = False And optBeepCustom.Checked = False And optBeepNothing.Checked = False Then
                Call Utilities.callTimedDialog("Nothing Selected", "You must select an option first", 5000, True)
                Exit Sub
            End If

            If optBeepDefault.Checked = True Then
                ' The default signal is a generated 500 Hz tone lasting 200 ms rather than a sound
                ' file.
                Console.Beep(500, 200)
            ElseIf optBeepCustom.Checked = True Then 'custom wave file
                If lblBeep.Text <> "" Then
                    If FileFunctions.findFile(lblBeep.Text) = True Then
                        My.Computer.Audio.Play(lblBeep.Text)
                    Else
                        Call Utilities.callTimedDialog("Missing File", "Cannot find the selected WAV file", 5000, True)
                    End If
                Else
                    Call Utilities.callTimedDialog("Select A File", "Please select a WAV file first", 5000, True)
                End If
            ElseIf optBeepNothing.Checked = True Then
                Call Utilities.callTimedDialog("No Signal Will Play", "You have chosen not to play any sound as signal during a voice search", 5000, True)
            End If
        Catch ex As Exception
            Call Utilities.RuntimeError("daltavo Error", ex.Message & vbCrLf & "fOA_BTB_C" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
        Exit Sub
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' Runs before any validation, so it happens on every Save click, including clicks
            ' refused just below.
            Call Utilities.oManageTrial.addUse()

            ' Refuses to store custom mode with no path behind it (an empty label or Load's placeholder).
            If (lblIntro.Text = "" Or lblIntro.Text = "File Path Of Selected Custom WAV File") And optIntroCustom.Checked = True Then
                Call Utilities.callTimedDialog("Unable To Save Settings", "No custom WAV file was selected for Intro", 5000, True)
                Exit Sub
            End If

            If (lblBeep.Text = "" Or lblBeep.Text = "File Path Of Selected Custom WAV File") And optBeepCustom.Checked = True Then
                Call Utilities.callTimedDialog("Unable To Save Settings", "No custom WAV file was selected for Voice Search Sound", 5000, True)
                Exit Sub
            End If

            ' Both variables are reused for the intro pair and then the beep pair. If no beep
            ' option is checked, the second pair of writes repeats the intro's values. If no intro
            ' option is checked, the first pair writes empty strings.
            Dim val, val2 As String
            val = ""
            val2 = ""

            ' Modes are stored as "0" for default, "1" for custom and "2" for nothing. The path
            ' key gets "x" for every mode except custom, and Load reads "x" back as no path.
            If optIntroDefault.Checked = True Then
                val = "0"
                val2 = "x"
            ElseIf optIntroCustom.Checked = True Then
                val = "1"
                val2 = lblIntro.Text
            ElseIf optIntroNothing.Checked = True Then
                val = "2"
                val2 = "x"
            End If
            ' The intro is stored under "intellect" (mode) and "fania" (path). The beep is stored
            ' under "benedict" and "franklin" further down, and Load reads back the same four
            ' keys.
            Call Utilities.writeINI("Auglaize", "intellect", val)
            Call Utilities.writeINI("Auglaize", "fania", val2)

            If optBeepDefault.Checked = True Then
                val = "0"
                val2 = "x"
            ElseIf optBeepCustom.Checked = True Then
                val = "1"
                val2 = lblBeep.Text
            ElseIf optBeepNothing.Checked = True Then
                val = "2"
                val2 = "x"
            End If
            Call Utilities.writeINI("Auglaize", "benedict", val)
            Call Utilities.writeINI("Auglaize", "franklin", val2)

            Call Utilities.callTimedDialog("Settings Saved", "Your changes have been saved", 5000, True)

            ' Reached only after all four keys are written. A refused save returns early above and
            ' leaves the form open.
            Me.Close()
        Catch ex As Exception
            Call Utilities.RuntimeError("daltavo Error", ex.Message & vbCrLf & "fOA_BS_C" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
        Exit Sub
    End Sub

    Private Sub txtBeep_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        optBeepCustom.Checked = True
    End Sub

    Private Sub frmOptionsAudio_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim mixed As String

            ' "x" is the fallback when the key is missing. A missing key, "0" or any unrecognised
            ' value all end in the same default state, so a damaged file still loads.
            Dim val As String = Utilities.readINI("Auglaize", "intellect", "x", 10)
            If val = "x" Then
                optIntroDefault.Checked = True
                ' The placeholder is kept as hidden text. Save checks for this exact string, so
                ' changing it here means changing it in btnSave_Click too.
                lblIntro.Text = "File Path Of Selected Custom WAV File"
                lblIntro.Visible = False
            ElseIf val = "0" Then
                optIntroDefault.Checked = True
                lblIntro.Text = "File Path Of Selected Custom WAV File"
                lblIntro.Visible = False
            ElseIf val = "1" Then
                ' A stored path of "x" becomes an empty label. For example, mode "1" with path "x"
                ' loads as custom with no file, and Save then refuses to store it until a file is
                ' chosen.
                mixed = Utilities.readINI("Auglaize", "fania", "x", 250)
                If mixed = "x" Then mixed = ""

                ' Checking custom already makes the label visible through its CheckedChanged
                ' handler. The explicit Visible line below only repeats that.
                optIntroCustom.Checked = True
                lblIntro.Text = mixed
                lblIntro.Visible = True
            ElseIf val = "2" Then
                optIntroNothing.Checked = True
                lblIntro.Text = "File Path Of Selected Custom WAV File"
                lblIntro.Visible = False
            Else
                optIntroDefault.Checked = True
                lblIntro.Text = "File Path Of Selected Custom WAV File"
                lblIntro.Visible = False
            End If

            ' The beep pair uses the same decoding as the intro pair, just with the "benedict" and
            ' "franklin" keys.
            val = Utilities.readINI("Auglaize", "benedict", "x", 10)
            If val = "x" Then
                optBeepDefault.Checked = True
                lblBeep.Text = "File Path Of Selected Custom WAV File"
                lblBeep.Visible = False
            ElseIf val = "0" Then
                optBeepDefault.Checked = True
                lblBeep.Text = "File Path Of Selected Custom WAV File"
                lblBeep.Visible = False
            ElseIf val = "1" Then
                ' The path is read only when the mode is custom, so a leftover path stored under
                ' another mode is never shown.
                mixed = Utilities.readINI("Auglaize", "franklin", "x", 250)
                If mixed = "x" Then mixed = ""

                optBeepCustom.Checked = True
                lblBeep.Text = mixed
                lblBeep.Visible = True
            ElseIf val = "2" Then
                optBeepNothing.Checked = True
                lblBeep.Text = "File Path Of Selected Custom WAV File"
                lblBeep.Visible = False
            Else
                optBeepDefault.Checked = True
                lblBeep.Text = "File Path Of Selected Custom WAV File"
                lblBeep.Visible = False
            End If
        Catch ex As Exception
            Call Utilities.RuntimeError("daltavo Error", ex.Message & vbCrLf & "fOA_L" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try

        Exit Sub
    End Sub

    ''' <summary>
    ''' The six CheckedChanged handlers tie each label's visibility to its group's radio buttons,
    ''' showing it only for the custom option.
    ''' </summary>
    Private Sub optIntroNothing_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optIntroNothing.CheckedChanged
        lblIntro.Visible = False
    End Sub

    Private Sub optIntroDefault_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optIntroDefault.CheckedChanged
        lblIntro.Visible = False
    End Sub

    Private Sub optIntroCustom_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optIntroCustom.CheckedChanged
        lblIntro.Visible = True
    End Sub

    Private Sub optBeepNothing_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optBeepNothing.CheckedChanged
        lblBeep.Visible = False
    End Sub

    Private Sub optBeepDefault_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optBeepDefault.CheckedChanged
        lblBeep.Visible = False
    End Sub

    Private Sub optBeepCustom_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optBeepCustom.CheckedChanged
        ' btnBrowseBeep_Click checks custom before opening the dialog, so this handler makes the
        ' path label visible before a file is picked.
        lblBeep.Visible = True
    End Sub

End Class
