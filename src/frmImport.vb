' Collects bookmarks from the browsers and the web bookmark service picked with checkboxes, and
' lists them in frmImportMatchBookmarks for the user to choose from. Command2_Click checks the
' choices, records them in objImport and calls importBookmarks. That method rebuilds the list view
' columns, then for each checked source fills a shared bookmark list and passes each entry to
' listBookmark. listBookmark turns a short source code into a display label and, when a filter is
' given, leaves out URLs already stored in commands_customfree.xml. Most methods send exceptions
' to RuntimeError along with a short location tag.
Option Strict Off
Option Explicit On
Imports System.Xml
Friend Class frmImport
    Inherits System.Windows.Forms.Form

    Private Sub ckDL_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ckDL.CheckStateChanged
        Try
            ' Picture2 follows the checkbox: shown when checked, hidden when unchecked. The
            ' Indeterminate state leaves it as it was.
            If ckDL.CheckState = System.Windows.Forms.CheckState.Checked Then
                Picture2.Visible = True
            ElseIf ckDL.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                Picture2.Visible = False
            End If
        Catch whichException As System.Exception
            RuntimeError("daltavo Error", whichException.Message & vbCrLf & "fI_ckDL_CSC" & vbCrLf & "err", "", "", whichException.StackTrace, "", False)
        End Try
    End Sub

    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Try
            ' The web source needs both credentials before anything is imported. And/Or here
            ' evaluate every operand, which is harmless because none of them has side effects.
            If ckDL.CheckState = System.Windows.Forms.CheckState.Checked And (txtDlPassword.Text = "" Or txtDlUsername.Text = "") Then
                openCustomMsgbox("Import Problem", "ok", "You must enter a username and password to access bookmarks stored on Del.icio.us", "", True)
                Exit Sub
            End If

            Dim sMozilla As String = ""
            Dim bOK As Boolean = GetKeyValue(HKEY_LOCAL_MACHINE, "Software\mozilla\Mozilla Firefox", "CurrentVersion", sMozilla)
            ' And and AndAlso share precedence and are evaluated left to right. The version string
            ' is therefore parsed only when the process is running and its box is checked. For a
            ' CurrentVersion of "3.6.13", Substring(0, 3) gives "3.6", CDbl gives 3.6, and 3.6 >=
            ' 3 blocks the import. A value shorter than three characters throws, and the Catch
            ' below handles it.
            If isProcessRunning("firefox") And ckFF.Checked = True AndAlso CDbl(sMozilla.Substring(0, 3)) >= 3 Then
                MsgBox("pp")
                callTimedDialog("FireFox Bookmark Import Problem", "Unable to import bookmarks from FireFox while it is open.  Close FireFox and try importing again, or uncheck FireFox to continue", 10000, True)
                Exit Sub
            End If

            ' The chosen sources are kept in objImport, so the selection is still available after
            ' this handler returns.
            objImport.ff = ckFF.CheckState
            objImport.chrome = ckChrome.CheckState
            objImport.ie = ckIE.CheckState
            objImport.dl = ckDL.CheckState

            pcChrome.Refresh()

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            importBookmarks(ckFF.CheckState = System.Windows.Forms.CheckState.Unchecked, ckChrome.CheckState = System.Windows.Forms.CheckState.Unchecked, ckIE.CheckState = System.Windows.Forms.CheckState.Unchecked, ckDL.CheckState = System.Windows.Forms.CheckState.Unchecked, "")

            ' The green status icons set during the import are cleared once it finishes, so the
            ' next run starts with a blank status column.
            pcDL.Image = Nothing
            pcIE.Image = Nothing
            pcChrome.Image = Nothing
            pcFF.Image = Nothing
        Catch whichException As System.Exception
            RuntimeError("daltavo Error", whichException.Message & vbCrLf & "fI_C2_C" & vbCrLf & "err", "", "", whichException.StackTrace, "", False)
        End Try
    End Sub
    ''' <summary>
    ''' Adds one bookmark row (URL, source label, title) to the match list. With an empty sFilter
    ''' every bookmark is listed. Otherwise only the non-empty check on sFilter matters, and the
    ''' URLs in the XML file decide what is skipped.
    ''' </summary>
    Public Sub listBookmark(ByVal sSource As String, sTitle As String, sHref As String, ByRef sFilter As String)
        Try
            Dim bFound As Boolean
            Dim X As ListViewItem

            ' Maps the short codes used by importBookmarks to display labels. "sf" is the code the
            ' Chrome branch passes, so it maps to "Chrome". An unknown code is shown unchanged.
            Select Case sSource
                Case "ie"
                    sSource = "Internet Explorer"
                Case "ff"
                    sSource = "Firefox"
                Case "sf"
                    sSource = "Chrome"
                Case "dl"
                    sSource = "del.icio.us"
            End Select

            Dim sUrl As String = ""
            If sFilter = "" Then
                X = frmImportMatchBookmarks.ListView1.Items.Add(sHref)
                X.SubItems.Add(sSource)
                X.SubItems.Add(sTitle)
            Else
                bFound = False
                Dim loadCom As XmlDocument = New XmlDocument()
                ' The custom commands file is loaded again on every call, so each bookmark is
                ' checked against its current contents.
                loadCom.Load(dataFilesLoc & "\commands_customfree.xml")
                Dim list As XmlNodeList = loadCom.GetElementsByTagName("c")
                For Each node As XmlNode In list
                    ' Only the "u" attribute of each "c" element is read. sUrl is not reset
                    ' between elements, so an element without "u" is compared using the previous
                    ' element's URL.
                    For Each attr As XmlAttribute In node.Attributes
                        Select Case attr.Name
                            Case "u"
                                sUrl = attr.Value
                                Exit For
                        End Select

                    Next
                    If sHref = sUrl Then
                        bFound = True
                        Exit For
                    End If
                Next
                If bFound = False Then
                    X = frmImportMatchBookmarks.ListView1.Items.Add(sHref)
                    X.SubItems.Add(sSource)
                    X.SubItems.Add(sTitle)
                Else
                    bFound = False
                End If

            End If

        Catch whichException As System.Exception
            RuntimeError("daltavo Error", whichException.Message & vbCrLf & "fILI" & vbCrLf & "err", "", "", whichException.StackTrace, "", False)
        End Try
    End Sub
    ''' <summary>
    ''' Looks for a known HTTP error phrase in the response body. Under Option Strict Off, any
    ''' non-zero InStr position counts as True. A body containing "401 Authorization Required"
    ''' returns "401". 503 is tested first, and any other text returns "".
    ''' </summary>
    Public Function badResponse(ByRef response As String) As String
        If InStr(response, "503 Service Temporarily Unavailable") Then
            badResponse = "503"
        ElseIf InStr(response, "401 Authorization Required") Then
            badResponse = "401"
        Else
            badResponse = ""
        End If
    End Function

    ''' <summary>
    ''' Fetches the user's posts from the web service, lists each one through listBookmark and
    ''' stores it in lDeliciousBookmarks. Each error case shows a timed dialog and calls
    ''' resetImportForm before exiting.
    ''' </summary>
    Private Function ImportDeliciousBookmarks(ByRef sFilter As String) As Boolean
        Dim href, bmDesc As String
        Try
            bmDesc = ""
            href = ""
            Dim xmlD As XmlDocument = New XmlDocument()
            Dim strXmlFileIn As String = ""
            strXmlFileIn = Web.deliciousAPI(txtDlUsername.Text, txtDlPassword.Text)

            Dim sProblem As String = badResponse(strXmlFileIn)
            If sProblem = "503" Then
                callTimedDialog("Unable to connect with Del.icio.us.", "Please try again later.", 4000, True)
                resetImportForm()
                Exit Function
            ElseIf sProblem = "401" Then
                callTimedDialog("The Del.icio.us username and/or password you entered was not valid.", "Please type them again.", 4000, True)
                resetImportForm()
                Exit Function
            End If

            If sProblem = "" And strXmlFileIn <> "" Then
                ' Curly single quotes and the single right angle quote are replaced with plain
                ' characters before the text is parsed as XML.
                strXmlFileIn = Replace$(strXmlFileIn, "‘", "'")
                strXmlFileIn = Replace$(strXmlFileIn, "’", "'")
                strXmlFileIn = Replace$(strXmlFileIn, "›", "-")

                ' The list is cleared only after a usable response has arrived, so a failed fetch
                ' leaves the previous bookmarks in place.
                lDeliciousBookmarks.Clear()

                xmlD.LoadXml(strXmlFileIn)
                For Each xmlNode As Object In xmlD.GetElementsByTagName("post")
                    ' href and bmDesc are not reset for each post, so a post missing one of these
                    ' attributes reuses the value from the previous post.
                    For Each attr As Object In xmlNode.Attributes
                        Select Case attr.Name
                            Case "href"
                                href = attr.value
                            Case "description"
                                bmDesc = attr.value
                        End Select
                    Next

                    ' oBookmark is shared with the rest of the form, and each post gets a new
                    ' cBookmark so the list does not hold the same object many times.
                    oBookmark = New cBookmark
                    oBookmark.title = bmDesc
                    oBookmark.url = href

                    lDeliciousBookmarks.Add(oBookmark)
                    listBookmark("dl", oBookmark.title, oBookmark.url, sFilter)
                Next
                xmlD = Nothing
                pcDL.Image = Image.FromFile(appFilesLoc & "/ok_small.gif")
            Else

                If strXmlFileIn = "" Then
                    callTimedDialog("Unable to connect to Del.icio.us.", "Please try again later.", 4000, True)
                    resetImportForm()
                    Exit Function
                Else
                    callTimedDialog("Unable to connect to Del.icio.us.", "Please try again later.", 4000, True)
                    resetImportForm()
                    Exit Function
                End If

            End If
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Catch whichException As System.Exception
            RuntimeError("daltavo Error", whichException.Message & vbCrLf & "fIIDB" & vbCrLf & "err", "", "", whichException.StackTrace, "", False)
        End Try
    End Function
    ''' <summary>
    ''' Clears the status icons and unchecks every source, so the form reopens blank. It then brings
    ''' the Mouse form back into view.
    ''' </summary>
    Private Sub frmImport_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            pcDL.Image = Nothing
            pcIE.Image = Nothing
            pcChrome.Image = Nothing
            pcFF.Image = Nothing
            ckFF.CheckState = System.Windows.Forms.CheckState.Unchecked
            ckChrome.CheckState = System.Windows.Forms.CheckState.Unchecked
            ckIE.CheckState = System.Windows.Forms.CheckState.Unchecked
            ckDL.CheckState = System.Windows.Forms.CheckState.Unchecked
            My.Forms.Mouse.Show()
        Catch whichException As System.Exception
            RuntimeError("daltavo Error", whichException.Message & vbCrLf & "fI_FC" & vbCrLf & "err", "", "", whichException.StackTrace, "", False)
        End Try
    End Sub
    ''' <summary>
    ''' Which sources are read is decided by the four checkboxes; sFilter is passed unchanged to
    ''' every listBookmark call. Rows from all sources build up in one list view, which is shown
    ''' only if it ends up non-empty.
    ''' </summary>
    Public Sub importBookmarks(ByRef ff As Boolean, ByRef sf As Boolean, ByRef ie As Boolean, ByRef dl As Boolean, ByRef sFilter As String)
        Dim buttons As Short
        Dim sHref As Object

        Try
            ' With no source checked, the method exits before the match form is touched.
            If ckDL.CheckState = System.Windows.Forms.CheckState.Unchecked And ckFF.CheckState = System.Windows.Forms.CheckState.Unchecked And ckIE.CheckState = System.Windows.Forms.CheckState.Unchecked And ckChrome.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                callTimedDialog("Import Problem", "You forgot to select which browsers to import bookmarks from", 5000, True)
                Exit Sub
            End If
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            If Not frmImportMatchBookmarks.Visible Then frmImportMatchBookmarks.Show()

            frmImportMatchBookmarks.ListView1.Items.Clear()
            frmImportMatchBookmarks.ListView1.Columns.Clear()

            frmImportMatchBookmarks.ListView1.Columns.Insert(0, "Website", "Website", 296)
            frmImportMatchBookmarks.ListView1.Columns.Insert(1, "Source", "Source", 92)
            frmImportMatchBookmarks.ListView1.Columns.Insert(2, "Description", "Description", 296)

            Dim bFound As Boolean
            If ckDL.CheckState = System.Windows.Forms.CheckState.Checked Then
                bFound = ImportDeliciousBookmarks(sFilter)
                ' Web bookmarks are sorted only after listBookmark has run, so they appear in the
                ' order the service returned them. The other sources are sorted before they are
                ' listed.
                lDeliciousBookmarks.Sort(New cBookmark.SortByTitle)
            End If

            If ckIE.CheckState = System.Windows.Forms.CheckState.Checked Then
                sHref = GetSpecialFolderLocation(Environment.SpecialFolder.Favorites)
                lInternetExplorerBookmarks.Clear()
                ' Walks the Favorites folder and fills lInternetExplorerBookmarks. Entries with an
                ' empty title or URL are skipped when listing.
                searchIEFolder(sHref, "", 0, False)
                lInternetExplorerBookmarks.Sort(New cBookmark.SortByTitle)

                For Each oBookmark In lInternetExplorerBookmarks
                    If oBookmark.title <> "" AndAlso oBookmark.url <> "" Then
                        listBookmark("ie", oBookmark.title, oBookmark.url, sFilter)
                    End If
                Next

                pcIE.Image = Image.FromFile(appFilesLoc & "/ok_small.gif")
            End If

            If ckFF.CheckState = System.Windows.Forms.CheckState.Checked Then
                Dim sComp As String = "SOFTWARE\Classes\FirefoxHTML\DefaultIcon"
                Dim sValue As String = ""
                ' The Firefox path comes from the DefaultIcon value of its class key under
                ' HKEY_LOCAL_MACHINE. The list is cleared only when that value is found. Otherwise
                ' the entries left from an earlier run are the ones listed below.
                Dim bOK As Boolean = GetKeyValue(HKEY_LOCAL_MACHINE, sComp, "", sValue)
                If bOK Then
                    If Not sValue = "" Then
                        lFireFoxBookmarks.Clear()
                        SearchFirefox(sValue, "", False)
                        lFireFoxBookmarks.Sort(New cBookmark.SortByTitle)
                    End If
                End If

                For Each oBookmark In lFireFoxBookmarks
                    If oBookmark.title <> "" AndAlso oBookmark.url <> "" Then
                        listBookmark("ff", oBookmark.title, oBookmark.url, sFilter)
                    End If
                Next

                pcFF.Image = Image.FromFile(appFilesLoc & "/ok_small.gif")
            End If

            If ckChrome.CheckState = System.Windows.Forms.CheckState.Checked Then
                Dim oBookmark As cBookmark
                ' Unlike the Firefox branch, this list is cleared before the registry lookup, so a
                ' missing ChromeHTML key lists nothing. These bookmarks are also listed unsorted.
                lChromeBookmarks.Clear()

                Dim sComp As String = "ChromeHTML\DefaultIcon"
                Dim sValue As String = ""
                Dim bOK As Boolean = GetKeyValue(HKEY_CLASSES_ROOT, sComp, "", sValue)
                If bOK Then
                    If Not sValue = "" Then
                        searchChrome(sValue, "", 0, False)
                    End If
                End If

                For Each oBookmark In lChromeBookmarks
                    If oBookmark.title <> "" AndAlso oBookmark.url <> "" Then
                        listBookmark("sf", oBookmark.title, oBookmark.url, sFilter)
                    End If
                Next

                pcChrome.Image = Image.FromFile(appFilesLoc & "/ok_small.gif")
            End If

            ' When rows exist, the match form is shown. The "nothing found" message appears only
            ' if the web import returned True or a browser box is checked.
            If frmImportMatchBookmarks.ListView1.Items.Count <> 0 Then
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                frmImportMatchBookmarks.Show()
            Else
                If bFound = True Or ckFF.CheckState = System.Windows.Forms.CheckState.Checked Or ckIE.CheckState = System.Windows.Forms.CheckState.Checked Or ckChrome.CheckState = System.Windows.Forms.CheckState.Checked Then
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                    buttons = openCustomMsgbox("Import Problem", "ok", "No items were found to import.", "", True)
                End If

            End If

        Catch whichException As System.Exception
            RuntimeError("daltavo Error", whichException.Message & vbCrLf & "fIIB" & vbCrLf & "err", "", "", whichException.StackTrace, "", False)
        End Try
    End Sub
    ''' <summary>
    ''' Used after a failed web fetch. It clears every status icon and the password so the user must
    ''' type it again, and restores the normal cursor.
    ''' </summary>
    Private Sub resetImportForm()
        pcDL.Image = Nothing
        pcIE.Image = Nothing
        pcChrome.Image = Nothing
        pcFF.Image = Nothing

        txtDlPassword.Text = ""

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
End Class
