''' <summary>
''' Music by voice (checkiTunes) through the iTunes stand-in, over a music folder of two playlists,
''' Jazz (blue, green and a cover picture) and Rock (one), a movie, a TV show and a podcast. The
''' stand-in's lines are taken from standard error.
''' </summary>
Public Class MusicTests
    Private Shared ReadOnly sMusic As String = MakeMusicFolder()

    Private Shared Function MakeMusicFolder() As String
        Dim sFolder As String = Path.Combine(Path.GetTempPath(), "daltavo-music-" & Path.GetRandomFileName())
        For Each sFile As String In {"Jazz/blue.mp3", "Jazz/green.mp3", "Jazz/cover.jpg", "Rock/one.mp3", "space trip.m4v", "TV Shows/space station.m4v", "Podcasts/news.mp3"}
            Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(sFolder, sFile)))
            File.WriteAllText(Path.Combine(sFolder, sFile), "")
        Next
        Environment.SetEnvironmentVariable("ITUNES_STANDIN_MUSIC", sFolder)
        Return sFolder
    End Function

    ''' <summary>Hears the phrases; gives the player's lines, without their "iTunes: ".</summary>
    Private Function Hear(ByVal ParamArray asPhrases() As String) As String()
        Dim oLines As New StringWriter
        OnUi(Sub()
                 Dim oError As TextWriter = Console.Error
                 Console.SetError(oLines)
                 Try
                     For Each sPhrase As String In asPhrases
                         MainWindow.rc.Hear(sPhrase)
                     Next
                 Finally
                     Console.SetError(oError)
                 End Try
             End Sub)
        Return oLines.ToString().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Where(Function(s) s.StartsWith("iTunes: ")).Select(Function(s) s.Substring(8)).ToArray()
    End Function

    Private Function Track(ByVal sFile As String) As String
        Return "playing " & Path.Combine(sMusic, sFile)
    End Function

    <Fact>
    Public Sub PlayMusicOpensThePlayerAndNextTrackPlaysTheNextFile()
        ' Quitting first also shows that the player is started again after "quit music".
        Dim asLines() As String = Hear("quit music", "play music", "next track")
        Assert.Equal({"quit", "started, library " & sMusic & " (6 files, 7 playlists)", Track("Jazz/blue.mp3"), Track("Jazz/green.mp3")}, asLines.Skip(asLines.Length - 4))
        Assert.Empty(TestProgram.Errors)
    End Sub

    <Fact>
    Public Sub SearchMusicPlaylistPlaysTheNamedPlaylistThenTakesCommandsAgain()
        Hear("play music")
        Assert.Equal({"show playlist Rock", Track("Rock/one.mp3"), "no next track"}, Hear("search music playlist", "rock", "next track"))
        Assert.Empty(TestProgram.Errors)
    End Sub

    <Fact>
    Public Sub SearchMusicStoreOpensTheStoreSearchForTheTerm()
        Hear("play music")
        Assert.Equal({"open URL itms://phobos.apple.com/WebObjects/MZSearch.woa/wa/search?term=blue+sky"}, Hear("search music store", "blue sky"))
        Assert.Empty(TestProgram.Errors)
    End Sub

    <Fact>
    Public Sub SpelledPlaylistAndLibrarySearchesPlayWhatTheyFind()
        Hear("play music")
        Assert.Equal({"show playlist Jazz", Track("Jazz/blue.mp3"), Track("Rock/one.mp3")}, Hear("spellsearch music playlist", "j a z z", "search music", "one"))
        Assert.Empty(TestProgram.Errors)
    End Sub

    <Fact>
    Public Sub AMissingPlaylistGivesTheMessageAndPlaysNothing()
        Hear("play music")
        Assert.Empty(Hear("search music playlist", "blues"))
        Assert.Equal("Playlist not found", OnUi(Function() Forms.frmPopupTimedAndTerminate.Label3.Text))
        Assert.Contains("""blues""", OnUi(Function() Forms.frmPopupTimedAndTerminate.Label1.Text))
        Assert.Empty(TestProgram.Errors)
    End Sub

    <Fact>
    Public Sub MusicLibraryPlaysTheFirstAudioFileAndSearchMoviesTheMatchingVideo()
        Hear("play music")
        Assert.Equal({"show playlist Music", Track("Jazz/blue.mp3"), Track("space trip.m4v")}, Hear("music library", "search movies", "space"))
        Assert.Empty(TestProgram.Errors)
    End Sub

    <Fact>
    Public Sub SearchTvPlaysTheMatchInTheTvShowsFolder()
        Hear("play music")
        Assert.Equal({Track("TV Shows/space station.m4v")}, Hear("search tv", "space"))
        Assert.Empty(TestProgram.Errors)
    End Sub

    <Fact>
    Public Sub SearchPodcastsWithNoMatchingPodcastGivesTheMessage()
        Hear("play music")
        Assert.Empty(Hear("search podcasts", "blue"))
        Assert.Equal("Not found in iTunes", OnUi(Function() Forms.frmPopupTimedAndTerminate.Label3.Text))
        Assert.Contains("""blue""", OnUi(Function() Forms.frmPopupTimedAndTerminate.Label1.Text))
        Assert.Empty(TestProgram.Errors)
    End Sub

    <Fact>
    Public Sub CreatePlaylistMakesThePlaylistThatSearchMusicPlaylistFinds()
        Hear("play music")
        Assert.Equal({"created playlist road trip", "show playlist road trip"}, Hear("create playlist", "road trip", "search music playlist", "road trip"))
        Assert.Empty(TestProgram.Errors)
    End Sub

    <Fact>
    Public Sub SpellcreateMusicPlaylistMakesThePlaylistOfTheSpelledName()
        Hear("play music")
        Assert.Equal({"created playlist mix", "show playlist mix"}, Hear("spellcreate music playlist", "m i x", "search music playlist", "mix"))
        Assert.Empty(TestProgram.Errors)
    End Sub

    <Fact>
    Public Sub MusicVolumeSetsTheLevelSaidNext()
        Hear("play music")
        Assert.Equal({"volume 40"}, Hear("music volume", "40"))
        Hear("music volume", "100")
        Assert.Empty(TestProgram.Errors)
    End Sub
End Class
