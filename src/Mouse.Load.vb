' Handles the main form's load event, which restores saved settings into the form's controls and
' fills the command lists. It then looks for installed chat and webcam programs and records each
' one found in cboChatList and the shared arChatClients table. The INI reads, registry reads and
' list loaders run in a fixed sequence, and each stage is logged with a GetTickCount timestamp.
' The form also has a helper that compares the shell32.dll major version against a required
' minimum.
Imports VB = Microsoft.VisualBasic

Partial Friend Class Mouse
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each step updates form controls or shared globals in turn. An exception in any step skips
    ''' everything after it and goes to the single Catch.
    ''' </summary>
    Private Sub Mouse_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try
            Dim sLing As String
            Dim sQ As String
            Dim nv As Short
            Dim key As Short
            Dim sInputStr As String
            Dim nLen As Integer
            ' The help file is resolved against the application's install directory, not the data
            ' folder.
            HelpProvider1.HelpNamespace = My.Application.Info.DirectoryPath & "\daltavo_r1.chm"
            Dim sLocation As String = readINI("Lobuteha", "location", "", 150)
            ' Both an empty string and "x" count as no stored location. The first is readINI's
            ' default here; the second is also checked.
            If sLocation <> "" And sLocation <> "x" Then
                lblLocation.Text = "Current location: " & sLocation
            Else
                lblLocation.Text = "Click To Set Location"
            End If
            Dim sql As String
            ' GetTickCount gives milliseconds, so the difference between two logged stages shows
            ' how long the step between them took.
            sql = "load daltavo flash logo on main form:   " & GetTickCount()
            debuglist(sql)
            WebBrowser1.Navigate(New Uri(dataFilesLoc & "\logo.html"))
            sMode = ""
            strLang = "English"
            sql = "form initialization:   " & GetTickCount()
            debuglist(sql)
            ' GetPrivateProfileString writes into a caller-supplied buffer of nLen characters.
            ' Seven characters hold "False" plus its terminator.
            sInputStr = Space(7)
            nLen = Len(sInputStr)
            glngSuccess = GetPrivateProfileString("Splash", "DisplayOnStart", "NotSet", sInputStr, nLen, dataFilesLoc & "\mouse.ini")
            ' Only the first four trimmed characters are compared, so "False" matches "Fals". If
            ' the default "NotSet" is returned, neither branch runs and the checkbox keeps its
            ' designer state.
            If VB.Left(Trim(sInputStr), 4) = "True" Then
                ckShowSplash.CheckState = System.Windows.Forms.CheckState.Checked
            ElseIf VB.Left(Trim(sInputStr), 4) = "Fals" Then
                ckShowSplash.CheckState = System.Windows.Forms.CheckState.Unchecked
            End If
            ' The same buffer is reused. A shorter result still leaves the compared first four
            ' characters correct.
            glngSuccess = GetPrivateProfileString("Main", "DisplayOnStart", "NotSet", sInputStr, nLen, dataFilesLoc & "\mouse.ini")
            If VB.Left(Trim(sInputStr), 4) = "True" Then
                ckShowMain.CheckState = System.Windows.Forms.CheckState.Checked
            ElseIf VB.Left(Trim(sInputStr), 4) = "Fals" Then
                ckShowMain.CheckState = System.Windows.Forms.CheckState.Unchecked
            End If
            ' The auto-start checkbox reflects whether a shortcut file exists in the startup
            ' folder, not an INI setting.
            If Dir(strLocStartUpDir & "\daltavo.lnk") <> "" Then
                ckAutoStart.CheckState = System.Windows.Forms.CheckState.Checked
            Else
                ckAutoStart.CheckState = System.Windows.Forms.CheckState.Unchecked
            End If
            sql = "load basic commands:   " & GetTickCount()
            debuglist(sql)
            ' The loaders run in this order, and each one is timed by the log line before it.
            Call loadBasicList()
            sql = "load dictation commands:   " & GetTickCount()
            debuglist(sql)
            Call loadDictationList()
            sql = "load social commands:   " & GetTickCount()
            debuglist(sql)
            Call loadSocialList()
            sql = "load API commands:   " & GetTickCount()
            debuglist(sql)
            Call loadApiProfiles()
            sql = "load gaming commands:   " & GetTickCount()
            debuglist(sql)
            Call loadGamingProfiles()
            sql = "load web commands:   " & GetTickCount()
            debuglist(sql)
            Call loadCommands()
            sql = "load custom commands:   " & GetTickCount()
            debuglist(sql)
            Call reloadCustomListview(lvwCustCommands1, dataFilesLoc & "\commands_customfree.xml")
            sql = "check for chat/webcam programs:   " & GetTickCount()
            debuglist(sql)
            Dim ProgramName2 As String
            Dim slash As String
            Dim sValue As String
            sValue = ""
            ' nv starts at 0 as a Short default. Each detected client is added to the combo and to
            ' column nv of arChatClients in the same step, so row 0 holds the display name and row
            ' 1 holds the launch path.
            If GetKeyValue(HKEY_CURRENT_USER, "SOFTWARE\America Online\AOL Instant Messenger (TM)\CurrentVersion\AppPath", "", sValue) = True Then
                If sValue <> "" Then
                    cboChatList.Items.Add("America Online")
                    arChatClients(0, nv) = "America Online"
                    arChatClients(1, nv) = sValue
                    nv = nv + 1
                End If
            End If
            Dim pListValues() As String
            pListValues = GetAllRegKeyValues(HKEY_LOCAL_MACHINE, "SOFTWARE\AOL\AIM\6\Shortcuts")
            ' Only arrays with more than one element are searched. The loop checks indexes 0 to
            ' UBound-1 and records only the first match.
            If UBound(pListValues) > 0 Then
                For key = 0 To UBound(pListValues) - 1
                    If InStr(pListValues(key), "AIM 6.lnk") <> 0 Then
                        cboChatList.Items.Add("America Online 6")
                        arChatClients(0, nv) = "America Online 6"
                        arChatClients(1, nv) = pListValues(key)
                        nv = nv + 1
                        Exit For
                    End If
                Next
            End If
            slash = ""
            If GetKeyValue(HKEY_LOCAL_MACHINE, "SOFTWARE\Classes\gtalk\shell\open\command", "", sValue) = True Then
                If sValue <> "" Then
                    ' Quotes are removed before cutting at the last backslash. For example,
                    ' "C:\A\B\run.exe" /x becomes C:\A\B\run.exe /x; the last backslash is at
                    ' position 7, so Left keeps "C:\A\B" and the fixed executable name is
                    ' appended. A value with no backslash makes Left raise an error, which lands
                    ' in the Catch.
                    sValue = Replace(sValue, Chr(34), "")
                    slash = InStrRev(sValue, "\")
                    sValue = VB.Left(sValue, slash - 1) & "\GoogleTalk.exe"
                    cboChatList.Items.Add("Google Talk")
                    arChatClients(0, nv) = "Google Talk"
                    arChatClients(1, nv) = sValue
                    nv = nv + 1
                End If
            End If
            ProgramName2 = ""
            If GetKeyValue(HKEY_LOCAL_MACHINE, "SOFTWARE\Classes\icq\shell\open\command", "", sValue) = True Then
                If sValue <> "" Then
                    ' Here the directory is cut first, and only a single leading quote is removed
                    ' afterwards. For example, "C:\P\q.exe" -1 gives the directory C:\P with the
                    ' leading quote stripped.
                    slash = InStrRev(sValue, "\")
                    sValue = VB.Left(sValue, slash - 1) & "\icq.exe"
                    If VB.Left(sValue, 1) = Chr(34) Then
                        sValue = VB.Right(sValue, Len(sValue) - 1)
                    End If
                    cboChatList.Items.Add("ICQ")
                    arChatClients(0, nv) = "ICQ"
                    arChatClients(1, nv) = sValue
                    nv = nv + 1
                End If
            End If
            ' These two entries store a fixed executable name rather than the path read from the
            ' registry.
            If GetKeyValue(HKEY_LOCAL_MACHINE, "Software\Microsoft\Windows\CurrentVersion\App Paths\MSNMSGR.EXE", "", sValue) = True Then
                If sValue <> "" Then
                    cboChatList.Items.Add("Windows Live Messenger 8.0")
                    arChatClients(0, nv) = "Windows Live Messenger 8.0"
                    arChatClients(1, nv) = "msnmsgr.exe"
                    nv = nv + 1
                End If
            End If
            If GetKeyValue(HKEY_LOCAL_MACHINE, "Software\Microsoft\Windows\CurrentVersion\App Paths\MSMSGS.EXE", "", sValue) = True Then
                If sValue <> "" Then
                    cboChatList.Items.Add("Windows Messenger 4/5")
                    arChatClients(0, nv) = "Windows Messenger 4/5"
                    arChatClients(1, nv) = "msnmsgr.exe"
                    nv = nv + 1
                End If
            End If
            ' No emptiness check is made here. A successful read alone adds the entry, and the
            ' stored path is a shortcut on the desktop.
            If GetKeyValue(HKEY_LOCAL_MACHINE, "Software\Classes\Trillian.SkinZip\shell\add\command", "", sValue) = True Then
                cboChatList.Items.Add("Trillian")
                arChatClients(0, nv) = "Trillian"
                arChatClients(1, nv) = GetSpecialFolderLocation(Environment.SpecialFolder.Desktop) & "\Trillian.lnk"
                nv = nv + 1
            End If
            ' Dir returns the first matching folder name. Two start-menu locations are tried, and
            ' the second one, when it matches, overwrites the first.
            If Dir(Environment.GetFolderPath(Environment.SpecialFolder.StartMenu) & "\programs\YAHOO! Messenger*", vbDirectory) <> "" Then
                ProgramName2 = Environment.GetFolderPath(Environment.SpecialFolder.StartMenu) & "\programs\" & Dir(Environment.GetFolderPath(Environment.SpecialFolder.StartMenu) & "\programs\YAHOO! Messenger*", vbDirectory)
            End If
            If Dir(GetSpecialFolderLocation(Environment.SpecialFolder.StartMenu) & "\programs\YAHOO! Messenger*", vbDirectory) <> "" Then
                ProgramName2 = GetSpecialFolderLocation(Environment.SpecialFolder.StartMenu) & "\programs\" & Dir(GetSpecialFolderLocation(Environment.SpecialFolder.StartMenu) & "\programs\YAHOO! Messenger*", vbDirectory)
            End If
            If ProgramName2 <> "" Then
                cboChatList.Items.Add("Yahoo Messenger")
                arChatClients(0, nv) = "Yahoo Messenger"
                ' The stored path is the first file inside the matched folder whose name fits the
                ' same pattern.
                arChatClients(1, nv) = ProgramName2 & "\" & Dir(ProgramName2 & "\YAHOO! Messenger*")
                nv = nv + 1
            End If
            ' A stored "x" means no program was chosen. The read default is "abc", so a missing
            ' key still counts as a selection.
            If readINI("Webcam", "WebcamName", "abc", 50) <> "x" Then
                sChatClient = readINI("Webcam", "Webcam", "abc", 150)
                sChatClientName = readINI("Webcam", "WebcamName", "abc", 50)
                If sChatClient <> "" And IsDBNull(sChatClient) = False Then
                    lblWebcamSelected.Text = "Opens the program: " & sChatClientName
                Else
                    lblWebcamSelected.Text = "No webcam or chat program is selected"
                End If
            Else
                lblWebcamSelected.Text = "No webcam or chat program is selected"
            End If
            ' The listening indicator starts with the image at index 1 of ImageList1.
            pctListening.Image = ImageList1.Images(1)
            ' The balloon shows for 5000 ms only when rsp.newVersMsg holds a message.
            If rsp.newVersMsg <> "" Then
                NotifyIcon1.ShowBalloonTip(5000, "Message From Daltavo", rsp.newVersMsg & vbCrLf & vbCrLf & "(daltavo is now awake and listening for your voice commands!)", ToolTipIcon.Info)
            End If
            ' When bKill is set, a value is read and decrypted from the INI. If that value is
            ' present, the main form is hidden and frmBrowserMessage, tagged "kill", shows the
            ' named file from the data folder. Otherwise a 10-second timed dialog is shown.
            If bKill = True Then
                Dim sKill As String = decryptXML(oManageTrial.readINI("Kalamazoo", "Luckiamute", "", 100))
                If sKill <> "" And sKill <> "x" Then
                    If frmProgressBar2.Visible = True Then
                        frmProgressBar2.Close()
                    End If
                    ' DoEvents lets the hide and any pending close be processed before the message
                    ' form opens.
                    Me.Hide()
                    Application.DoEvents()
                    frmBrowserMessage.Tag = "kill"
                    frmBrowserMessage.WebBrowser1.Navigate(dataFilesLoc & "\" & sKill)
                    frmBrowserMessage.Show()
                    Application.DoEvents()
                Else
                    Call callTimedDialog("daltavo Is Shutting Down", "This edition of daltavo is no longer valid.  Please check http://www.voiceapp.example for details and for the latest version of daltavo to download", 10000, True)
                End If
            End If
            Me.Cursor = System.Windows.Forms.Cursors.Default
            ' "x" (missing) and "0" both play the built-in welcome sound. "1" plays the WAV path
            ' stored under "fania" if that file is found, and otherwise shows a 5-second notice.
            ' Any other value plays nothing.
            sLing = readINI("Auglaize", "intellect", "x", 10)
            If sLing = "x" Then
                My.Computer.Audio.Play(My.Resources.Resources.welcome, AudioPlayMode.Background)
            Else
                If sLing = "0" Then
                    My.Computer.Audio.Play(My.Resources.Resources.welcome, AudioPlayMode.Background)
                ElseIf sLing = "1" Then
                    sQ = readINI("Auglaize", "fania", "x", 250)
                    If sQ <> "" And sQ <> "x" AndAlso findFile(sQ) Then
                        My.Computer.Audio.Play(sQ, AudioPlayMode.Background)
                    Else
                        Call callTimedDialog("Missing WAV File", "Could not find the Intro WAV file", 5000, True)
                    End If
                End If
            End If
            NotifyIcon1.ShowBalloonTip(5000, "Welcome To Daltavo", "Daltavo is now awake and listening for your voice commands!", ToolTipIcon.None)

        Catch ex As Exception
            ' Failures are reported through RuntimeError with the stack trace instead of being
            ' rethrown, so the form still opens even if loading is only partly complete.
            Call RuntimeError("daltavo Error", ex.Message & vbCrLf & "fmou_L" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Sub
    ''' <summary>
    ''' The function returns True only when every step succeeds and the shell32.dll major version is
    ''' at least the given value. Any failure leaves the default of False.
    ''' </summary>
    Private Function IsShellVersion(ByVal version As Integer) As Boolean
        Try
            Dim buffer() As Byte
            Dim lpBuffer As Integer
            Dim dwHandle As Integer
            Dim res As Integer
            Dim ver As Short
            Dim pos As Integer
            'look for shell version of...
            res = GetFileVersionInfoSize("shell32.dll", dwHandle)
            If res > 0 Then
                ReDim buffer(res - 1)
                Call GetFileVersionInfo("shell32.dll", 0, res, buffer(0))
                ' The "\" query returns a pointer to the fixed file-info block. The 16-bit value
                ' at offset 10 is the high word of the file version's most significant DWORD,
                ' which is the major version.
                If VerQueryValue(buffer(0), "\", lpBuffer, dwHandle) = 1 Then
                    pos = lpBuffer + 10
                    CopyMemory(ver, pos, 2)
                    IsShellVersion = ver >= version
                End If
            End If
        Catch ex As Exception
            Call RuntimeError("daltavo Error", ex.Message & vbCrLf & "FmouISVer" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Function
End Class
