' Collects bookmarks from Internet Explorer favorites, Firefox profile data and Chrome's Bookmarks
' JSON file into shared module-level lists, filters them by a spoken phrase and writes the matches
' into an HTML results page that is then opened. searchBookmarks works in two calls: a "search
' bookmarks" or "spell search bookmarks" command switches on dictation and sets searchbookmark to
' "true", and the next call treats the dictated text as the search phrase. For each browser,
' searchBookmarks clears that browser's list before calling its reader, and the reader appends to
' the list. searchBookmarks then turns each list into its own table in a copy of an HTML template.
Imports System.IO
Imports System.Xml
Imports System.Collections.ObjectModel
Imports Newtonsoft.Json
Imports Devart.Data.SQLite

Module Bookmarks

  ''' <summary>
  ''' Filled by the recursive searchIEFolder. It is cleared before each search and sorted by title
  ''' afterwards, so it holds only the latest search's matches.
  ''' </summary>
  Public lInternetExplorerBookmarks As New List(Of cBookmark)
  ''' <summary>
  ''' Filled by SearchFirefox directly from the database rows, or through parseFireFoxBookmarks for
  ''' the older bookmarks.html format. It is cleared only on the path where Firefox is read.
  ''' </summary>
  Public lFireFoxBookmarks As New List(Of cBookmark)
  ''' <summary>
  ''' Cleared only when the Chrome registry lookup yields a path. searchChrome sorts it itself.
  ''' </summary>
  Public lChromeBookmarks As New List(Of cBookmark)
  Public lDeliciousBookmarks As New List(Of cBookmark)
  Public lDelBookmarks As New List(Of cBookmark)

  ''' <summary>
  ''' One shared variable that every reader overwrites, both as the new item being built and as the
  ''' loop variable while the page rows are written.
  ''' </summary>
  Public oBookmark As cBookmark
  ''' <summary>
  ''' A string flag, compared against "true", that links the two voice calls. It is set when
  ''' dictation starts and reset to "false" once a search runs.
  ''' </summary>
  Public searchbookmark As String

  ''' <summary>
  ''' A template in the application folder. Each search copies it to bookmark_results.html in the
  ''' data folder and edits that copy.
  ''' </summary>
  Public Const constBookmarksSearchResults As String = "bookmarks_template.html"

  ''' <summary>
  ''' result carries either the command phrase or, on the following call, the dictated search
  ''' phrase. The phrase is only read, never changed.
  ''' </summary>
  Public Sub searchBookmarks(ByRef result As String)

    Try
      Dim fwformat1 As String = ""
      Dim bProblem As Boolean
      Dim lType As Short
      Dim sFFLocExe As String
      Dim sChromeLocExe As String
      Dim bGetFireFoxRegKey As Boolean
      Dim bGetChromeRegKey As Boolean

      Dim xSearchIE As XmlElement
      Dim xstrongIE As XmlElement
      Dim xtableIE As XmlElement
      Dim xtrIE As XmlElement
      Dim xtdIE As XmlElement
      Dim xLinkIE As XmlElement
      Dim chromeBookmark As cBookmark

      ' This is the first step. It only prepares dictation and returns, so the search itself
      ' happens on the next call, once the dictated text arrives with searchbookmark set.
      If result = "search bookmarks" Then
        Call AddToCounter()
        Mouse.giveFeedback_Renamed(result)

        ' de-selects the voice rule so it cannot recognize the word "select" during dictation
        Mouse.Grammar.CmdSetRuleIdState(0, 0)

        ' load and activate the dictation grammar so that it can recognize what the user is saying
        Mouse.Grammar.DictationLoad()

        ' use the sound card to generate a beep to notify the user that daltavo is ready for dictation
        Mouse.MakeBeep(500, 200)

        ' Handles pending window messages, such as the feedback just given, before dictation is
        ' made active.
        Application.DoEvents()

        ' disables processing of incoming commands while dictating
        Mouse.Grammar.DictationSetState(SpeechLib.SpeechRuleState.SGDSActive)
        searchbookmark = "true"
        Exit Sub
      End If
      ' The spelling variant differs only in the dictation grammar loaded. On 64-bit systems it
      ' shows a five-second dialog and returns without starting dictation, leaving searchbookmark
      ' as it was.
      If result = "spell search bookmarks" Then
        If is64bit = True Then
          callTimedDialog("Cannot Do This", "This feature is not yet available on 64-bit systems", 5000, True)
          Exit Sub
        End If

        Call AddToCounter()
        Mouse.giveFeedback_Renamed(result)

        ' de-selects the voice rule so it cannot recognize the word "select" during dictation
        Mouse.Grammar.CmdSetRuleIdState(0, 0)

        ' load and activate the dictation grammar so that it can recognize what the user is saying
        Mouse.Grammar.DictationLoad("Spelling")

        ' use the sound card to generate a beep to notify the user that daltavo is ready for dictation
        Mouse.MakeBeep(500, 200)

        Application.DoEvents()

        ' disables processing of incoming commands while dictating
        Mouse.Grammar.DictationSetState(SpeechLib.SpeechRuleState.SGDSActive)
        searchbookmark = "true"
        Exit Sub
      End If

      ' Whether each location ends up non-empty decides below whether a header table is added for
      ' Firefox and for Chrome.
      sFFLocExe = ""
      sChromeLocExe = ""

      ' Any other phrase that arrives while the flag is not "true" falls through and does nothing.
      If searchbookmark = "true" Then

        Mouse.giveFeedback_Renamed(result)

        lInternetExplorerBookmarks.Clear()
        ' Starts the recursive walk at the Favorites root. j is passed as 0, and True asks for
        ' filtering by the phrase rather than keeping every shortcut.
        searchIEFolder(GetSpecialFolderLocation(Environment.SpecialFolder.Favorites), result, 0, True)

        lInternetExplorerBookmarks.Sort(New cBookmark.SortByTitle)


        ' The Firefox version is read from the Wow6432Node key when isWin7 holds, otherwise from
        ' the plain key. The same lookup is repeated inside SearchFirefox.
        bProblem = False
        If isWin7() Then
          bGetFireFoxRegKey = GetKeyValue(HKEY_LOCAL_MACHINE, "Software\Wow6432Node\mozilla\Mozilla Firefox", "CurrentVersion", fwformat1)
        Else
          bGetFireFoxRegKey = GetKeyValue(HKEY_LOCAL_MACHINE, "Software\mozilla\Mozilla Firefox", "CurrentVersion", fwformat1)
        End If
        If fwformat1 IsNot Nothing Then
          ' The version is compared by its first three characters; for example "3.6.13" gives
          ' "3.6", which is 3.6. Because And does not short-circuit, CDbl runs even when Firefox
          ' is not running. A running Firefox of version 3 or later sets bProblem instead of being
          ' read.
          If isProcessRunning("firefox") = True And CDbl(Left(fwformat1, 3)) >= 3 Then
            callTimedDialog("FireFox Bookmark Search Problem", "You cannot search bookmarks from FireFox while it is open.  Close FireFox and seach again to include FireFox bookmarks", 5000, True)
            bProblem = True
          Else

            lFireFoxBookmarks.Clear()

            ' The executable path comes from the default value of the DefaultIcon key. Firefox is
            ' read only when the lookup succeeds and the path is non-empty.
            bGetFireFoxRegKey = GetKeyValue(HKEY_LOCAL_MACHINE, "SOFTWARE\Clients\StartMenuInternet\FIREFOX.EXE\DefaultIcon", "", sFFLocExe)

            If bGetFireFoxRegKey = True Then
              If sFFLocExe <> "" Then
                SearchFirefox(sFFLocExe, result, True)
                lFireFoxBookmarks.Sort(New cBookmark.SortByTitle)
              End If
            End If

          End If

        Else
          ' A non-empty marker, so the Firefox header table is still added below.
          sFFLocExe = "not found"
        End If


        ' A non-empty DefaultIcon value is taken to mean Chrome is present. searchChrome repeats
        ' this lookup and reads the bookmark file from the local application data folder, not from
        ' this path.
        bGetChromeRegKey = GetKeyValue(HKEY_CLASSES_ROOT, "ChromeHTML\DefaultIcon", "", sChromeLocExe)

        If sChromeLocExe <> "" Then
          lChromeBookmarks.Clear()
          searchChrome(sChromeLocExe, result, 0, True)

        End If


        ' The flag is reset before the page is written, so even if writing the page fails, the
        ' next phrase is not taken as a search.
        searchbookmark = "false"

        ' Removes the previous results and copies a fresh template, so rows from an earlier search
        ' never carry over.
        If Dir(VersionControl.dataFilesLoc & "\bookmark_results.html") <> "" Then Kill(VersionControl.dataFilesLoc & "\bookmark_results.html")
        FileCopy(My.Application.Info.DirectoryPath & "\" & constBookmarksSearchResults, VersionControl.dataFilesLoc & "\bookmark_results.html")

        Dim xmlDocSearch As New XmlDocument
        ' XmlDocument.Load needs the template to be well-formed XML. Any parse error ends in the
        ' Catch below, and no page is opened.
        xmlDocSearch.Load(VersionControl.dataFilesLoc & "\bookmark_results.html")


        ' Finds the strong element whose name attribute is "searchtitle" and sets its text. For
        ' example, the phrase "News" gives "Results For 'news'".
        Dim xstrongList As XmlNodeList = xmlDocSearch.GetElementsByTagName("strong")
        For Each xStrongNode As XmlNode In xstrongList

          Dim xAttrColl As XmlAttributeCollection = xStrongNode.Attributes

          For Each xstrongAttr As XmlAttribute In xAttrColl
            If xstrongAttr.Name = "name" Then
              If xstrongAttr.Value = "searchtitle" Then

                xstrongIE = CType(xStrongNode, XmlElement)

                xstrongIE.InnerText = "Results For '" & LCase(result) & "'"

              End If
            End If
          Next xstrongAttr

        Next xStrongNode

        ' Finds the td whose name attribute is "searchresults", the container for all browser
        ' tables. Exit For leaves only the attribute loop, so if several cells match, the last one
        ' wins. With no match, xSearchIE stays Nothing and the first AppendChild raises.
        Dim xtableList As XmlNodeList = xmlDocSearch.GetElementsByTagName("td")
        For Each xTableNode As XmlNode In xtableList

          Dim xAttrColl As XmlAttributeCollection = xTableNode.Attributes

          For Each xTableAttr As XmlAttribute In xAttrColl
            If xTableAttr.Name = "name" Then
              If xTableAttr.Value = "searchresults" Then

                xSearchIE = CType(xTableNode, XmlElement)

                Exit For
              End If
            End If
          Next xTableAttr
        Next xTableNode


        'IE search results

        xtableIE = xmlDocSearch.CreateElement("table")
        xtableIE.SetAttribute("cellspacing", "0")
        xtableIE.SetAttribute("cellpadding", "5")
        xtableIE.SetAttribute("border", "0")

        ' The first row of each browser table is a title cell with class "browsertitle". The
        ' bookmark rows follow in the same table.
        xtrIE = xmlDocSearch.CreateElement("tr")
        xtrIE.SetAttribute("valign", "top")
        xtdIE = xmlDocSearch.CreateElement("td")
        xtdIE.SetAttribute("class", "browsertitle")
        xtdIE.InnerText = "Internet Explorer Search Results"

        ' Nodes are attached before they are filled. This works because XmlDocument nodes stay
        ' live after being appended.
        xtableIE.AppendChild(xtrIE)
        xtrIE.AppendChild(xtdIE)

        xSearchIE.AppendChild(xtableIE)

        ' Only entries that have both a title and a URL become rows. Each row holds one cell with
        ' a link that opens in a new window.
        If lInternetExplorerBookmarks.Count > 0 Then

          For Each oBookmark In lInternetExplorerBookmarks
            If oBookmark.title <> "" AndAlso oBookmark.url <> "" Then
              xtrIE = xmlDocSearch.CreateElement("tr")
              xtrIE.SetAttribute("VALIGN", "Top")
              xtdIE = xmlDocSearch.CreateElement("td")


              xLinkIE = xmlDocSearch.CreateElement("a")
              xLinkIE.SetAttribute("href", oBookmark.url)
              xLinkIE.SetAttribute("target", "_blank")
              xLinkIE.InnerText = oBookmark.title


              xtableIE.AppendChild(xtrIE)
              xtrIE.AppendChild(xtdIE)
              xtdIE.AppendChild(xLinkIE)
            End If
          Next
        Else
          ' An empty list gives a single red notice row instead of links.
          xtrIE = xmlDocSearch.CreateElement("tr")
          xtrIE.SetAttribute("VALIGN", "Top")
          xtdIE = xmlDocSearch.CreateElement("td")
          xtdIE.InnerText = "Sorry, no results found for Internet Explorer"
          xtdIE.SetAttribute("style", "color:Red;")
          xtableIE.AppendChild(xtrIE)
          xtrIE.AppendChild(xtdIE)
        End If


        ' When sFFLocExe is empty, no new table is made, and the Firefox rows below go into
        ' whatever table xtableIE still holds.
        If sFFLocExe <> "" Then

          'Firefox search results

          xtableIE = xmlDocSearch.CreateElement("table")
          xtableIE.SetAttribute("cellspacing", "0")
          xtableIE.SetAttribute("cellpadding", "5")
          xtableIE.SetAttribute("border", "0")

          xtrIE = xmlDocSearch.CreateElement("tr")
          xtrIE.SetAttribute("valign", "top")
          xtdIE = xmlDocSearch.CreateElement("td")
          xtdIE.SetAttribute("class", "browsertitle")
          xtdIE.InnerText = "Firefox Search Results"

          xtableIE.AppendChild(xtrIE)
          xtrIE.AppendChild(xtdIE)

          xSearchIE.AppendChild(xtableIE)

        End If

        lType = 0

        ' For a running Firefox, the red notice replaces the bookmark rows entirely.
        If bProblem = True Then
          xtrIE = xmlDocSearch.CreateElement("tr")
          xtrIE.SetAttribute("VALIGN", "Top")
          xtdIE = xmlDocSearch.CreateElement("td")
          xtdIE.SetAttribute("style", "color:Red;")
          xtdIE.InnerText = "daltavo cannot search for FireFox bookmarks while FireFox is open."

          xtableIE.AppendChild(xtrIE)
          xtrIE.AppendChild(xtdIE)

        Else
          If lFireFoxBookmarks.Count > 0 Then

            For Each oBookmark In lFireFoxBookmarks
              If oBookmark.title <> "" AndAlso oBookmark.url <> "" Then
                xtrIE = xmlDocSearch.CreateElement("tr")
                xtrIE.SetAttribute("VALIGN", "Top")
                xtdIE = xmlDocSearch.CreateElement("td")

                xLinkIE = xmlDocSearch.CreateElement("a")
                xLinkIE.SetAttribute("href", oBookmark.url)
                xLinkIE.SetAttribute("target", "_blank")
                xLinkIE.InnerText = oBookmark.title

                xtableIE.AppendChild(xtrIE)
                xtrIE.AppendChild(xtdIE)
                xtdIE.AppendChild(xLinkIE)
              End If
            Next
          Else
            xtrIE = xmlDocSearch.CreateElement("tr")
            xtrIE.SetAttribute("VALIGN", "Top")
            xtdIE = xmlDocSearch.CreateElement("td")
            xtdIE.InnerText = "Sorry, no results found for Firefox"
            xtdIE.SetAttribute("style", "color:Red;")
            xtableIE.AppendChild(xtrIE)
            xtrIE.AppendChild(xtdIE)
          End If
        End If


        ' As for Firefox, the Chrome header table is added only when a Chrome path was found. The
        ' rows below go into xtableIE either way.
        If sChromeLocExe <> "" Then

          'Chrome search results

          xtableIE = xmlDocSearch.CreateElement("table")
          xtableIE.SetAttribute("cellspacing", "0")
          xtableIE.SetAttribute("cellpadding", "5")
          xtableIE.SetAttribute("border", "0")

          xtrIE = xmlDocSearch.CreateElement("tr")
          xtrIE.SetAttribute("valign", "top")
          xtdIE = xmlDocSearch.CreateElement("td")
          xtdIE.SetAttribute("class", "browsertitle")
          xtdIE.InnerText = "Chrome Search Results"

          xtableIE.AppendChild(xtrIE)
          xtrIE.AppendChild(xtdIE)

          xSearchIE.AppendChild(xtableIE)

        End If

        If lChromeBookmarks.Count > 0 Then

          For Each chromeBookmark In lChromeBookmarks
            If chromeBookmark.title <> "" AndAlso chromeBookmark.url <> "" Then
              xtrIE = xmlDocSearch.CreateElement("tr")
              xtrIE.SetAttribute("VALIGN", "Top")
              xtdIE = xmlDocSearch.CreateElement("td")

              xLinkIE = xmlDocSearch.CreateElement("a")
              xLinkIE.SetAttribute("href", chromeBookmark.url)
              xLinkIE.SetAttribute("target", "_blank")
              xLinkIE.InnerText = chromeBookmark.title

              xtableIE.AppendChild(xtrIE)
              xtrIE.AppendChild(xtdIE)
              xtdIE.AppendChild(xLinkIE)
            End If
          Next
        Else
          xtrIE = xmlDocSearch.CreateElement("tr")
          xtrIE.SetAttribute("VALIGN", "Top")
          xtdIE = xmlDocSearch.CreateElement("td")
          xtdIE.InnerText = "Sorry, no results found for Chrome"
          xtdIE.SetAttribute("style", "color:Red;")
          xtableIE.AppendChild(xtrIE)
          xtrIE.AppendChild(xtdIE)
        End If

        ' Saves over the copied template, which is the file opened next.
        xmlDocSearch.Save(VersionControl.dataFilesLoc & "\bookmark_results.html")

        ' open the results file
        ShellExecuteURL(0&, vbNullString, VersionControl.dataFilesLoc & "\bookmark_results.html", vbNullString, vbNullString, 1)
        ' Runs after the page is opened and undoes the start-up steps in reverse order: dictation
        ' off, then the command rule back on.
        Mouse.Grammar.DictationSetState(0)

        ' selects the voice rule so it  have the power to recognizes commands
        Mouse.Grammar.CmdSetRuleIdState(0, 1)


      End If


    Catch ex As Exception
      ' The short code in the message identifies which routine failed.
      RuntimeError("daltavo Error", ex.Message & vbCrLf & "mBMSB" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
    End Try

  End Sub

  ''' <summary>
  ''' Walks a folder tree depth-first, handling the files of each folder before its subfolders. Each
  ''' file is read as an INI-style Internet shortcut, and matches are appended to
  ''' lInternetExplorerBookmarks. j is only passed along. With isSearch False, every shortcut that
  ''' has a URL is kept.
  ''' </summary>
  Public Sub searchIEFolder(ByRef foldername As Object, ByRef result As String, ByRef j As Short, ByRef isSearch As Boolean)
    Dim fileNames As ReadOnlyCollection(Of String)
    Dim directoryNames As ReadOnlyCollection(Of String)
    Dim dirname As String
    Dim tempfilename As String
    Dim Buffer As String
    Dim value As Object
    Dim x As Integer
    Dim y As Integer
    Dim lMainFolder As Object

    Try

      Buffer = ""
      tempfilename = ""

      ' Both listings are taken before any recursion, so each level works from its own snapshot of
      ' names.
      directoryNames = My.Computer.FileSystem.GetDirectories(
               foldername)

      ' Return the path and filename of all files in
      ' the parent folder.
      fileNames = My.Computer.FileSystem.GetFiles(
               foldername)

      For Each foundFile As String In fileNames
        ' The file name is taken after the last path separator, and a ".url" ending is cut off,
        ' e.g. "C:\Fav\News.url" gives "News".
        tempfilename = Microsoft.VisualBasic.Right(foundFile, Len(foundFile) - InStrRev(foundFile, Path.DirectorySeparatorChar))
        tempfilename = Microsoft.VisualBasic.Left(tempfilename, CInt(IIf(InStrRev(tempfilename, ".url") <> 0, Len(tempfilename) - 4, Len(tempfilename))))

        ' The test is on the lowercased full path, so any path containing "desktop.ini" is
        ' skipped.
        If InStr(LCase(foundFile), "desktop.ini") = 0 Then

          ' The buffer holds 1000 characters, so longer URLs are truncated. When the file has no
          ' URL key, an empty string is returned, and the file is no shortcut to list.
          Buffer = Space(1000)
          x = Len(Buffer)

          ' Reads the URL entry from the [InternetShortcut] section of the file into Buffer, with
          ' an empty default.
          y = GetPrivateProfileString("InternetShortcut", "URL", "", Buffer, x, foundFile)

          ' The padded buffer goes through stripNull before the empty test below.
          value = stripNull(Buffer)


          ' InStr gives a position, so any non-zero match in the title or the URL counts, ignoring
          ' case. An empty phrase matches every non-empty title. When isSearch is False, every
          ' shortcut is kept.
          If value <> "" And (InStr(LCase(tempfilename), LCase(result)) Or InStr(LCase(value), LCase(result)) Or Not isSearch) Then

            oBookmark = New cBookmark

            ' Proper-casing makes, for example, "my news" into "My News". The URL is stored as
            ' read.
            oBookmark.title = StrConv(tempfilename, VbStrConv.ProperCase)
            oBookmark.url = CStr(value)

            lInternetExplorerBookmarks.Add(oBookmark)

          End If
        End If

      Next

      ' Loop through each subdirectory under the parent.

      For Each dirname In directoryNames
        ' The folder is passed ByRef through an Object variable and read back afterwards.
        lMainFolder = dirname

        searchIEFolder(lMainFolder, result, j, isSearch)

        dirname = CStr(lMainFolder)
      Next

    Catch ex As Exception
      RuntimeError("daltavo Error", ex.Message & vbCrLf & "mBMSIEF" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
    End Try


  End Sub

  ''' <summary>
  ''' Reads Firefox bookmarks in one of two formats, chosen by the major version in the registry.
  ''' Version 3 and later is queried from places.sqlite in a ".default" profile folder. Older
  ''' versions read bookmarks.html as text and pass it to parseFireFoxBookmarks. Any error jumps to
  ''' hand, which closes whatever is open.
  ''' </summary>
  Public Sub SearchFirefox(ByRef sLocExe As String, ByRef result As String, ByRef isSearch As Boolean)
    Dim bGetFireFoxRegKey As Boolean
    Dim fwformat1 As String
    Dim fwformat2 As String
    Dim directoryNames As ReadOnlyCollection(Of String)
    Dim dirName As String
    Dim j As Short
    Dim strLine As String
    Dim fwmain As String
    Dim sqlc As SQLiteConnection
    Dim rdr As SQLiteDataReader

    On Error GoTo hand

    fwformat1 = ""
    fwformat2 = ""

    fwmain = ""
    strLine = ""

    If isWin7() Then
      bGetFireFoxRegKey = GetKeyValue(HKEY_LOCAL_MACHINE, "Software\Wow6432Node\mozilla\Mozilla Firefox", "CurrentVersion", fwformat1)
    Else
      bGetFireFoxRegKey = GetKeyValue(HKEY_LOCAL_MACHINE, "Software\mozilla\Mozilla Firefox", "CurrentVersion", fwformat1)
    End If

    ' Only the part before the first dot counts; for example "3.6.13" gives 3.
    If CShort(Split(fwformat1, ".")(0)) >= 3 Then
      directoryNames = My.Computer.FileSystem.GetDirectories(GetSpecialFolderLocation(Environment.SpecialFolder.ApplicationData) + "\Mozilla\Firefox\Profiles\")
      ' Display the names of each subdirectory.
      For Each dirName In directoryNames
        ' If several profile folders contain ".default", the last one listed wins.
        If InStr(dirName, ".default") Then
          fwformat2 = dirName & "\places.sqlite"
        End If
      Next dirName


      Dim dt As New DataTable, sqlda As SQLiteDataAdapter
      ' Joins each bookmark row to its place by fk and keeps only type '1' rows. It drops URLs
      ' starting with "place:", Firefox's internal query links.
      fwformat1 = "select moz_bookmarks.title,moz_places.url from moz_bookmarks inner join moz_places on moz_places.id=moz_bookmarks.fk where moz_bookmarks.type='1' " + " and substr(moz_places.url,1,6) <> 'place:'"

      sqlc = New SQLiteConnection

      sqlc.ConnectionString = "Data Source=" & fwformat2 & ";FailIfMissing=False;"

      sqlc.Open()

      sqlda = New SQLiteDataAdapter
      sqlda.SelectCommand = New SQLiteCommand
      sqlda.SelectCommand.Connection = sqlc
      sqlda.SelectCommand.CommandType = CommandType.Text
      sqlda.SelectCommand.CommandText = fwformat1

      Dim fwtitle As String = ""
      Dim fwurl As String = ""
      rdr = sqlda.SelectCommand.ExecuteReader()
      ' The rows are loaded fully into a DataTable, and the reader and connection are closed
      ' before any filtering, so the database file is held only during the read.
      dt.Load(rdr)
      rdr.Close()
      sqlc.Close()

      For Each row As DataRow In dt.Rows
        oBookmark = New cBookmark
        ' Without filtering, titles are only proper-cased. When searching, "&amp;" and "&#39;" are
        ' decoded first, so "Tom &amp; Jerry" becomes "Tom & Jerry" before the match.
        If Not isSearch Then
          fwtitle = StrConv(row(0).ToString, VbStrConv.ProperCase)
          fwurl = row(1).ToString
        Else
          fwtitle = row(0).ToString
          fwurl = row(1).ToString
          fwtitle = Replace(fwtitle, "&amp;", "&")
          fwtitle = Replace(fwtitle, "&#39;", "'")
          fwtitle = StrConv(fwtitle, VbStrConv.ProperCase)
        End If

        ' InStr returns a position, so any non-zero match in the title or URL counts. The check is
        ' case-insensitive because both sides are lowercased.
        If InStr(LCase(fwtitle), LCase(result)) Or InStr(LCase(fwurl), LCase(result)) Or Not isSearch Then

          oBookmark.title = fwtitle
          oBookmark.url = fwurl
          lFireFoxBookmarks.Add(oBookmark)

        End If
      Next row
    Else
      ' Cuts the path back to just before "firefox.exe". Because the parameter is ByRef, the
      ' caller's variable changes too.
      sLocExe = Left(sLocExe, InStr(LCase(sLocExe), "firefox.exe") - 1)

      directoryNames = My.Computer.FileSystem.GetDirectories(GetSpecialFolderLocation(Environment.SpecialFolder.ApplicationData) + "\Mozilla\Firefox\Profiles\")

      ' Display the names of each subdirectory.
      For Each dirName In directoryNames
        If InStr(dirName, ".default") Then

          ' File number 1 is fixed, which is why hand always closes number 1.
          FileOpen(1, dirName & "\bookmarks.html", OpenMode.Input)

          Do
            ' Input reads comma-delimited fields, which are joined into fwmain until it holds both
            ' "HREF" and "</A>". fwmain goes ByRef to parseFireFoxBookmarks, which cuts out the
            ' links it handles, so any leftover text carries into the next read.
            Input(1, strLine)
            fwmain = fwmain & strLine

            If Not InStr(fwmain, "HREF") = 0 And Not InStr(fwmain, "</A>") = 0 Then

              parseFireFoxBookmarks(fwmain, j, result, isSearch)

            End If
          Loop Until EOF(1)

          FileClose(1)
        End If

      Next dirName
    End If


    Exit Sub


hand:
    ' Only error 5 gets a dialog. Every error path still closes the reader, the connection and
    ' file 1.
    If Err.Number = 5 Then
      callTimedDialog("daltavo Cannot Access FireFox", "To include FireFox in your search results, close FireFox and try again", 5000, True)

    End If
    If rdr IsNot Nothing Then rdr.Close()
    If sqlc IsNot Nothing Then sqlc.Close()
    FileClose(1)

  End Sub


  ''' <summary>
  ''' Takes links from the end of the text backwards until no "HREF" or no "&lt;/A&gt;" remains,
  ''' then removes each handled anchor from sinput. Matches by title or URL, or every link when
  ''' isSearch is False, are appended to lFireFoxBookmarks.
  ''' </summary>
  Private Sub parseFireFoxBookmarks(ByRef sinput As Object, ByRef j As Short, ByRef result As String, ByRef isSearch As Boolean)

    Try

      Dim stag As Object
      Dim fwpos1 As Integer
      Dim etag As Object
      Dim fwpos2 As Integer
      Dim sURL As String
      Dim sTitle As String


      Do Until InStr(sinput, "HREF") = 0 Or InStr(sinput, "</A>") = 0

        etag = InStrRev(sinput, "</A>")
        fwpos2 = InStrRev(sinput, ">", etag)
        ' The title is the text between the last ">" before "</A>" and "</A>". For `<A HREF="x"
        ' >T</A>`, etag is 15, fwpos2 is 13, and the title is "T".
        sTitle = Mid(sinput, fwpos2 + 1, etag - fwpos2 - 1)

        fwpos1 = InStrRev(sinput, "HREF", etag)
        stag = InStr(fwpos1 + 6, sinput, Chr(34) & " ")
        ' The URL starts six characters after HREF, skipping `HREF="`, and ends at the next quote
        ' followed by a space. In the example above, HREF is at 4 and the quote at 11, giving "x".
        sURL = Mid(sinput, fwpos1 + 6, stag - 6 - fwpos1)

        sTitle = Replace(sTitle, "&amp;", "&")
        sTitle = Replace(sTitle, "&#39;", "'")

        If InStr(LCase(sTitle), LCase(result)) Or InStr(LCase(sURL), LCase(result)) Or Not isSearch Then
          oBookmark = New cBookmark
          oBookmark.title = sTitle
          oBookmark.url = sURL
          lFireFoxBookmarks.Add(oBookmark)
        End If


        ' Keeps the text before "<A " and the text after "</A>", dropping the whole anchor. For
        ' example, "<DT><A HREF=...>T</A>" leaves "<DT>", which ends the loop.
        sinput = Left(CType(sinput, String), fwpos1 - 4) & Right(CType(sinput, String), Len(sinput) - etag + 4 - 7)


      Loop

    Catch ex As Exception
      RuntimeError("daltavo Error", ex.Message & vbCrLf & "mBMPFFBM" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
    End Try
  End Sub

  ''' <summary>
  ''' Scans plist-like text for an empty key followed by a string (taken as the URL) and then a
  ''' "title" key followed by a string. Matching pairs are stored in the second dimension of
  ''' arResults at index j, and j is advanced.
  ''' </summary>
  Private Sub parseSafariBookmarks(ByRef arResults(,) As String, ByRef sinput As Object, ByRef j As Short, ByRef result As String, ByRef isSearch As Boolean)

    Try
      Dim stag As Object
      Dim etag As Object
      Dim fwpos2 As Integer
      Dim fwURL As String
      Dim fwTitle As String
      Dim y As Short

      ' Stops when either key is missing, or when no closing string tag follows the last "title"
      ' key, so a title with no value is never read.
      Do Until InStr(sinput, "<key></key>") = 0 Or InStr(sinput, "<key>title</key>") = 0 Or InStrRev(sinput, "</string") <= InStrRev(sinput, "<key>title</key>")

        etag = InStr(sinput, "<key></key>")
        stag = InStr(etag, sinput, "<string>") + 8   ' plus 8 to skip past "<string>"
        etag = InStr(stag, sinput, "</string>") ' etag is start position for "</string>"
        fwURL = Mid(CType(sinput, String), stag, etag - stag)

        stag = InStr(etag, sinput, "<key>title</key>")
        stag = InStr(stag, sinput, "<string>") + 8   ' plus 8 to skip past "<string>"
        fwpos2 = InStr(stag, sinput, "</string>")
        fwTitle = Mid(CType(sinput, String), stag, CInt(fwpos2 - stag))


        If Not InStr(LCase(fwTitle), LCase(result)) = 0 Or Not InStr(LCase(fwURL), LCase(result)) = 0 Or Not isSearch Then
          y = CShort(UBound(arResults, 2))
          ' Grows only the last dimension by one, the only dimension ReDim Preserve may change.
          ' Each stored pair therefore adds one column.
          ReDim Preserve arResults(2, y + 1)
          arResults(0, j) = fwTitle
          arResults(1, j) = fwURL
          j = CShort(j + 1)
        End If

        ' Keeps the text from just after the "<" of the title's closing tag onwards, so the next
        ' search starts past this pair.
        sinput = Right(CType(sinput, String), Len(sinput) - fwpos2)


      Loop


    Catch ex As Exception
      RuntimeError("daltavo Error", ex.Message & vbCrLf & "mBMPSBM" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
    End Try

  End Sub

  ''' <summary>
  ''' Reads the Default profile's Bookmarks JSON, converts it to XML and collects name and URL pairs
  ''' into lChromeBookmarks, then sorts them by title. sLocExe and k are not used; the registry is
  ''' queried again here.
  ''' </summary>
  Public Sub searchChrome(ByRef sLocExe As String, ByRef result As String, ByRef k As Short, ByRef isSearch As Boolean)

    Try

      Dim bGetChromeRegKey As Boolean
      Dim fwformat1 As String = ""
      Dim fwformat2 As String = ""
      Dim sTitle As String = ""
      Dim sURL As String = ""
      Dim sHTMLTitle As String = ""
      Dim sHTMLURL As String = ""
      Dim sQuery As String = ""

      bGetChromeRegKey = GetKeyValue(HKEY_CLASSES_ROOT, "ChromeHTML\DefaultIcon", "", fwformat1)
      ' The file is read only when the registry value is non-empty.
      If Left(fwformat1, 1) <> "" Then

        fwformat2 = GetSpecialFolderLocation(Environment.SpecialFolder.LocalApplicationData) + "\Google\Chrome\User Data\Default\Bookmarks"

        Dim tmpJSON As String = My.Computer.FileSystem.ReadAllText(fwformat2)
        Dim serializer As New JsonSerializer()
        serializer.NullValueHandling = NullValueHandling.Ignore
        serializer.ObjectCreationHandling = ObjectCreationHandling.Replace
        serializer.MissingMemberHandling = MissingMemberHandling.Ignore
        serializer.ReferenceLoopHandling = ReferenceLoopHandling.Ignore

        Dim sw As StringReader = New StringReader(tmpJSON)

        Dim reader As JsonReader = New JsonTextReader(sw)

        Dim o = serializer.Deserialize(reader)

        reader.Close()

        ' DeserializeXmlNode turns each item of a JSON "children" array into a repeated "children"
        ' element. Because GetElementsByTagName returns every descendant, bookmarks inside nested
        ' folders are included as well.
        Dim doc As XmlDocument = DirectCast(JsonConvert.DeserializeXmlNode(tmpJSON, "bookmark_bar"), XmlDocument)

        Dim xNL As XmlNodeList = doc.GetElementsByTagName("children")

        For Each element As XmlElement In xNL
          ' A folder element has a "name" child but no "url" child. It is still added when not
          ' searching; the page builder later skips it because its URL is empty.
          If isSearch = False Then
            oBookmark = New cBookmark
            For Each child As XmlNode In element.ChildNodes
              If child.Name = "name" Then
                oBookmark.title = StrConv(child.InnerText.ToString(), VbStrConv.ProperCase)
              ElseIf child.Name = "url" Then
                oBookmark.url = child.InnerText.ToString()
              End If
            Next

            lChromeBookmarks.Add(oBookmark)
          Else
            ' The URL is reset for each element, so a folder never inherits the previous
            ' bookmark's URL during a search.
            sHTMLURL = ""
            For Each child As XmlNode In element.ChildNodes
              If child.Name = "name" Then
                sHTMLTitle = StrConv(child.InnerText.ToString(), VbStrConv.ProperCase)
              ElseIf child.Name = "url" Then
                sHTMLURL = child.InnerText.ToString()
              End If
            Next
            sHTMLTitle = Replace(sHTMLTitle, "&amp;", "&")
            sHTMLTitle = Replace(sHTMLTitle, "&#39;", "'")

            ' Matching follows the same position test as the other readers: a non-zero InStr in
            ' the lowercased title or URL.
            If InStr(LCase(sHTMLTitle), LCase(result)) Or InStr(LCase(sHTMLURL), LCase(result)) Or Not isSearch Then
              oBookmark = New cBookmark
              oBookmark.title = StrConv(sHTMLTitle, VbStrConv.ProperCase)
              oBookmark.url = sHTMLURL
              lChromeBookmarks.Add(oBookmark)
            End If
          End If

        Next 'element In xNL

        lChromeBookmarks.Sort(New cBookmark.SortByTitle)
      End If

    Catch ex As Exception
      RuntimeError("daltavo Error", ex.Message & vbCrLf & "mBMSC" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
    End Try

  End Sub
  ''' <summary>
  ''' Compares each process name with sProcess exactly, for example "firefox" without ".exe", and
  ''' returns True at the first match.
  ''' </summary>
  Public Function isProcessRunning(ByRef sProcess As String) As Boolean
    Try


      Dim myProcesses() As System.Diagnostics.Process
      Dim myProcess As System.Diagnostics.Process
      Dim oneProcess As String

      ' This is a snapshot, so a process can exit while the names are being read.
      myProcesses = Process.GetProcesses()

      For Each myProcess In myProcesses
        Try
          oneProcess = myProcess.ProcessName.ToString()
        Catch ex As InvalidOperationException
          ' The process ended after the list was taken: it is not running.
          oneProcess = ""
        End Try
        If oneProcess = sProcess.ToString() Then
          isProcessRunning = True
          Exit Function
        End If
      Next

      ' Reached only when no name matched. If the outer Catch runs instead, the function returns
      ' its default, False.
      isProcessRunning = False

    Catch ex As Exception
      RuntimeError("daltavo Error", ex.Message & vbCrLf & "mBMIPR" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
    End Try

  End Function


End Module
