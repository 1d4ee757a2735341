''' <summary>
''' Holds plain public-field record types, most of them paired with nested IComparer classes meant
''' for List(Of T).Sort. Every comparer lowercases one string field of both items and orders them
''' with String.CompareTo, so sorting ignores case and ties items whose field differs only in case.
''' No comparer checks for Nothing: a compared field left unset makes ToLower throw
''' NullReferenceException in the middle of the sort. Each record must therefore have the compared
''' field assigned before its list is sorted.
''' </summary>
Public Class cDictationCommand
    Public Name As String
    Public command As String
    Public description As String
    ''' <summary>
    ''' Orders dictation commands by Name.
    ''' </summary>
    Public Class SortByName
        Implements IComparer(Of cDictationCommand)

        Public Function Compare(ByVal x As cDictationCommand, _
          ByVal y As cDictationCommand) As Integer _
          Implements IComparer(Of cDictationCommand).Compare
            ' For "Zoom" and "alpha", both become lowercase, "alpha" comes first and Compare
            ' returns a positive number; "Mail" and "mail" compare as 0, so an unstable sort may
            ' leave them in either order.
            Return x.Name.ToLower.CompareTo(y.Name.ToLower())
        End Function
    End Class
    ''' <summary>
    ''' Same case folding as SortByName, applied to the command string.
    ''' </summary>
    Public Class SortByCommand
        Implements IComparer(Of cDictationCommand)

        Public Function Compare(ByVal x As cDictationCommand, _
          ByVal y As cDictationCommand) As Integer _
          Implements IComparer(Of cDictationCommand).Compare
            Return x.command.ToLower.CompareTo(y.command.ToLower())
        End Function
    End Class
    ''' <summary>
    ''' Same case folding, applied to description.
    ''' </summary>
    Public Class SortByDescription
        Implements IComparer(Of cDictationCommand)

        Public Function Compare(ByVal x As cDictationCommand, _
          ByVal y As cDictationCommand) As Integer _
          Implements IComparer(Of cDictationCommand).Compare
            Return x.description.ToLower.CompareTo(y.description.ToLower())
        End Function
    End Class
End Class
''' <summary>
''' Pairs a keystroke with a startFrame and endFrame pair and a decrement flag that starts False; it
''' has no comparer of its own.
''' </summary>
Public Class cGameAction
    Public startFrame As Integer
    Public endFrame As Integer
    Public keystroke As String
    Public decrement As Boolean = False
End Class
''' <summary>
''' Its only comparer orders by displayName, ignoring the type and action fields.
''' </summary>
Public Class cPrintCommandSimple
    Public displayName As String
    Public commandType As String
    Public searchType As String
    Public action As String
    Public description As String
    Public Class SortByName
        Implements IComparer(Of cPrintCommandSimple)

        Public Function Compare(ByVal x As cPrintCommandSimple, _
          ByVal y As cPrintCommandSimple) As Integer _
          Implements IComparer(Of cPrintCommandSimple).Compare
            Return x.displayName.ToLower.CompareTo(y.displayName.ToLower())
        End Function
    End Class
End Class
''' <summary>
''' numberparams is kept as a String, and sorting goes by title rather than program.
''' </summary>
Public Class cPrintApiCommand
    Public program As String
    Public urlparam As String
    Public param As String
    Public title As String
    Public numberparams As String
    Public value As String
    Public Class SortByName
        Implements IComparer(Of cPrintApiCommand)

        Public Function Compare(ByVal x As cPrintApiCommand, _
          ByVal y As cPrintApiCommand) As Integer _
          Implements IComparer(Of cPrintApiCommand).Compare
            Return x.title.ToLower.CompareTo(y.title.ToLower())
        End Function
    End Class
End Class
''' <summary>
''' Sorted only by displayName.
''' </summary>
Public Class cCustomCommand
    Public displayName As String
    Public url As String
    Public type As String
    Public parameter As String
    Public Class SortByName
        Implements IComparer(Of cCustomCommand)

        Public Function Compare(ByVal x As cCustomCommand, _
          ByVal y As cCustomCommand) As Integer _
          Implements IComparer(Of cCustomCommand).Compare
            Return x.displayName.ToLower.CompareTo(y.displayName.ToLower())
        End Function
    End Class
