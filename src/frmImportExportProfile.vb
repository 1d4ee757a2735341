' Lets the user download shared profiles through an embedded web browser and upload a local
' profile to the same site. On load it fills the genre list, points the browser at the profile
' listing and fills the local profile list from profiles.xml. When the browser reaches the
' download page, the ids in its url are parsed into urlClick, posted to the server, and the
' returned XML fills frmProfilesSaveDownload. The Share button gathers the selected profile's
' entry, grammar file and command file and posts them with the form fields. Uploading relies on
' list box positions matching lGameProfiles and combo box positions matching lGenre.
Option Strict Off
Option Explicit On
Friend Class frmImportExportProfile
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the downloaded reply after its XML declarations are stripped and its escaped quotes
    ''' restored, set just before the save dialog opens.
    ''' </summary>
    Public sRevisedDownloadProfile As String
    ''' <summary>
    ''' Filled by getUrlParameters and read right after by the Navigated handler; its path and id
    ''' fields persist between navigations.
    ''' </summary>
    Dim urlClick As gaming.url

    ''' <summary>
    ''' Uploads the profile selected in the list box, after checking that the account, naming and
    ''' genre fields are filled in.
    ''' </summary>
    Private Sub btnShare_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnShare.Click
        Try

            'Share a local profile to the daltavo website
            'Creates full set of data to send as a post to the server

            Dim oDoc As New System.Xml.XmlDocument()
            Dim oElement As System.Xml.XmlElement
            Dim oNode As System.Xml.XmlNode

            Dim sPostData, sHtml, sProfile As String
            Dim sGrammar, sCommands As String

            sProfile = ""
            sGrammar = ""
            sCommands = ""

            ' Each failed check shows a timed message and leaves before the progress bar appears,
            ' so nothing is read from disk or sent.
            If txtEmail.Text = "" Or IsDBNull(txtEmail.Text) Or txtProfilePassword.Text = "" Or IsDBNull(txtProfilePassword.Text) Then
                Utilities.callTimedDialog("Email address and password are required to upload a profile.", "", 4000, True)
                Exit Sub
            End If
            If txtProfileSummary.Text = "" Or IsDBNull(txtProfileSummary.Text) Or txtProfileName.Text = "" Or IsDBNull(txtProfileName.Text) Then
                Utilities.callTimedDialog("Profile name and profile summary are required  to upload a profile.", "", 4000, True)
                Exit Sub
            End If
            If cboGenre.SelectedIndex = -1 Then
                Utilities.callTimedDialog("Select a genre to upload a profile.", "", 4000, True)
                Exit Sub
            End If

            ' DoEvents after each progress step lets the bar repaint before the blocking file
            ' loads and web post.
            frmProgressBar.Show()
            frmProgressBar.lblMsg.Text = "Uploading your profile"
            frmProgressBar.prgUpdate.Value = 10 : System.Windows.Forms.Application.DoEvents()

            ' The list box index is used directly on lGameProfiles, which holds because
            ' loadProfileList fills both in the same sorted order. With an empty list,
            ' SelectedIndex is -1, Item throws, and the Catch reports it.
            Dim sCommand As String = lGameProfiles.Item(lboxGamingProfiles.SelectedIndex).startCommand
            Dim sDisplayName As String = lGameProfiles.Item(lboxGamingProfiles.SelectedIndex).displayName

            oDoc.Load(VersionControl.dataFilesLoc & "\profiles.xml")
            ' Takes the first profile entry whose cpg attribute matches the selection; if none
            ' matches, sProfile stays empty and the upload still goes ahead with an empty profile
            ' field.
            For Each oNode In oDoc.GetElementsByTagName("profile")
                oElement = CType(oNode, System.Xml.XmlElement)
                If oElement.GetAttribute("cpg") = lGameProfiles.Item(lboxGamingProfiles.SelectedIndex).cpg Then
                    sProfile = oNode.OuterXml
                    Exit For
                End If
            Next oNode

            ' The same XmlDocument is reloaded, so each Load replaces the previous content; the
            ' profile search has to finish before this call.
            oDoc.Load(VersionControl.dataFilesLoc & "\" & lGameProfiles.Item(lboxGamingProfiles.SelectedIndex).cpg)
            sGrammar = oDoc.InnerXml

            oDoc.Load(VersionControl.dataFilesLoc & "\" & lGameProfiles.Item(lboxGamingProfiles.SelectedIndex).cpc)
            sCommands = oDoc.InnerXml

            oDoc = Nothing
            frmProgressBar.prgUpdate.Value = 20 : System.Windows.Forms.Application.DoEvents()

            ' Fields are joined as key=value pairs separated by &, in this order, each value
            ' URL-encoded.
            sPostData = "email=" & URLEncode(txtEmail.Text)
            sPostData = sPostData & "&profile=" & URLEncode(sProfile)
            sPostData = sPostData & "&grammar=" & URLEncode(sGrammar)
            sPostData = sPostData & "&commands=" & URLEncode(sCommands)
            sPostData = sPostData & "&title=" & URLEncode(txtProfileName.Text)
            sPostData = sPostData & "&description=" & URLEncode(txtProfileDescription.Text)
            sPostData = sPostData & "&summary=" & URLEncode(txtProfileSummary.Text)
            sPostData = sPostData & "&keywords=" & URLEncode(txtProfileKeywords.Text)
            sPostData = sPostData & "&password=" & URLEncode(txtProfilePassword.Text)
            ' type, subtype and genre are sent without URLEncode because loadGenres sets them to
            ' digit strings; for "Game - FPS / First Person Shooter" this adds
            ' "&type=01&subtype=01&genre=103".
            sPostData = sPostData & "&type=" & lGenre.Item(cboGenre.SelectedIndex).type
            sPostData = sPostData & "&subtype=" & lGenre.Item(cboGenre.SelectedIndex).subtype
            sPostData = sPostData & "&genre=" & lGenre.Item(cboGenre.SelectedIndex).genre
            sPostData = sPostData & "&genretitle=" & URLEncode(lGenre.Item(cboGenre.SelectedIndex).title)
            frmProgressBar.prgUpdate.Value = 25 : System.Windows.Forms.Application.DoEvents()

            frmProgressBar.prgUpdate.Value = 30 : System.Windows.Forms.Application.DoEvents()

            Const NEW_URL As String = "https://www.daltavo.example/2.0_profiles/share.php"
            ' The reply text decides the outcome below.
            sHtml = Web.postToWeb(NEW_URL, sPostData)
            frmProgressBar.prgUpdate.Value = 70 : System.Windows.Forms.Application.DoEvents()

            ' A non-empty reply is matched against three exact strings. Any other non-empty reply
            ' only closes the progress bar, with no message. An empty reply (no server, an error
            ' status or a timeout) falls through to the failure message below.
            If sHtml <> "" Then

                frmProgressBar.prgUpdate.Value = 100 : System.Windows.Forms.Application.DoEvents()

                Select Case sHtml
                    Case "no account"
                        Utilities.callTimedDialog("That email address has not been registered.", "", 4000, True)
                        ' After an unknown email, the registration page is also opened in the
                        ' default browser.
                        Call Utilities.ShellExecuteURL(0, Nothing, "https://www.daltavo.example/2.0_profiles/register.php", Nothing, Nothing, 1)
                    Case "invalid password"
                        Utilities.callTimedDialog("That password is invalid && the profile was not uploaded.", "", 4000, True)
                    Case "success"
                        Utilities.callTimedDialog("Upload completed.", "", 4000, True)
                End Select
                frmProgressBar.Close()
                Exit Sub

            Else
                ' Only an empty reply reaches this branch, so InStr returns 0 here and the bar
                ' moves to 90 before being set to 100 and closed.
                If InStr(sHtml, "<html") = 0 Then
                    frmProgressBar.prgUpdate.Value = 90 : System.Windows.Forms.Application.DoEvents()
                End If
            End If

            frmProgressBar.prgUpdate.Value = 100 : System.Windows.Forms.Application.DoEvents()
            frmProgressBar.Close()

            Utilities.callTimedDialog("The upload failed.", "Please try again later, or contact daltavo.example", 4000, True)


        Catch ex As Exception
            ' The short tag in each error message names the handler that failed.
            Utilities.RuntimeError("daltavo Error", ex.Message & vbNewLine & "fGIEP_BS_C" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Sub

    Private Sub frmImportExportProfile_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Mouse.Show()
    End Sub

    Private Sub frmImportExportProfile_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try

            ' Genres are loaded first so cboGenre is filled before the Share tab can be used.
            loadGenres()

            WebBrowser1.Navigate(New System.Uri("https://www.daltavo.example/2.0_profiles/list_profiles.php"))

            ' The Get tab is shown first whatever tab was selected at design time, with its panel
            ' visible and the share panel hidden.
            TabStrip1.SelectedIndex = 0 'always load on Get tab
            loadProfileList()
            pctGet.Visible = True
            pctShare.Visible = False

            loadTitleLabel("download")
        Catch ex As Exception
            Utilities.RuntimeError("daltavo Error", ex.Message & vbNewLine & "fGIEP_L" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Sub

    ''' <summary>
    ''' Paints each tab header: white for unselected tabs with regular text, button-face gray for
    ''' the selected tab with bold text.
    ''' </summary>
    Private Sub TabStrip1_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles TabStrip1.DrawItem

        'overriding color in tab strip control to make unselected tabs white and selected tabs our normal gray
        Try
            'sets colors for the tabs
            Dim backBrush As System.Drawing.SolidBrush = New System.Drawing.SolidBrush(Color.White)
            Dim foreBrush As System.Drawing.SolidBrush = New System.Drawing.SolidBrush(Color.Black)
            Dim tabFont As System.Drawing.Font = New System.Drawing.Font(TabStrip1.Font.Name, TabStrip1.Font.Size, FontStyle.Bold)
            'sets up the format of the tabs (where the text goes, the alignment, orientation, etc.)
            Dim format As StringFormat = New StringFormat

            e.Graphics.FillRectangle(SystemBrushes.Control, e.Bounds)

            format.Alignment = StringAlignment.Center
            format.LineAlignment = StringAlignment.Center

            ' This white fill covers the earlier Control fill; the selected tab is then covered
            ' again with ButtonFace.
            e.Graphics.FillRectangle(backBrush, e.Bounds)

            'fills in the tab's background color either white or gray (depending on whether or not it's currently selected
            If (e.State And DrawItemState.Selected) <> 0 Then
                e.Graphics.FillRectangle(SystemBrushes.ButtonFace, e.Bounds)
                'draws the text onto the tab - bold if selected, regular otherwise
                e.Graphics.DrawString(TabStrip1.TabPages(e.Index).Text, tabFont, foreBrush, e.Bounds, format)
            Else
                e.Graphics.DrawString(TabStrip1.TabPages(e.Index).Text, TabStrip1.Font, foreBrush, e.Bounds, format)
            End If

        Catch ex As Exception
            Utilities.RuntimeError("daltavo Error", ex.Message & vbNewLine & "fGIEP_TS_DI" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Sub

    ''' <summary>
    ''' Switches panels and title by the lowercased Name of the selected tab; names other than
    ''' "import" and "share" change nothing.
    ''' </summary>
    Private Sub TabStrip1_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TabStrip1.Selected
        Try

            Dim sTab As String

            sTab = TabStrip1.SelectedTab.Name

            Select Case LCase(sTab)

                Case "import"
                    pctGet.Visible = True
                    pctShare.Visible = False
                    loadTitleLabel("download")
                    ' Navigates to the listing if the browser has no address yet, otherwise
                    ' reloads the current page so the list is current.
                    If WebBrowser1.Url.ToString = "" Then
                        WebBrowser1.Navigate(New System.Uri("https://www.daltavo.example/2.0_profiles/list_profiles.php"))
                    Else
                        WebBrowser1.Refresh()
                    End If

                Case "share"
                    loadTitleLabel("upload")
                    pctGet.Visible = False
                    pctShare.Visible = True

            End Select

        Catch ex As Exception
            Utilities.RuntimeError("daltavo Error", ex.Message & vbNewLine & "fGIEP_TS_CE" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Sub

    Private Sub WebBrowser1_Navigated(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.WebBrowserNavigatedEventArgs) Handles WebBrowser1.Navigated
        'When the browser lands on the download page, the profile and session ids in its url
        'are posted to the server and the returned profile is offered for saving.

        Try

            Dim url1 As String
            url1 = eventArgs.Url.ToString

            ' Parses the new address into urlClick before it is compared below.
            Call getUrlParameters(url1)

            Dim sPostData, sHtml As String
            sPostData = ""
            sHtml = ""

            Dim oDoc As System.Xml.XmlDocument
            oDoc = New System.Xml.XmlDocument

            ' Only the download page triggers a download; every other navigation, such as browsing
            ' the listing, does nothing here.
            If urlClick.path = "https://www.daltavo.example/2.0_profiles/download.html" Then
                frmProgressBar.lblMsg.Text = "Downloading your profile"
                frmProgressBar.Show()
                frmProgressBar.prgUpdate.Value = 10 : System.Windows.Forms.Application.DoEvents()
                ' sPostData starts empty, so the body begins with "&profile=", followed by the
                ' session id.
                sPostData = sPostData & "&profile=" & urlClick.profileID
                sPostData = sPostData & "&session=" & urlClick.sessionID
                frmProgressBar.prgUpdate.Value = 25 : System.Windows.Forms.Application.DoEvents()

                Const NEW_URL As String = "https://www.daltavo.example/2.0_profiles/download_profile.php"
                sHtml = Web.postToWeb(NEW_URL, sPostData)
                frmProgressBar.prgUpdate.Value = 30 : System.Windows.Forms.Application.DoEvents()
                frmProgressBar.prgUpdate.Value = 70 : System.Windows.Forms.Application.DoEvents()

                ' A reply without a download element counts as failure and only shows the message.
                If InStr(sHtml, "<download>") <> 0 Then
                    ' The escaped declaration must be removed before backslash-quote is turned
                    ' into a plain quote, since the third Replace only matches a declaration that
                    ' includes the utf-8 encoding.
                    sHtml = Replace(sHtml, "<?xml version=\" & Chr(34) & "1.0\" & Chr(34) & "?>", "")
                    sHtml = Replace(sHtml, "\" & Chr(34), Chr(34))
                    sHtml = Replace(sHtml, "<?xml version=" & Chr(34) & "1.0" & Chr(34) & " encoding=" & Chr(34) & "utf-8" & Chr(34) & "?>", "")

                    oDoc = New Xml.XmlDocument
                    oDoc.LoadXml(sHtml)

                    Dim nodelist As System.Xml.XmlNodeList = oDoc.GetElementsByTagName("profile")
                    ' The first profile element supplies the name and start command; if the reply
                    ' has none, Item(0) is Nothing, GetAttribute throws and the Catch reports it.
                    Dim oElement As System.Xml.XmlElement = CType(nodelist.Item(0), System.Xml.XmlElement)
                    frmProfilesSaveDownload.txtNewName.Text = oElement.GetAttribute("d")
                    frmProfilesSaveDownload.txtNewStartCommand.Text = oElement.GetAttribute("sc")

                    nodelist = oDoc.GetElementsByTagName("c")
                    Dim oNode As System.Xml.XmlNode
                    For Each oNode In nodelist
                        oElement = CType(oNode, System.Xml.XmlElement)
                        ' The end command is the text of the first c element whose k attribute is
                        ' "[[quit]]"; if there is none, the field keeps its previous text.
                        If oElement.GetAttribute("k") = "[[quit]]" Then
                            frmProfilesSaveDownload.txtNewEndCommand.Text = oNode.InnerText
                            Exit For
                        End If
                    Next oNode

                    frmProfilesSaveDownload.lblProfileName.Text = "Downloaded profile: " & frmProfilesSaveDownload.txtNewName.Text
                    ' Stored before ShowDialog so the modal save form can read the cleaned XML
                    ' while it is open.
                    sRevisedDownloadProfile = sHtml
                    frmProfilesSaveDownload.ShowDialog()
                Else
                    Utilities.callTimedDialog("The download failed.", "Please try again later, or contact daltavo.example", 4000, True)
                End If

                frmProgressBar.prgUpdate.Value = 100 : System.Windows.Forms.Application.DoEvents()
                frmProgressBar.Close()

            End If

        Catch ex As Exception
            Utilities.RuntimeError("daltavo Error", ex.Message & vbNewLine & "mgBdCV" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Sub

    ''' <summary>
    ''' Splits a browser url into urlClick's path and id. For ".../download.html?profile=42" the
    ''' last "?" gives the path ".../download.html", and jPos + 9 skips "?profile=". The length
    ''' passed to Mid exceeds what remains, so Mid returns everything to the end, "42".
    ''' </summary>
    Private Function getUrlParameters(ByRef url As Object) As String

        'Parse the url for its path and the session or profile id

        Try
            ' Positions are Short, so a url longer than 32767 characters overflows and goes to the
            ' Catch.
            Dim lPos, kPos, jPos As Short

            'Isolate the actual url given its basic start path

            lPos = InStrRev(url, "?")
            If lPos <> 0 Then
                urlClick.path = Mid(url, 1, lPos - 1)
            Else
                urlClick.path = url
            End If

            ' These match only when session or profile is the parameter right after "?", e.g.
            ' "?a=1&session=5" sets neither.
            kPos = InStr(1, url, "?session")
            jPos = InStr(1, url, "?profile")

            ' session is checked first, so when both are present only sessionID is set; the id not
            ' set keeps its value from an earlier url.
            If kPos <> 0 Then
                urlClick.sessionID = Mid(url, kPos + 9, Len(url) - kPos + 9)
            ElseIf jPos <> 0 Then
                urlClick.profileID = Mid(url, jPos + 9, Len(url) - jPos + 9)
            ElseIf InStr(url, "https://www.daltavo.example/2.0_profiles/download.html") <> 0 Then
                ' Only the message is shown here; the caller still goes on and compares the path.
                MsgBox("There was no profile or session id in that url")
            End If

        Catch ex As Exception
            Utilities.RuntimeError("daltavo Error", ex.Message & vbNewLine & "fGIEP_GUP" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Function

    ''' <summary>
    ''' Rebuilds lGameProfiles and the list box from profiles.xml, sorted so that each list box row
    ''' sits at the same index as its profile object.
    ''' </summary>
    Public Function loadProfileList()

        'Loads the local profiles list and fills the profile list box

        Try

            lboxGamingProfiles.Items.Clear()

            Dim oDoc As New System.Xml.XmlDocument()
            Dim oElement As System.Xml.XmlElement
            Dim oNode As System.Xml.XmlNode
            Dim oProfilesList As System.Xml.XmlNodeList
            Dim nPos As Short = 0

            oDoc.Load(VersionControl.dataFilesLoc & "\profiles.xml")
            oProfilesList = oDoc.GetElementsByTagName("profile")
            ' Cleared before the loop so repeated calls do not append duplicates.
            lGameProfiles.Clear()
            For Each oNode In oProfilesList

                oGameProfile = New cGameProfile
                oElement = CType(oNode, System.Xml.XmlElement)
                oGameProfile.cpg = oElement.GetAttribute("cpg")
                oGameProfile.cpc = oElement.GetAttribute("cpc")
                ' Display names are stored lowercased before sorting and listing.
                oGameProfile.displayName = oElement.GetAttribute("d").ToLower
                oGameProfile.startCommand = oElement.GetAttribute("sc")
                oGameProfile.mt = oElement.GetAttribute("mt")
                lGameProfiles.Add(oGameProfile)

            Next oNode
            ' Sorting must come before filling the list box, since btnShare looks profiles up by
            ' list box index.
            lGameProfiles.Sort(New cGameProfile.SortByName)

            lboxGamingProfiles.Items.Clear()
            For Each oGameProfile In lGameProfiles
                ' A profile with a blank name is listed too, as a blank row, so list box positions
                ' match lGameProfiles.
                lboxGamingProfiles.Items.Add(oGameProfile.displayName)
            Next

            oDoc = Nothing

            ' Selecting the first row means btnShare has a valid index whenever any profile
            ' exists.
            If lboxGamingProfiles.Items.Count > 0 Then
                lboxGamingProfiles.SelectedIndex = 0
            End If


        Catch ex As Exception
            Utilities.RuntimeError("daltavo Error", ex.Message & vbNewLine & "fGIEP_LPL" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
        End Try

    End Function

    Private Sub LinkLabel1_LinkClicked_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start("https://www.daltavo.example/2.0_profiles/register.php")
    End Sub

    ''' <summary>
    ''' Any value other than "download" or "upload" leaves the title unchanged; the doubled
    ''' ampersand shows as a single "&amp;" in the label.
    ''' </summary>
    Private Sub loadTitleLabel(ByRef sType As String)
        If sType = "download" Then
            lblTitle.Text = "Download Profiles For More Games"
        ElseIf sType = "upload" Then
            lblTitle.Text = "Upload && Share The Profiles You've Made"
        End If
    End Sub

    ''' <summary>
    ''' Builds the fixed genre table: games have subtype "01" and genre codes 101 to 112, utilities
    ''' have subtype "02" and codes 201 to 205, all with type "01".
    ''' </summary>
    Private Sub loadGenres()
        Try
            'add genres 
            Dim oGenre As cGenre

            oGenre = New cGenre
            oGenre.title = "Game - MMORPG / Online RPG"
            oGenre.type = "01"
            oGenre.subtype = "01"
            oGenre.genre = "101"
            lGenre.Add(oGenre)

            oGenre = New cGenre
            oGenre.title = "Game - RTS / Real Time Simulation"
            oGenre.type = "01"
            oGenre.subtype = "01"
            oGenre.genre = "102"
            lGenre.Add(oGenre)

            oGenre = New cGenre
            oGenre.title = "Game - FPS / First Person Shooter"
            oGenre.type = "01"
            oGenre.subtype = "01"
            oGenre.genre = "103"
            lGenre.Add(oGenre)

            oGenre = New cGenre
            oGenre.title = "Game - Strategy"
            oGenre.type = "01"
            oGenre.subtype = "01"
            oGenre.genre = "104"
            lGenre.Add(oGenre)

            oGenre = New cGenre
            oGenre.title = "Game - Puzzle"
            oGenre.type = "01"
            oGenre.subtype = "01"
            oGenre.genre = "105"
            lGenre.Add(oGenre)

            oGenre = New cGenre
            oGenre.title = "Game - Children's Games"
            oGenre.type = "01"
            oGenre.subtype = "01"
            oGenre.genre = "106"
            lGenre.Add(oGenre)

            oGenre = New cGenre
            oGenre.title = "Game - Simulation"
            oGenre.type = "01"
            oGenre.subtype = "01"
            oGenre.genre = "107"
            lGenre.Add(oGenre)

            oGenre = New cGenre
            oGenre.title = "Game - RPG / Role Playing"
            oGenre.type = "01"
            oGenre.subtype = "01"
            oGenre.genre = "108"
            lGenre.Add(oGenre)

            oGenre = New cGenre
            oGenre.title = "Game - Sports"
            oGenre.type = "01"
            oGenre.subtype = "01"
            oGenre.genre = "109"
            lGenre.Add(oGenre)

            oGenre = New cGenre
            oGenre.title = "Game - Educational"
            oGenre.type = "01"
            oGenre.subtype = "01"
            oGenre.genre = "110"
            lGenre.Add(oGenre)

            oGenre = New cGenre
            oGenre.title = "Game - War"
            oGenre.type = "01"
            oGenre.subtype = "01"
            oGenre.genre = "111"
            lGenre.Add(oGenre)

            oGenre = New cGenre
            oGenre.title = "Game - Other"
            oGenre.type = "01"
            oGenre.subtype = "01"
            oGenre.genre = "112"
            lGenre.Add(oGenre)

            oGenre = New cGenre
            oGenre.title = "Utility - E-Mail"
            oGenre.type = "01"
            oGenre.subtype = "02"
            oGenre.genre = "201"
            lGenre.Add(oGenre)

            oGenre = New cGenre
            oGenre.title = "Utility - Graphics"
            oGenre.type = "01"
            oGenre.subtype = "02"
            oGenre.genre = "202"
            lGenre.Add(oGenre)

            oGenre = New cGenre
            oGenre.title = "Utility - Internet"
            oGenre.type = "01"
            oGenre.subtype = "02"
            oGenre.genre = "203"
            lGenre.Add(oGenre)

            oGenre = New cGenre
            oGenre.title = "Utility - Office"
            oGenre.type = "01"
            oGenre.subtype = "02"
            oGenre.genre = "204"
            lGenre.Add(oGenre)

            oGenre = New cGenre
            oGenre.title = "Utility - Other"
            oGenre.type = "01"
            oGenre.subtype = "02"
            oGenre.genre = "205"
            lGenre.Add(oGenre)

            ' Sorted before filling cboGenre so each combo index points at the same lGenre entry
            ' that btnShare reads.
            lGenre.Sort(New cGenre.SortByTitle)
            For Each oGenre In lGenre
                cboGenre.Items.Add(oGenre.title)
            Next
        Catch ex As Exception
            Utilities.RuntimeError("daltavo Error", ex.Message & vbNewLine & "fGIEP_LG" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Sub

    ''' <summary>
    ''' Created with the form and only added to, so loadGenres is meant to run once per form
    ''' instance, as the Load handler does.
    ''' </summary>
    Private lGenre As New List(Of cGenre)
    Private oGenre As cGenre

End Class
