' Stand-in for the iTunesLib COM library, the music player the program drives. The library is
' the user's music folder (ITUNES_STANDIN_MUSIC if set, else the MyMusic folder), whose tracks are
' its files with an audio or video extension: "Library" holds every track, and the player's own
' playlists "Music" its audio files, "Movies" its video files, "TV Shows" and "Podcasts" the
' tracks of the subfolders of those names, "Radio" none. Each other subfolder is a playlist of
' its tracks; created playlists are empty. Each call that plays, opens or changes the player
' writes one line to standard error.
Imports System.IO

Namespace iTunesLib

	Public Enum ITPlaylistRepeatMode
		ITPlaylistRepeatModeOff = 0
		ITPlaylistRepeatModeOne = 1
		ITPlaylistRepeatModeAll = 2
	End Enum

	Public Enum ITPlaylistSearchField
		ITPlaylistSearchFieldAll = 0
		ITPlaylistSearchFieldVisible = 1
		ITPlaylistSearchFieldArtists = 2
		ITPlaylistSearchFieldAlbums = 3
		ITPlaylistSearchFieldComposers = 4
		ITPlaylistSearchFieldSongNames = 5
	End Enum

	Public Class iTunesApp
		Private ReadOnly library As IITSource
		Private current As IITTrack
		Private bMute As Boolean
		Private volume As Integer = 100
		Private Shared ReadOnly audio() As String = {".mp3", ".m4a", ".m4b", ".m4p", ".aac", ".aif", ".aiff", ".wav"}
		Private Shared ReadOnly video() As String = {".mp4", ".m4v", ".mov"}
		Public ReadOnly BrowserWindow As New IITBrowserWindow

		Public Sub New()
			Dim folder As String = Environment.GetEnvironmentVariable("ITUNES_STANDIN_MUSIC")
			If String.IsNullOrEmpty(folder) Then folder = Environment.GetFolderPath(Environment.SpecialFolder.MyMusic)
			library = New IITSource("Library")
			Dim tracks() As String = audio.Concat(video).ToArray()
			Dim all As New IITPlaylist(Me, "Library", folder, SearchOption.AllDirectories, tracks)
			library.Playlists.Add(all)
			library.Playlists.Add(New IITPlaylist(Me, "Music", folder, SearchOption.AllDirectories, audio))
			library.Playlists.Add(New IITPlaylist(Me, "Movies", folder, SearchOption.AllDirectories, video))
			library.Playlists.Add(New IITPlaylist(Me, "TV Shows", Path.Combine(folder, "TV Shows"), SearchOption.AllDirectories, tracks))
			library.Playlists.Add(New IITPlaylist(Me, "Podcasts", Path.Combine(folder, "Podcasts"), SearchOption.AllDirectories, tracks))
			library.Playlists.Add(New IITPlaylist(Me, "Radio", Nothing, SearchOption.TopDirectoryOnly, tracks))
			If Directory.Exists(folder) Then
				Dim subs() As String = Directory.GetDirectories(folder)
				Array.Sort(subs, StringComparer.OrdinalIgnoreCase)
				For Each d As String In subs
					If library.Playlists.ItemByName(Path.GetFileName(d)) Is Nothing Then library.Playlists.Add(New IITPlaylist(Me, Path.GetFileName(d), d, SearchOption.TopDirectoryOnly, tracks))
				Next
			End If
			Console.Error.WriteLine("iTunes: started, library " & folder & " (" & all.Tracks.Count & " files, " & (library.Playlists.Count - 1) & " playlists)")
		End Sub

		Public ReadOnly Property Sources() As IITCollection(Of IITSource)
			Get
				Return New IITCollection(Of IITSource)(New List(Of IITSource) From {library})
			End Get
		End Property

		Public ReadOnly Property LibraryPlaylist() As IITPlaylist
			Get
				Return library.Playlists.Item(1)
			End Get
		End Property

		Public ReadOnly Property CurrentPlaylist() As IITPlaylist
			Get
				If current Is Nothing Then Return Nothing
				Return current.Playlist
			End Get
		End Property

		Public Property Mute() As Boolean
			Get
				Return bMute
			End Get
			Set(ByVal value As Boolean)
				bMute = value
				Say(If(value, "mute", "unmute"))
			End Set
		End Property

		' 0 to 100, as the player takes it.
		Public Property SoundVolume() As Integer
			Get
				Return volume
			End Get
			Set(ByVal value As Integer)
				If value < 0 Or value > 100 Then Throw New ArgumentException("The volume is out of range.")
				volume = value
				Say("volume " & value)
			End Set
		End Property

		Public Function CreatePlaylist(ByVal playlistName As String) As IITPlaylist
			CreatePlaylist = New IITPlaylist(Me, playlistName, Nothing, SearchOption.TopDirectoryOnly, Nothing)
			library.Playlists.Add(CreatePlaylist)
			Say("created playlist " & playlistName)
		End Function

		Public Sub OpenURL(ByVal URL As String)
			Say("open URL " & URL)
		End Sub

		Friend Sub PlayTrack(ByVal track As IITTrack)
			current = track
			Say("playing " & track.Location)
		End Sub

		Public Sub Play()
			If current Is Nothing Then
				LibraryPlaylist.PlayFirstTrack()
			Else
				PlayTrack(current)
			End If
		End Sub

		Public Sub PlayPause()
			Say("play/pause")
		End Sub
		Public Sub Pause()
			Say("pause")
		End Sub
		Public Sub [Stop]()
			Say("stop")
		End Sub
		Public Sub FastForward()
			Say("fast forward")
		End Sub
		Public Sub Rewind()
			Say("rewind")
		End Sub
		Public Sub [Resume]()
			Say("resume")
		End Sub
		Public Sub Quit()
			Say("quit")
		End Sub

		Public Sub NextTrack()
			MoveBy(1)
		End Sub
		Public Sub PreviousTrack()
			MoveBy(-1)
		End Sub

		Private Sub MoveBy(ByVal delta As Integer)
			If current Is Nothing Then
				Play()
				Exit Sub
			End If
			Dim tracks As IITCollection(Of IITTrack) = current.Playlist.Tracks
			Dim i As Integer = tracks.IndexOf(current) + delta
			If i < 1 Or i > tracks.Count Then
				Say("no " & If(delta > 0, "next", "previous") & " track")
			Else
				PlayTrack(tracks.Item(i))
			End If
		End Sub

		Friend Shared Sub Say(ByVal text As String)
			Console.Error.WriteLine("iTunes: " & text)
		End Sub
	End Class

	Public Class iTunesAppClass
		Inherits iTunesApp
	End Class

	' Collections are 1-based, as the player's are.
	Public Class IITCollection(Of T)
		Implements IEnumerable
		Private ReadOnly items As List(Of T)

		Friend Sub New(ByVal list As List(Of T))
			items = list
		End Sub
		Friend Sub Add(ByVal item As T)
			items.Add(item)
		End Sub
		Public ReadOnly Property Count() As Integer
			Get
				Return items.Count
			End Get
		End Property
		Default Public ReadOnly Property Item(ByVal index As Integer) As T
			Get
				Return items(index - 1)
			End Get
		End Property
		Friend Function IndexOf(ByVal item As T) As Integer
			Return items.IndexOf(item) + 1
		End Function
		Public Function ItemByName(ByVal name As String) As T
			For Each it As T In items
				If String.Equals(CObj(it).Name, name, StringComparison.OrdinalIgnoreCase) Then Return it
			Next
			Return Nothing
		End Function
		Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
			Return items.GetEnumerator()
		End Function
	End Class

	Public Class IITSource
		Public ReadOnly Name As String
		Public ReadOnly Playlists As New IITCollection(Of IITPlaylist)(New List(Of IITPlaylist))
		Friend Sub New(ByVal sourceName As String)
			Name = sourceName
		End Sub
	End Class

	Public Class IITPlaylist
		Private ReadOnly app As iTunesApp
		Public ReadOnly Name As String
		Public ReadOnly Tracks As New IITCollection(Of IITTrack)(New List(Of IITTrack))
		Private repeat As ITPlaylistRepeatMode

		' The files of the folder with one of the extensions are its tracks.
		Friend Sub New(ByVal owner As iTunesApp, ByVal listName As String, ByVal folder As String, ByVal depth As SearchOption, ByVal extensions() As String)
			app = owner
			Name = listName
			If Not Directory.Exists(folder) Then Exit Sub
			Dim files() As String = Directory.GetFiles(folder, "*", depth)
			Array.Sort(files, StringComparer.OrdinalIgnoreCase)
			For Each f As String In files
				If extensions.Contains(Path.GetExtension(f).ToLowerInvariant()) Then Tracks.Add(New IITTrack(app, Me, f))
			Next
		End Sub

		Public Sub PlayFirstTrack()
			If Tracks.Count = 0 Then
				iTunesApp.Say("playlist " & Name & " is empty")
			Else
				app.PlayTrack(Tracks.Item(1))
			End If
		End Sub

		Public Property SongRepeat() As ITPlaylistRepeatMode
			Get
				Return repeat
			End Get
			Set(ByVal value As ITPlaylistRepeatMode)
				repeat = value
				iTunesApp.Say("repeat " & value.ToString().Substring(20).ToLower() & " in " & Name)
			End Set
		End Property

		' Tracks whose name contains the text, or Nothing when none does.
		Public Function Search(ByVal SearchText As String, ByVal SearchFields As ITPlaylistSearchField) As IITCollection(Of IITTrack)
			Dim found As New List(Of IITTrack)
			For Each t As IITTrack In Tracks
				If t.Name.IndexOf(SearchText, StringComparison.OrdinalIgnoreCase) >= 0 Then found.Add(t)
			Next
			If found.Count = 0 Then Return Nothing
			Return New IITCollection(Of IITTrack)(found)
		End Function
	End Class

	Public Class IITTrack
		Private ReadOnly app As iTunesApp
		Friend ReadOnly Playlist As IITPlaylist
		Public ReadOnly Location As String
		Public ReadOnly Name As String

		Friend Sub New(ByVal owner As iTunesApp, ByVal list As IITPlaylist, ByVal file As String)
			app = owner
			Playlist = list
			Location = file
			Name = Path.GetFileNameWithoutExtension(file)
		End Sub

		Public Sub Play()
			app.PlayTrack(Me)
		End Sub
	End Class

	Public Class IITBrowserWindow
		Private selected As IITPlaylist
		Private bVisible As Boolean
		Private bMini As Boolean

		Public Property SelectedPlaylist() As IITPlaylist
			Get
				Return selected
			End Get
			Set(ByVal value As IITPlaylist)
				selected = value
				iTunesApp.Say("show playlist " & value.Name)
			End Set
		End Property

		Public Property Visible() As Boolean
			Get
				Return bVisible
			End Get
			Set(ByVal value As Boolean)
				bVisible = value
				iTunesApp.Say(If(value, "show", "hide") & " window")
			End Set
		End Property

		Public Property MiniPlayer() As Boolean
			Get
				Return bMini
			End Get
			Set(ByVal value As Boolean)
				bMini = value
				iTunesApp.Say("mini player " & If(value, "on", "off"))
			End Set
		End Property
	End Class

End Namespace