End Class
''' <summary>
''' Carries a spoken phrase together with its URL, search patterns, concatenator and language
''' settings.
''' </summary>
Public Class cVoiceCommand
    Public voiceCommand As String
    Public url As String
    Public commandType As String
    Public webCommandType As String
    Public pattern As String
    Public concatenator As String
    Public pattern2 As String
    Public pattern3 As String
    Public pattern4 As String
    Public language As String
    Public searchType As String
    Public formAction As String
    Public co1 As String
    Public co2 As String
    Public displayName As String

    Public Class SortByVoiceCommand
        Implements IComparer(Of cVoiceCommand)

        Public Function Compare(ByVal x As cVoiceCommand, _
          ByVal y As cVoiceCommand) As Integer _
          Implements IComparer(Of cVoiceCommand).Compare
            ' Sorting uses the spoken voiceCommand text, not displayName.
            Return x.voiceCommand.ToLower.CompareTo(y.voiceCommand.ToLower())
        End Function
    End Class
End Class
''' <summary>
''' Three comparers let the same bookmark list be ordered by title, url or type.
''' </summary>
Public Class cBookmark
    Public title As String
    Public url As String
    Public type As String
    Public Class SortByTitle
        Implements IComparer(Of cBookmark)

        Public Function Compare(ByVal x As cBookmark, _
          ByVal y As cBookmark) As Integer _
          Implements IComparer(Of cBookmark).Compare
            Return x.title.ToLower.CompareTo(y.title.ToLower())
        End Function
    End Class
    Public Class SortByURL
        Implements IComparer(Of cBookmark)

        Public Function Compare(ByVal x As cBookmark, _
          ByVal y As cBookmark) As Integer _
          Implements IComparer(Of cBookmark).Compare
            Return x.url.ToLower.CompareTo(y.url.ToLower())
        End Function
    End Class
    Public Class SortByType
        Implements IComparer(Of cBookmark)

        Public Function Compare(ByVal x As cBookmark, _
          ByVal y As cBookmark) As Integer _
          Implements IComparer(Of cBookmark).Compare
            Return x.type.ToLower.CompareTo(y.type.ToLower())
        End Function
    End Class
End Class
''' <summary>
''' A single-field record sorted by name.
''' </summary>
Public Class cLItem
    Public name As String
    Public Class SortByName
        Implements IComparer(Of cLItem)

        Public Function Compare(ByVal x As cLItem, _
          ByVal y As cLItem) As Integer _
          Implements IComparer(Of cLItem).Compare
            Return x.name.ToLower.CompareTo(y.name.ToLower())
        End Function
    End Class
End Class
''' <summary>
''' A single-field record sorted by name.
''' </summary>
Public Class cSpeechProfile
    Public name As String
    Public Class SortByName
        Implements IComparer(Of cSpeechProfile)

        Public Function Compare(ByVal x As cSpeechProfile, _
          ByVal y As cSpeechProfile) As Integer _
          Implements IComparer(Of cSpeechProfile).Compare
            Return x.name.ToLower.CompareTo(y.name.ToLower())
        End Function
    End Class
End Class
''' <summary>
''' Four comparers, one for each string field.
''' </summary>
Public Class cGenre
    Public title As String
    Public type As String
    Public subtype As String
    Public genre As String
    Public Class SortByTitle
        Implements IComparer(Of cGenre)

        Public Function Compare(ByVal x As cGenre, _
          ByVal y As cGenre) As Integer _
          Implements IComparer(Of cGenre).Compare
            Return x.title.ToLower.CompareTo(y.title.ToLower())
        End Function
    End Class
    Public Class SortByType
        Implements IComparer(Of cGenre)

        Public Function Compare(ByVal x As cGenre, _
          ByVal y As cGenre) As Integer _
          Implements IComparer(Of cGenre).Compare
            Return x.type.ToLower.CompareTo(y.type.ToLower())
        End Function
    End Class
    Public Class SortBySubType
        Implements IComparer(Of cGenre)

        Public Function Compare(ByVal x As cGenre, _
          ByVal y As cGenre) As Integer _
          Implements IComparer(Of cGenre).Compare
            Return x.subtype.ToLower.CompareTo(y.subtype.ToLower())
        End Function
    End Class
    Public Class SortByGenre
        Implements IComparer(Of cGenre)

        Public Function Compare(ByVal x As cGenre, _
          ByVal y As cGenre) As Integer _
          Implements IComparer(Of cGenre).Compare
            Return x.genre.ToLower.CompareTo(y.genre.ToLower())
        End Function
    End Class
End Class
