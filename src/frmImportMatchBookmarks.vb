' Lists bookmarks from several browser sources in ListView1 and the existing custom voice commands
' in ListView2. reImportBookmarks rebuilds ListView1 by walking each bookmark collection selected
' on frmImport and passing every entry that has both a title and a URL to frmImport.listBookmark,
' together with the filter string chosen by Check1. LoadCurrentVoiceCommands rebuilds ListView2
' from commands_customfree.xml. It runs on every paint and after each ListView1 click. Clicking a
' ListView1 row copies its three columns into frmCustomEditBookmark and shows that form, and
' errors go to RuntimeError with a short tag naming the handler.
Imports System.Xml
Imports System.IO
Imports Devart.Data.SQLite
Friend Class frmImportMatchBookmarks
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Set to True once a ListView1 row has been handed to frmCustomEditBookmark; it is never reset
    ''' to False within this form.
    ''' </summary>
    Private isSourceAListview As Boolean = False

    Public Sub Check1_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Check1.CheckStateChanged
        Try
            ' The list is cleared here and again inside reImportBookmarks. The literal "filter" or
            ' an empty string is passed unchanged to frmImport.listBookmark for each bookmark.
            ListView1.Items.Clear()
            If Check1.CheckState = System.Windows.Forms.CheckState.Checked Then
                reImportBookmarks("filter")
            ElseIf Check1.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                reImportBookmarks("")
            End If
            ' reImportBookmarks sets the wait cursor and restores the arrow itself only on its
            ' early exit, so it is restored here after a normal return.
            Cursor.Current = Cursors.Default 'change the cursor to the "Ready" arrow.
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message & vbNewLine & "fIMB_C1_CSC" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Sub

    Private Sub Check2_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Check2.CheckStateChanged
        'Are you going to filter out custom bookmark speech commands?
        If Check2.CheckState = System.Windows.Forms.CheckState.Checked Then
            ' 916 is the wider layout used while Check2 is checked; 697 matches the width set on
            ' load.
            Me.Width = 916
        ElseIf Check2.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            Me.Width = 697
        End If
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        ' Opens the bookmark-import topic of the help file in the application folder; the returned
        ' value is kept in lRes2 but not used.
        Dim lRes2 As Integer = HtmlHelp(Me.Handle.ToInt32, My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/tab_bookmark.html#bookmark_import", HH_DISPLAY_TOPIC, 0)
    End Sub

    Private Sub frmMatchBookmarks_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.Width = 697
    End Sub

    Private Sub ListView2_ColumnClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ColumnClickEventArgs) Handles ListView2.ColumnClick
        'EventArgs contains the column number
        'Set the ListViewItemSorter property to a new ListViewItemComparer
        'object. Setting this property immediately sorts the
        'ListView using the ListViewItemComparer object.
        Try
            ' A new comparer is built on each click, so sorting uses the clicked column index;
            ' assigning the sorter already sorts, and Sort repeats it.
            Me.ListView2.ListViewItemSorter = New ListViewItemComparer((eventArgs.Column))
            Me.ListView2.Sort()
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message & vbNewLine & "fIMB_L2_CC" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Sub

    Private Sub ListView1_ColumnClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
        'EventArgs contains the column number
        'Set the ListViewItemSorter property to a new ListViewItemComparer
        'object. Setting this property immediately sorts the
        'ListView using the ListViewItemComparer object.
        Try
            ' Same pattern as ListView2: the clicked column index becomes the sort key.
            Me.ListView1.ListViewItemSorter = New ListViewItemComparer((eventArgs.Column))
            Me.ListView1.Sort()
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message & vbNewLine & "fI_L1_CoC" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Sub

    Private Sub ListView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.Click
        Try
            ' FocusedItem is Nothing when no item has focus, for example on an empty list; the
            ' user is told and the edit form is not opened.
            If ListView1.FocusedItem Is Nothing Then
                iGeneric = openCustomMsgbox("Unable To Remove A Command", "ok", "An item was not selected.", "", False)
                Exit Sub
            Else
                isSourceAListview = True
                frmCustomEditBookmark.lblWebsite.Text = ListView1.FocusedItem.Text
                ' SubItems 1 and 2 must exist. reImportBookmarks defines three columns (Website,
                ' Source, Description), and a row with fewer subitems would throw and be reported
                ' through RuntimeError.
                frmCustomEditBookmark.lblSource.Text = ListView1.FocusedItem.SubItems.Item(1).Text
                frmCustomEditBookmark.lblDescription.Text = ListView1.FocusedItem.SubItems.Item(2).Text
                frmCustomEditBookmark.llWebsite.Text = "Click here to view this website"
                frmCustomEditBookmark.Show() 'bring up the form to edit the value
                ' ListView2 is refreshed right away, although LoadCurrentVoiceCommands clears it
                ' again itself.
                ListView2.Items.Clear() 'start over
                LoadCurrentVoiceCommands()
            End If
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message & vbNewLine & "fIMB_L1_C" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds ListView2 from scratch. The columns are recreated, then each "c" element of
    ''' commands_customfree.xml becomes one row holding its d attribute (command) and its u
    ''' attribute (website).
    ''' </summary>
    Public Sub LoadCurrentVoiceCommands()

        'load up the listview2 with current custom voice commands
        Try
            Dim oListViewItem As System.Windows.Forms.ListViewItem
            Dim sTitle As String = ""
            Dim xdom As XmlDocument
            Dim oNode As XmlElement
            Dim oChildNode As XmlNode
            Dim oNodeList As XmlNodeList
            Dim sLink As String = ""

            ListView2.Items.Clear()
            ListView2.Columns.Clear()
            ListView2.Columns.Insert(0, "Custom Command", "Custom Command", 100)
            ListView2.Columns.Insert(1, "Website", "Website", 133)

            sLink = ""

            xdom = New XmlDocument()
            xdom.Load(VersionControl.dataFilesLoc & "\commands_customfree.xml") 'load the file
            oNodeList = xdom.GetElementsByTagName("c") 'get the commands

            ' GetAttribute returns an empty string for a missing attribute. An element without d
            ' is skipped, while a missing u only leaves the Website cell empty.
            For Each oChildNode In oNodeList

                'get the values
                oNode = oChildNode
                sTitle = oNode.GetAttribute("d") 'title
                sLink = oNode.GetAttribute("u") 'link

                If sTitle <> "" Then
                    'add the voice command to the listview
                    oListViewItem = ListView2.Items.Add(sTitle)
                    oListViewItem.SubItems.Add(sLink)
                End If
            Next oChildNode

            ' After loading, rows are ordered by the command text in column 0.
            ListView2.ListViewItemSorter = New ListViewItemComparer(0)
            ListView2.Sort()

        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message & vbNewLine & "fIMB_LCVC" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Sub
    ''' <summary>
    ''' Refills ListView1 from lDeliciousBookmarks as it stands, plus the IE, Firefox and Chrome
    ''' lists when their frmImport box is checked. Only entries with both a title and a URL reach
    ''' frmImport.listBookmark, which receives sFilter.
    ''' </summary>
    Public Sub reImportBookmarks(ByRef sFilter As String)
        Dim iMsgResult As Short
        Dim sValue As String
        Dim sKeyName As String
        Try
            sValue = ""
            sKeyName = ""

            Cursor.Current = Cursors.WaitCursor 'change the cursor to an hourglass.

            'Only search for bookmarks/favoritess that the user wants to search for
            If frmImport.Visible Then
                ' This all-unchecked check runs only while frmImport is shown. It exits before
                ' ListView1 is touched, so the earlier rows stay in place.
                If frmImport.ckDL.CheckState = CheckState.Unchecked And frmImport.ckFF.CheckState = CheckState.Unchecked _
                    And frmImport.ckIE.CheckState = CheckState.Unchecked And frmImport.ckChrome.CheckState = CheckState.Unchecked Then
                    'if everything is unchecked 
                    Cursor.Current = Cursors.Default 'change the cursor to the "Ready" arrow.
                    iMsgResult = openCustomMsgbox("Import Problem", "ok", "You forgot to which bookmarks you want to view.", "", True)
                    Exit Sub
                End If
            End If

            ' Shows the form if it was hidden, so this method can open the form as well as refill
            ' it.
            If Not Me.Visible Then
                Me.Show()
            End If

            ListView1.Items.Clear()
            ListView1.Columns.Clear()
            ListView1.Columns.Insert(0, "Website", "Website", 297)
            ListView1.Columns.Insert(1, "Source", "Source", 92)
            ListView1.Columns.Insert(2, "Description", "Description", 297)
            ' lDeliciousBookmarks is listed without checking frmImport.ckDL and is not refilled
            ' here, so it holds whatever was loaded into it elsewhere.
            For Each oBookmark In lDeliciousBookmarks
                If oBookmark.title <> "" AndAlso oBookmark.url <> "" Then
                    frmImport.listBookmark("dl", oBookmark.title, oBookmark.url, sFilter)
                End If
            Next

            If frmImport.ckIE.CheckState = CheckState.Checked Then
                Dim vPath As Object = Utilities.GetSpecialFolderLocation(Environment.SpecialFolder.Favorites)

                'clear the array list so that there are not duplicate items from last time this method was executed
                lInternetExplorerBookmarks.Clear()

                ' searchIEFolder adds to lInternetExplorerBookmarks starting from the Favorites
                ' folder. The list was cleared just above, so repeated calls do not duplicate
                ' entries.
                searchIEFolder(vPath, "", 0, False)

                'sort everything by Title
                lInternetExplorerBookmarks.Sort(New cBookmark.SortByTitle())

                For Each _oBookmark As cBookmark In lInternetExplorerBookmarks
                    If _oBookmark.title <> "" AndAlso _oBookmark.url <> "" Then
                        frmImport.listBookmark("ie", _oBookmark.title, _oBookmark.url, sFilter)
                    End If
                Next _oBookmark
                ' The ok image is set once this source has been processed, whether or not any
                ' entries were found.
                frmImport.pcIE.Image = Image.FromFile(VersionControl.appFilesLoc & "/ok_small.gif")
            End If

            'Get Firefox Favorites
            If frmImport.ckFF.CheckState = CheckState.Checked Then
                'The path to the Firefox bookmarks file is found below.
                If GetKeyValue(HKEY_LOCAL_MACHINE, "SOFTWARE\Clients\StartMenuInternet\FIREFOX.EXE\DefaultIcon", "", sValue) Then
                    ' The Firefox list is cleared only inside this branch. If the registry lookup
                    ' fails or returns an empty value, the entries from the previous call are
                    ' listed again below.
                    If sValue <> "" Then
                        'filter out the strings that you want
                        lFireFoxBookmarks.Clear()
                        ' The registry DefaultIcon value is the starting point handed to
                        ' SearchFirefox.
                        SearchFirefox(sValue, "", False)
                        lFireFoxBookmarks.Sort(New cBookmark.SortByTitle())
                    End If
                End If

                For Each oBookmark In lFireFoxBookmarks
                    If oBookmark.title <> "" AndAlso oBookmark.url <> "" Then
                        frmImport.listBookmark("ff", oBookmark.title, oBookmark.url, sFilter)
                    End If
                Next oBookmark
                frmImport.pcFF.Image = Image.FromFile(VersionControl.appFilesLoc & "/ok_small.gif")
            End If

            'Get Google Chrome Favorites
            If frmImport.ckChrome.CheckState = CheckState.Checked Then
                ' Unlike the Firefox list, the Chrome list is cleared before the registry lookup,
                ' so a failed lookup lists nothing.
                lChromeBookmarks.Clear()
                If GetKeyValue(HKEY_LOCAL_MACHINE, "SOFTWARE\Clients\StartMenuInternet\Google Chrome\DefaultIcon", "", sKeyName) Then
                    If sKeyName <> "" Then
                        searchChrome(sKeyName, "", 0, False)
                    End If
                End If

                For Each oExtractedBookmark As cBookmark In lChromeBookmarks
                    If oExtractedBookmark.title <> "" AndAlso oExtractedBookmark.url <> "" Then
                        frmImport.listBookmark("sf", oExtractedBookmark.title, oExtractedBookmark.url, sFilter)
                    End If
                Next oExtractedBookmark
                frmImport.pcChrome.Image = Image.FromFile(VersionControl.appFilesLoc & "/ok_small.gif")
            End If

        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message & vbNewLine & "fIMB_RIB" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Sub
    ''' <summary>
    ''' Runs on every repaint, so ListView2 is reloaded from the XML file each time the form is
    ''' drawn, for example after it is uncovered.
    ''' </summary>
    Private Sub frmImportMatchBookmarks_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        LoadCurrentVoiceCommands()
    End Sub

End Class
