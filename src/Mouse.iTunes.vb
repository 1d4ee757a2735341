' Runs iTunes through its COM interface in response to recognised speech phrases, and moves a
' speech grammar between command rules and dictation. checkiTunes is the entry point. It matches a
' phrase and starts iTunes through findiTunes and getiTunes while biTunesRunning is False. It then
' either acts at once, or stores the phrase in itunesSearch and turns on dictation through
' itunesSearchPart1 or itunesSpellSearchPart1, so that the next result becomes the term and
' setToCnC or itunesStoreSearch restores the command rules. objApp, biTunesRunning and
' itunesSearch are class-level state that these calls share. Playlist lookups go through
' getPlayList, and a few form menu and link handlers sit alongside.
Imports System.IO.IsolatedStorage
Imports System.Security.Cryptography
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic
Partial Friend Class Mouse
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Hides each of the other listed panels so that only fmvoiceCommands stays visible.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        fmClientCommands.Visible = False
        fmcustomCommands.Visible = False
        fmFirstTime.Visible = False
        fmMouseConfig.Visible = False
        fmwebCommands.Visible = False
        fmStuff.Visible = False
        fmFun.Visible = False

        fmvoiceCommands.Visible = True

    End Sub
    Private Sub WebBrowser5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles WebBrowser5.GotFocus


    End Sub
    Private Sub mnuMuteDaltavo_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMuteDaltavo.Click
        Call muteUnmute(0)

    End Sub
    Private Sub mnuSysTrayShow_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSysTrayShow.Click
        Me.Show()

    End Sub
    Private Sub mnuSysTrayClose_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSysTrayClose.Click
        Call Exit_Click()


    End Sub
    ''' <summary>
    ''' this sub tells the user that iTunes are missing.  It doesn't seem to be installed. 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub iTunesIsMissing()
        Dim cmdString As String
        Dim argString As String
        Dim aryArgs As Boolean
        Dim iDilogTimer As Short


        cmdString = "iTunes is missing"
        argString = "daltavo could not find iTunes.  It may not be installed or is not working.  Please install or reinstall iTunes"
        ' The value is passed to callTimedDialog as its timer, and 6000 fits within the Short
        ' range of 32767.
        iDilogTimer = 6000

        aryArgs = True
        Call callTimedDialog(cmdString, argString, iDilogTimer, aryArgs)

    End Sub
    ''' <summary>
    ''' this function looks up iTunes's location in the registry
    ''' </summary>
    ''' <param name="objApp">home of iTunes this object should be passed by ref</param>
    ''' <returns>it returns true if found</returns>
    ''' <remarks></remarks>
    Public Function findiTunes(ByRef objApp As Object) As Boolean
        Dim sFileName As String
        Dim bCheck As Boolean

        Try
            sFileName = ""
            ' Reads the default value of the iTunes open command under HKEY_CLASSES_ROOT into
            ' sFileName by reference; the result rests only on whether any text came back, not on
            ' bCheck.
            bCheck = GetKeyValue(HKEY_CLASSES_ROOT, "iTunes\shell\open\command", "", sFileName)
            If sFileName <> "" Then
                findiTunes = True
            ElseIf sFileName = "" Then
                findiTunes = False


            End If

        Catch ex As Exception
            ' After the report the function returns False, the default for a Boolean result that
            ' was never set.
            Call RuntimeError("daltavo Error", ex.Message & vbCrLf & "fMouFit" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Function
    Public Sub getiTunes()
        Try
            ' Creating the COM object connects to iTunes. biTunesRunning is set only after that
            ' succeeds, so any failure leaves it False and checkiTunes stops there.
            objApp = New iTunesLib.iTunesAppClass
            biTunesRunning = True
        Catch
            Call callTimedDialog("iTunes may be busy", "iTunes may be busy.  Please wait a minute and try again.  If iTunes still won't respond, you may need to close and restart it", 4000, True)

        End Try
    End Sub
    Public Sub itunesStoreSearch(ByVal sSearchTerm As String, ByRef objApp As Object)
        Dim sTerm As String

        Try
            ' sSearchTerm must already be a query such as the "term=" plus URL-encoded text that
            ' checkiTunes builds, because it is appended after the "?" unchanged.
            sTerm = "itms://phobos.apple.com/WebObjects/MZSearch.woa/wa/search?" & sSearchTerm
            objApp.OpenURL(sTerm)
            ' Turns dictation off and command rules back on, as setToCnC does, because the store
            ' path in checkiTunes returns before its own setToCnC call.
            Grammar.DictationSetState(0)
            Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSActive)

        Catch ex As Exception
            Call RuntimeError("daltavo Error", ex.Message & vbCrLf & "fMouItSS" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try

    End Sub
    Public Sub itunesSearchPart1()
        Try
            ' Command rules go off first so that the next phrase reaches only dictation, not a
            ' command match.
            Grammar.CmdSetRuleIdState(0, 0)

            ' The empty topic loads the general dictation grammar, while the spelling variant
            ' loads "Spelling".
            Grammar.DictationLoad("", 0)
            ' The beep tells the user to speak, and DoEvents lets pending window messages run
            ' before dictation is switched on.
            Call MakeBeep(500, 200)
            Application.DoEvents()
            Grammar.DictationSetState(SpeechLib.SpeechRuleState.SGDSActive)
        Catch ex As Exception
            Call RuntimeError("daltavo Error", ex.Message & vbCrLf & "fMouItSP1" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try


    End Sub
    Public Sub itunesSpellSearchPart1()
        Try
            Grammar.CmdSetRuleIdState(0, 0)
            Call MakeBeep(500, 200)
            Application.DoEvents()
            ' The "Spelling" topic yields separate letters, which checkiTunes joins by removing
            ' the spaces.
            Grammar.DictationLoad("Spelling", 0)
            Grammar.DictationSetState(SpeechLib.SpeechRuleState.SGDSActive)


        Catch ex As Exception
            Call RuntimeError("daltavo Error", ex.Message & vbCrLf & "fMouItSSP1" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try

    End Sub
    Public Function checkIfPlaylistExists(ByVal sSearchTerm As String, ByRef objApp As Object) As Boolean
        Dim oCheck As Object
        Try
            ' A playlist counts as missing when getPlayList gives Nothing, and that includes the
            ' case where getPlayList caught an error.
            oCheck = getPlayList(sSearchTerm, objApp)
            If oCheck Is Nothing Then
                Return False

            Else
                Return True
            End If

        Catch ex As Exception
            ' On an error the function returns False, its default value.
            Call RuntimeError("daltavo Error", ex.Message & vbCrLf & "fMouCIPE" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Function
    Public Function getPlayList(ByRef sPlaylist As String, ByRef objApp As Object) As Object
        Dim oPlayLists As Object
        Dim oSources As Object
        Dim oPlayList As Object
        Dim oLiby As Object

        Try
            ' Walks from the sources to the one named "Library", then to its playlists, then to
            ' the playlist of the given name; sPlaylist is taken ByRef but never changed.
            oSources = objApp.Sources
            oLiby = oSources.itemByName("Library")
            oPlayLists = oLiby.Playlists
            oPlayList = oPlayLists.itemByName(sPlaylist)
            ' If any step throws, the result stays Nothing after the error is reported.
            getPlayList = oPlayList
        Catch ex As Exception
            Call RuntimeError("daltavo Error", ex.Message & vbCrLf & "fMouGPList" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Function
    Public Sub PlayLibrary(ByRef objplaylist As Object, ByRef objApp As Object)
        Dim oBrowser As Object


        Try
            oBrowser = objApp.BrowserWindow
            ' The playlist is selected in the browser window first, so it is shown even when
            ' nothing plays.
            oBrowser.SelectedPlaylist = objplaylist
            ' Plays the first track only when the playlist has tracks and is not named "Radio", so
            ' the radio list is shown but not started; And evaluates both sides.
            If objplaylist.Tracks.Count > 0 And objplaylist.Name <> "Radio" Then objplaylist.PlayFirstTrack()
        Catch ex As Exception
            Call RuntimeError("daltavo Error", ex.Message & vbCrLf & "fMouPLib" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try

    End Sub
    Public Sub setToCnC()
        Try
            ' Reverses the Part1 steps by switching dictation off and reactivating command rule 0.
            Grammar.DictationSetState(0)
            Grammar.CmdSetRuleIdState(0, SpeechLib.SpeechRuleState.SGDSActive)
        Catch ex As Exception

            Call RuntimeError("daltavo Error", ex.Message & vbCrLf & "fMouSTCNC" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try

    End Sub

    ''' <summary>
    ''' Runs the music phrases that LoadMusicList shows on iTunes, and starts iTunes first when it
    ''' is not running. A search, create or volume phrase switches to dictation and is kept in
    ''' itunesSearch, so the next phrase is taken as its term, name or level. True means the
    ''' phrase was handled.
    ''' </summary>
    Public Function checkiTunes(ByVal result As String) As Boolean
        Dim sSearch As String
        Dim oTracks As Object
        Dim oPlayList As Object

        Try
            ' A non-empty itunesSearch means the previous phrase was a search, create or volume
            ' command, so this result is its term.
            If itunesSearch <> "" Then
                sSearch = itunesSearch
                ' The stored phrase is cleared before any work, so a failure below does not make
                ' the next phrase be taken as a term again.
                itunesSearch = ""
                Utilities.AddToCounter()
                giveFeedback_Renamed((result))
                ' Spelled letters come as separate words.
                If Microsoft.VisualBasic.Left(sSearch, 5) = "spell" Then result = Replace(result, " ", "")
                ' Matches both "search music store" and "spellsearch music store", and returns
                ' before setToCnC because itunesStoreSearch restores the grammar itself.
                If InStr(sSearch, "store") > 0 Then
                    Call itunesStoreSearch("term=" & URLEncode(result), objApp)
                    Return True
                End If
                Call setToCnC()
                ' "create" is tested before "playlist", so "spellcreate music playlist" makes a
                ' playlist called result, while "search music playlist" plays one.
                If InStr(sSearch, "create") > 0 Then
                    objApp.CreatePlaylist(result)
                ElseIf InStr(sSearch, "volume") > 0 Then
                    ' CInt of spoken text such as "fifty" throws, and the Catch then reports it
                    ' and the function returns False.
                    objApp.SoundVolume = CInt(result)
                ElseIf InStr(sSearch, "playlist") > 0 Then
                    Call playiTunesPlaylist(result)
                Else
                    ' Only "search music", "spellsearch music", "search movies", "search tv" and
                    ' "search podcasts" get this far; the first two search the whole library.
                    Select Case sSearch
                        Case "search movies"
                            oPlayList = getPlayList("Movies", objApp)
                        Case "search tv"
                            oPlayList = getPlayList("TV Shows", objApp)
                        Case "search podcasts"
                            oPlayList = getPlayList("Podcasts", objApp)
                        Case Else
                            oPlayList = objApp.LibraryPlaylist
                    End Select
                    oTracks = oPlayList.Search(result, iTunesLib.ITPlaylistSearchField.ITPlaylistSearchFieldAll)
                    ' The code treats Nothing as no match found.
                    If oTracks Is Nothing Then
                        Call callTimedDialog("Not found in iTunes", "daltavo could not find """ & result & """ in your iTunes library.", 4000, True)
                    Else
                        ' Item(1) is taken as the first hit and starts playing.
                        oTracks.Item(1).Play()
                    End If
                End If
                Return True
            End If

            ' Acts as the list of accepted phrases; any other text returns False, telling the
            ' caller the phrase was not handled.
            Select Case result
                Case "music library", "radio library", "movie library", "tv library", "podcast library", "next track", "previous track", "fast forward", "rewind music", "resume music", "repeat music", "mute music", "unmute music", "play music", "pause music", "stop music", "quit music", "show player", "mini player", "music store", "search music", "spellsearch music", "search music store", "spellsearch music store", "search music playlist", "spellsearch music playlist", "search movies", "search tv", "search podcasts", "create playlist", "spellcreate music playlist", "music volume"
                Case Else
                    Return False
            End Select

            giveFeedback_Renamed((result))
            ' iTunes is reached only on the first accepted phrase, or after "quit music" has
            ' cleared the flag.
            If biTunesRunning = False Then
                ' findiTunes only checks the registry entry; when it is missing the phrase still
                ' counts as handled after the user is told.
                If findiTunes(objApp) = False Then
                    Call iTunesIsMissing()
                    Return True
                End If
                Call getiTunes()
                ' getiTunes has already shown its busy dialog, so the phrase counts as handled.
                If biTunesRunning = False Then Return True
            End If

            ' Search, create and volume phrases are not counted, as the web searches are not, so
            ' that resetGrammarDueToCounter does not turn the commands back on before the term.
            If InStr(result, "search ") > 0 Or InStr(result, "create ") > 0 Or InStr(result, "volume") > 0 Then
                itunesSearch = result
                ' The "spell" prefix picks spelling dictation, which matches the space removal
                ' applied to the term later.
                If Microsoft.VisualBasic.Left(result, 5) = "spell" Then Call itunesSpellSearchPart1() Else Call itunesSearchPart1()
                Return True
            End If

            Utilities.AddToCounter()
            Select Case result
                Case "music library"
                    Call playiTunesPlaylist("Music")
                Case "radio library"
                    Call playiTunesPlaylist("Radio")
                Case "movie library"
                    Call playiTunesPlaylist("Movies")
                Case "tv library"
                    Call playiTunesPlaylist("TV Shows")
                Case "podcast library"
                    Call playiTunesPlaylist("Podcasts")
                Case "next track"
                    objApp.NextTrack()
                Case "previous track"
                    objApp.PreviousTrack()
                Case "fast forward"
                    objApp.FastForward()
                Case "rewind music"
                    objApp.Rewind()
                Case "resume music"
                    objApp.Resume()
                Case "repeat music"
                    If objApp.CurrentPlaylist IsNot Nothing Then objApp.CurrentPlaylist.SongRepeat = iTunesLib.ITPlaylistRepeatMode.ITPlaylistRepeatModeOne
                Case "mute music"
                    objApp.Mute = True
                Case "unmute music"
                    objApp.Mute = False
                Case "play music"
                    objApp.Play()
                Case "pause music"
                    objApp.Pause()
                Case "stop music"
                    objApp.Stop()
                Case "quit music"
                    ' After quitting, the object is released and the flag cleared, so the next
                    ' accepted phrase starts iTunes again through getiTunes.
                    objApp.Quit()
                    objApp = Nothing
                    biTunesRunning = False
                Case "show player"
                    objApp.BrowserWindow.Visible = True
                Case "mini player"
                    ' Each "mini player" phrase flips between the mini and full player.
                    objApp.BrowserWindow.MiniPlayer = Not objApp.BrowserWindow.MiniPlayer
                Case "music store"
                    objApp.OpenURL("itms://phobos.apple.com/WebObjects/MZStore.woa/wa/storeFront")
            End Select
            Return True
        Catch ex As Exception
            ' An error returns False even for a matched phrase, because the Return True above is
            ' never reached.
            Call RuntimeError("daltavo Error", ex.Message & vbCrLf & "fMouCiT" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Function
    ''' <summary>
    ''' Shows and plays the playlist of that name, or tells the user that iTunes has none.
    ''' </summary>
    Private Sub playiTunesPlaylist(ByVal sPlaylist As String)
        ' The playlist is looked up twice, once to test that it exists and once to fetch it for
        ' PlayLibrary.
        If checkIfPlaylistExists(sPlaylist, objApp) Then
            Call PlayLibrary(getPlayList(sPlaylist, objApp), objApp)
        Else
            Call callTimedDialog("Playlist not found", "daltavo could not find the playlist """ & sPlaylist & """ in iTunes.", 4000, True)
        End If
    End Sub

End Class
