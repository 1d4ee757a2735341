' Builds the voice-command reference lists shown on this form, and handles two helper jobs:
' reading the active window's title and auto-filling a site login page. For login, the code checks
' that encrypted credentials are stored, copies an HTML template, writes the decrypted user ID and
' password into its input elements, and opens the filled copy. The filled copies stay on disk
' until tempFileCleanUp deletes them by the same fixed names. Every public method catches its own
' exceptions and reports them through RuntimeError with a short location tag.
Imports System.Xml

Partial Friend Class Mouse
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rebuilds four list views from scratch. Columns are cleared as well as Items, so calling this
    ''' again does not stack extra columns or duplicate rows. The first two lists pair a phrase with
    ''' a description. The search and "other" lists hold phrases only, which is why their With
    ''' blocks add no subitems.
    ''' </summary>
    Public Sub LoadMusicList()
        Try

            'this is for lstViewMusicBasic

            lstViewMusicBasic.Items.Clear()
            ' Clearing first makes indexes 0 and 1 valid insert positions. The key and the header
            ' text are the same string, and the last argument is the column width.
            lstViewMusicBasic.Columns.Clear()
            lstViewMusicBasic.Columns.Insert(0, " Word(s)", " Word(s)", 90)
            lstViewMusicBasic.Columns.Insert(1, " Music Playlist Actions", " Music Playlist Actions", 226)
            ' Items.Add returns the new ListViewItem, so the With block attaches the description
            ' to the same row as its second column.
            With lstViewMusicBasic.Items.Add("music library")
                .SubItems.Add("goes to the music library")
            End With

            With lstViewMusicBasic.Items.Add("radio library")
                .SubItems.Add("goes to the radio library")
            End With

            With lstViewMusicBasic.Items.Add("movie library")
                .SubItems.Add("goes to the movie library")
            End With

            With lstViewMusicBasic.Items.Add("tv library")
                .SubItems.Add("goes to the tv library")
            End With

            With lstViewMusicBasic.Items.Add("podcast library")
                .SubItems.Add("goes to the podcast library")
            End With

            With lstViewMusicBasic.Items.Add("next track")
                .SubItems.Add("starts next track in the current playlist")
            End With

            With lstViewMusicBasic.Items.Add("previous track")
                .SubItems.Add("starts previous track in the current playlist")
            End With

            With lstViewMusicBasic.Items.Add("fast forward")
                .SubItems.Add("begins fast forwarding the current track")
            End With

            With lstViewMusicBasic.Items.Add("rewind music")
                .SubItems.Add("begins rewinding the current track")
            End With

            With lstViewMusicBasic.Items.Add("resume music")
                .SubItems.Add("resumes from rewind/fast forward modes")
            End With

            With lstViewMusicBasic.Items.Add("repeat music")
                .SubItems.Add("replays the currently playing track")
            End With

            With lstViewMusicBasic.Items.Add("mute music")
                .SubItems.Add("mutes the music player")
            End With

            With lstViewMusicBasic.Items.Add("unmute music")
                .SubItems.Add("un-mutes the music player")
            End With

            'this is for lstViewPlay

            lstViewPlay.Items.Clear()
            ' Same layout as the basic list. Only the header text and a one-pixel-wider second
            ' column differ.
            lstViewPlay.Columns.Clear()
            lstViewPlay.Columns.Insert(0, " Word(s)", " Word(s)", 90)
            lstViewPlay.Columns.Insert(1, " On/Off & Music Player Actions", " On/Off & Music Player Actions", 227)

            With lstViewPlay.Items.Add("play music")
                .SubItems.Add("opens the music player")
            End With

            With lstViewPlay.Items.Add("pause music")
                .SubItems.Add("pauses the music player")
            End With

            With lstViewPlay.Items.Add("stop music")
                .SubItems.Add("stops the music player")
            End With

            With lstViewPlay.Items.Add("quit music")
                .SubItems.Add("closes the music player")
            End With

            With lstViewPlay.Items.Add("show player")
                .SubItems.Add("displays the music player")
            End With

            With lstViewPlay.Items.Add("mini player")
                .SubItems.Add("toggles between mini player & full size player")
            End With

            With lstViewPlay.Items.Add("music store")
                .SubItems.Add("opens the home page of the music store")
            End With

            'this is for lstViewMusicSearch

            lstViewMusicSearch.Items.Clear()
            lstViewMusicSearch.Columns.Clear()
            ' A single-column list, so each added phrase fills a row on its own.
            lstViewMusicSearch.Columns.Insert(0, "Searches****", "Searches****", 136)
            With lstViewMusicSearch.Items.Add("search music")

            End With
            With lstViewMusicSearch.Items.Add("spellsearch music")

            End With
            With lstViewMusicSearch.Items.Add("search music store")

            End With
            With lstViewMusicSearch.Items.Add("spellsearch music store")

            End With
            With lstViewMusicSearch.Items.Add("search music playlist")

            End With
            With lstViewMusicSearch.Items.Add("spellsearch music playlist")

            End With
            With lstViewMusicSearch.Items.Add("search movies")

            End With
            With lstViewMusicSearch.Items.Add("search tv")

            End With
            With lstViewMusicSearch.Items.Add("search podcasts")

            End With

            'this is for lstViewMusicOther

            lstViewMusicOther.Items.Clear()
            lstViewMusicOther.Columns.Clear()
            lstViewMusicOther.Columns.Insert(0, " Other****", " Other****", 136)
            With lstViewMusicOther.Items.Add("create playlist")

            End With
            With lstViewMusicOther.Items.Add("spellcreate music playlist")

            End With
            With lstViewMusicOther.Items.Add("music volume")

            End With
        Catch ex As Exception
            ' An exception here abandons the rebuild, so a list can be left partly filled.
            Call RuntimeError("daltavo Error", ex.Message & ControlChars.CrLf & "fmou_LDL" & ControlChars.CrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Sub

    ''' <summary>
    ''' No return type is declared, so the result is an Object.
    ''' </summary>
    Public Function getWindowName_Active()

        Try

            Dim atHWND As Integer
            Dim atTITLE As String
            atHWND = GetForegroundWindow()
            Dim lInfo As Integer
            Dim lLength As Integer
            ' The buffer is one character longer than the title to leave room for the terminator.
            ' For example, a title "Notepad" has length 7 and gets an 8-space buffer;
            ' GetWindowText then reports 7 copied characters.
            lLength = GetWindowTextLength(atHWND)
            atTITLE = Space(lLength + 1)
            lInfo = GetWindowText(atHWND, atTITLE, lLength + 1)
            ' Left trims the trailing padding space. When GetWindowText reports 0, no value is
            ' assigned and the function returns Nothing.
            If lInfo > 0 Then getWindowName_Active = Strings.Left(atTITLE, lInfo)
        Catch ex As Exception
            Call RuntimeError("daltavo Error", ex.Message & ControlChars.CrLf & "FmouGWNA" & ControlChars.CrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Function

    ''' <summary>
    ''' The userID and passWord locals hold the id attributes of the page's input elements, not
    ''' credentials. The real values go into myUserID and myPassWord.
    ''' </summary>
    Public Function login(ByVal siteName As String) As Short
        Try
            Dim myStrPath As String = ""
            Dim userID As String = ""
            Dim passWord As String = ""
            Dim myPath As String = ""
            Dim myUserID As String = ""
            Dim myPassWord As String = ""

            Dim objDOM As New XmlDocument
            Dim objElement As XmlElement
            Dim objNode As XmlNode
            Dim objNodeList As XmlNodeList
            Dim sValue As String

            Select Case siteName
                Case "myspace"
                    ' Entries "a" and "b" in the site's section are treated as unset when they
                    ' read back as "x", the third argument passed, or as empty. In that case the
                    ' user is sent to setup and nothing is written.
                    If readINI("Miami", "a", "x", 150) = "x" Or readINI("Miami", "a", "x", 150) = "" Or readINI("Miami", "b", "x", 150) = "x" Or readINI("Miami", "b", "x", 150) = "" Then
                        Call missingCredential("MySpace")
                        Exit Function
                    End If
                    ' Both entries are stored encrypted and only decrypted here, just before they
                    ' go into the page.
                    myUserID = oCrypt.DecryptMessage(readINI("Miami", "a", "x", 750))
                    myPassWord = oCrypt.DecryptMessage(readINI("Miami", "b", "x", 750))
                    myPath = dataFilesLoc & "\template_myspace.html"
                    myStrPath = dataFilesLoc & "\myspace.html"
                    userID = "ctl00_ctl00_Main_cpMain_SplashDisplay_ctl00_Email_Textbox"
                    passWord = "ctl00_ctl00_Main_cpMain_SplashDisplay_ctl00_Password_Textbox"
                Case "facebook"
                    If readINI("Flatrock", "a", "x", 150) = "x" Or readINI("Flatrock", "a", "x", 150) = "" Or readINI("Flatrock", "b", "x", 150) = "x" Or readINI("Flatrock", "b", "x", 150) = "" Then
                        Call missingCredential("Facebook")
                        Exit Function
                    End If
                    myUserID = oCrypt.DecryptMessage(readINI("Flatrock", "a", "x", 750))
                    myPassWord = oCrypt.DecryptMessage(readINI("Flatrock", "b", "x", 750))
                    myPath = dataFilesLoc & "\template_facebook.html"
                    myStrPath = dataFilesLoc & "\facebook.html"
                    userID = "email"
                    passWord = "pass"
                Case "bebo"
                    If readINI("bismuth", "a", "x", 150) = "x" Or readINI("bismuth", "a", "x", 150) = "" Or readINI("bismuth", "b", "x", 150) = "x" Or readINI("bismuth", "b", "x", 150) = "" Then
                        Call missingCredential("Bebo")
                        Exit Function
                    End If
                    myUserID = oCrypt.DecryptMessage(readINI("bismuth", "a", "x", 750))
                    myPassWord = oCrypt.DecryptMessage(readINI("bismuth", "b", "x", 750))
                    myPath = dataFilesLoc & "\template_bebo.html"
                    myStrPath = dataFilesLoc & "\bebo.html"
                    userID = "EmailUsername"
                    passWord = "Password"
            End Select
            ' Any other siteName matches no case and leaves the paths empty, so the file steps
            ' below fail into the Catch. A previous filled copy is deleted first; the template is
            ' only copied, so it stays blank for reuse.
            If Dir$(myStrPath) <> "" Then Kill(myStrPath)
            FileCopy(myPath, myStrPath)
            ' XmlDocument.Load needs well-formed markup, so a template that is not valid XML
            ' throws here.
            objDOM.Load(myStrPath)
            objNodeList = objDOM.GetElementsByTagName("input")
            ' Each input element's id is compared with both target ids. Only the matches get a
            ' value attribute, and all other inputs are saved unchanged.
            For Each objNode In objNodeList
                objElement = objNode
                sValue = objElement.GetAttribute("id")
                If sValue = userID Then
                    objElement.SetAttribute("value", myUserID)
                ElseIf sValue = passWord Then
                    objElement.SetAttribute("value", myPassWord)
                End If
            Next
            objDOM.Save(myStrPath)
            ' The saved copy, now holding the plain-text credentials, is passed to ShellExecuteURL
            ' to open.
            ShellExecuteURL(0, vbNullString, myStrPath, vbNullString, vbNullString, 1)
            objDOM = Nothing
            ' Records that filled copies now exist on disk.
            bCleanUpTemplates = True
        Catch ex As Exception
            Call RuntimeError("daltavo Error", ex.Message & ControlChars.CrLf & "FmouLog" & ControlChars.CrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Function

    ''' <summary>
    ''' siteName is only read, despite being passed ByRef. Hiding this form and showing
    ''' frmSocialSetup sends the user to enter the missing details.
    ''' </summary>
    Public Sub missingCredential(ByRef siteName As String)
        Call callTimedDialog("Cannot log onto " & siteName, "You must first fill in your " & siteName & " login information", 4000, True)
        Me.Hide()
        frmSocialSetup.Show()
    End Sub

    Public Sub tempFileCleanUp()
        Try
            ' Each Dir$ check skips the Kill when a copy is absent. An exception stops the
            ' remaining deletions, and the templates are never touched.
            If Dir$(dataFilesLoc & "\myspace.html") <> "" Then Kill(dataFilesLoc & "\myspace.html")
            If Dir$(dataFilesLoc & "\facebook.html") <> "" Then Kill(dataFilesLoc & "\facebook.html")
            If Dir$(dataFilesLoc & "\bebo.html") <> "" Then Kill(dataFilesLoc & "\bebo.html")
        Catch ex As Exception
            Call RuntimeError("daltavo Error", ex.Message & ControlChars.CrLf & "fmouPtfcu" & ControlChars.CrLf & "err", "", "", ex.StackTrace, "", False)
        End Try

    End Sub

End Class
