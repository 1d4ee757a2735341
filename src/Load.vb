' Builds the in-memory command lists and the list views on the Mouse form from XML files under
' dataFilesLoc, and provides a hex text encoding used for the built-in command file. loadCommands
' decodes each "c" element of commands.xml with decryptXML and sorts the results into per-tab
' lists. It then fills the matching list views and reads the custom commands from
' commands_customfree.xml. reloadCustomListview reloads the custom commands from any file into a
' given list view, and loadGenericListbox copies one column of a 2-D array into a list box. Both
' command loaders replace the shared module-level lists, so whichever runs last decides their
' contents.
Imports System.Data.SQLite
Imports System.Security.Cryptography
Imports System.IO
Imports daltavo.Utilities
Imports System.Text
Imports System.Xml

Module Load

	''' <summary>
	''' Declared with upper bound 150, so each of these arrays has 151 slots, indexed 0 to 150; the
	''' client array has 101.
	''' </summary>
	Public arGetList(150) As String
	Public arGoList(150) As String
	Public arSearchList(150) As String
	Public arSpellSearchList(150) As String
	Public arRegularSearchList(150) As String
	Public arFunList(150) As String
	Public arClientList(100) As String

	''' <summary>
	''' Shared module state: the command lists are rebuilt by the loaders below, and the
	''' single-object fields are reused by them as working and loop variables.
	''' </summary>
	Public lLItems As New List(Of cLItem)
	Public lCustomCommandList As New List(Of cCustomCommand)
	Public oCustomCommand As New cCustomCommand
	Public lVoiceCommandList As New List(Of cVoiceCommand)
	Public oVoiceCommand As New cVoiceCommand
	Public oVoiceCommandSearch As cVoiceCommand

	''' <summary>
	''' Reads both command files and rebuilds the list views; any exception is reported through
	''' RuntimeError with tag mL_LC, leaving the lists and views partly filled.
	''' </summary>
	Public Sub loadCommands()
		Try
			Dim lStuff As New List(Of cVoiceCommand)
			Dim lPlaces As New List(Of cVoiceCommand)
			Dim lSearch As New List(Of cVoiceCommand)
			Dim lSpellSearch As New List(Of cVoiceCommand)
			Dim lFun As New List(Of cVoiceCommand)
			Dim lstItem As ListViewItem
			Dim sDisplayName As String = ""
			Dim iIndex As Short = 0
            ' Each view is emptied and given a single column before loading, so repeated calls do
            ' not duplicate items or columns.
            Mouse.lstvwStuffCommands.Items.Clear()
            Mouse.lstvwStuffCommands.Columns.Clear()
            Mouse.lstvwStuffCommands.Columns.Insert(0, "Stuff", "Stuff", 97)
            Mouse.lstvwPlacesCommands.Items.Clear()
            Mouse.lstvwPlacesCommands.Columns.Clear()
            Mouse.lstvwPlacesCommands.Columns.Insert(0, "Places", "Places", 123)
            Mouse.lstvwFunCommands.Items.Clear()
            Mouse.lstvwFunCommands.Columns.Clear()
            Mouse.lstvwFunCommands.HeaderStyle = ColumnHeaderStyle.None
            Mouse.lstvwFunCommands.GridLines = False
            Mouse.lstvwFunCommands.Columns.Insert(0, "Pure Fun", "Pure Fun", 123)
            Mouse.lstvwRegSearch.Items.Clear()
            Mouse.lstvwRegSearch.Columns.Clear()
            Mouse.lstvwRegSearch.Columns.Insert(0, "Searches", "Searches", 123)
            Mouse.lstvwSpellSearch.Items.Clear()
            Mouse.lstvwSpellSearch.Columns.Clear()
            Mouse.lstvwSpellSearch.Columns.Insert(0, "Spell Searches", "Spell Searches", 123)
            Dim xmlDoc As New XmlDocument
            xmlDoc.Load(dataFilesLoc & "\commands.xml")
            Dim xmlList As XmlNodeList = xmlDoc.GetElementsByTagName("c")
            ' With no command elements the Clear is skipped, so lVoiceCommandList keeps whatever
            ' it held before; the custom command load below still runs.
            If xmlList.Count > 0 Then lVoiceCommandList.Clear()
            For Each xmlNode As XmlNode In xmlList
                Dim el As XmlElement = CType(xmlNode, XmlElement)
                ' Only the category attribute is decoded first, so elements whose category is not
                ' one of the four enabled tabs are skipped without decoding anything else.
                Dim webCommandType As Object = decryptXML(el.GetAttribute("c2"))
                If (webCommandType = "1" And cUsingTabs.stuff) Or _
                   (webCommandType = "2" And cUsingTabs.places) Or _
                   (webCommandType = "4" And cUsingTabs.fun) Or _
                   (webCommandType = "3" And cUsingTabs.search) Then

                    sDisplayName = decryptXML(el.GetAttribute("d"))
                    ' A new object is created for each element, because the lists hold references
                    ' and reusing one instance would make every entry the same.
                    oVoiceCommand = New cVoiceCommand
                    oVoiceCommand.voiceCommand = decryptXML(xmlNode.InnerText)
                    oVoiceCommand.url = decryptXML(el.GetAttribute("u"))
                    oVoiceCommand.commandType = decryptXML(el.GetAttribute("c1"))
                    oVoiceCommand.webCommandType = decryptXML(el.GetAttribute("c2"))
                    oVoiceCommand.pattern = decryptXML(el.GetAttribute("p"))
                    oVoiceCommand.concatenator = decryptXML(el.GetAttribute("ct"))
                    oVoiceCommand.pattern2 = decryptXML(el.GetAttribute("p2"))
                    oVoiceCommand.pattern3 = decryptXML(el.GetAttribute("p3"))
                    oVoiceCommand.pattern4 = decryptXML(el.GetAttribute("p4"))
                    oVoiceCommand.language = decryptXML(el.GetAttribute("lng"))
                    oVoiceCommand.searchType = decryptXML(el.GetAttribute("styp"))
                    oVoiceCommand.formAction = decryptXML(el.GetAttribute("fact"))
                    oVoiceCommand.co1 = decryptXML(el.GetAttribute("co1"))
                    oVoiceCommand.co2 = decryptXML(el.GetAttribute("co2"))
                    oVoiceCommand.displayName = sDisplayName
                    ' Every accepted command also goes into lVoiceCommandList, the combined list
                    ' used outside the per-tab lists.
                    If oVoiceCommand.webCommandType = "1" And cUsingTabs.stuff Then
                        lStuff.Add(oVoiceCommand)
                        lVoiceCommandList.Add(oVoiceCommand)
                    ElseIf oVoiceCommand.webCommandType = "2" And cUsingTabs.places Then
                        lPlaces.Add(oVoiceCommand)
                        lVoiceCommandList.Add(oVoiceCommand)
                    ElseIf oVoiceCommand.webCommandType = "3" And cUsingTabs.search Then
                        'put in search and spell search categories
                        If InStr(LCase(sDisplayName), "spellsearch") = 0 Then
                            'not a spell search
                            lSearch.Add(oVoiceCommand)
                            lVoiceCommandList.Add(oVoiceCommand)
                        Else
                            lSpellSearch.Add(oVoiceCommand)
                            lVoiceCommandList.Add(oVoiceCommand)
                        End If
                    ElseIf oVoiceCommand.webCommandType = "4" And cUsingTabs.fun Then
                        lFun.Add(oVoiceCommand)
                        lVoiceCommandList.Add(oVoiceCommand)
                    ElseIf oVoiceCommand.webCommandType = "5" Then
                        System.Diagnostics.Debug.Print("myspace")
                        lstItem = Mouse.lstviewMySpace.Items.Add(sDisplayName)
                    ElseIf oVoiceCommand.webCommandType = "6" Then
                        System.Diagnostics.Debug.Print("facebook")
                        lstItem = Mouse.lstViewFacebook.Items.Add(sDisplayName)
                    End If

                    webCommandType = ""
                    sDisplayName = ""
                End If
            Next

			'sort lstStuff
			lStuff.Sort(New cVoiceCommand.SortByVoiceCommand)
            ' All lists are sorted with the same voice-command comparer, so each list view shows
            ' its items in that order.
            lPlaces.Sort(New cVoiceCommand.SortByVoiceCommand)
            lFun.Sort(New cVoiceCommand.SortByVoiceCommand)
            lSearch.Sort(New cVoiceCommand.SortByVoiceCommand)
            lSpellSearch.Sort(New cVoiceCommand.SortByVoiceCommand)
            lVoiceCommandList.Sort(New cVoiceCommand.SortByVoiceCommand)

            ' The module field oVoiceCommand serves as the loop variable here, so after loading it
            ' refers to the last item iterated. Commands with an empty voiceCommand stay in
            ' lVoiceCommandList but get no list view row.
            For Each oVoiceCommand In lStuff
                If Not oVoiceCommand.voiceCommand = "" Then lstItem = Mouse.lstvwStuffCommands.Items.Add(oVoiceCommand.displayName)
			Next
            For Each oVoiceCommand In lPlaces
                If Not oVoiceCommand.voiceCommand = "" Then lstItem = Mouse.lstvwPlacesCommands.Items.Add(oVoiceCommand.displayName)
            Next
            For Each oVoiceCommand In lFun
                If Not oVoiceCommand.voiceCommand = "" Then lstItem = Mouse.lstvwFunCommands.Items.Add(oVoiceCommand.displayName)
            Next
            For Each oVoiceCommand In lSearch
                If Not oVoiceCommand.voiceCommand = "" Then lstItem = Mouse.lstvwRegSearch.Items.Add(oVoiceCommand.displayName)
            Next
            For Each oVoiceCommand In lSpellSearch
                If Not oVoiceCommand.voiceCommand = "" Then lstItem = Mouse.lstvwSpellSearch.Items.Add(oVoiceCommand.displayName)
			Next


			'clear list now that we've loaded it into the listviews & grid
			lStuff.Clear()
			lPlaces.Clear()
            lFun.Clear()
            lSpellSearch.Clear()
            lSearch.Clear()

			'now get the custom commands
            Dim bOK As Boolean = False
            If True Then
                bOK = True
            Else
                bOK = False
            End If

            ' Only the columns of the custom command view are set up here; its rows are filled by
            ' reloadCustomListview.
            Mouse.lvwCustCommands1.Items.Clear()
            Mouse.lvwCustCommands1.Columns.Clear()
            Mouse.lvwCustCommands1.Columns.Insert(0, " Command", " Command", 1400)
            Mouse.lvwCustCommands1.Columns.Insert(1, " Website/Directory/Program/File", " Website/Directory/Program/File", 297)

            xmlDoc = New XmlDocument
            ' Custom command attributes are read as plain text, with no decryptXML step.
            xmlDoc.Load(dataFilesLoc & "\commands_customfree.xml")
            xmlList = xmlDoc.GetElementsByTagName("c")

            ' The list is cleared even when the file has no "c" elements, unlike lVoiceCommandList
            ' above.
            lCustomCommandList.Clear()
            For Each xmlNode As XmlNode In xmlList
                Dim el As XmlElement = CType(xmlNode, XmlElement)
                oCustomCommand = New cCustomCommand
                oCustomCommand.displayName = el.GetAttribute("d")
                oCustomCommand.url = el.GetAttribute("u")
                oCustomCommand.type = el.GetAttribute("t")
                oCustomCommand.parameter = el.GetAttribute("p")
                lCustomCommandList.Add(oCustomCommand)
                iIndex = iIndex + 1
                'limit = 35 for free version
                If bOK = False And iIndex >= 35 Then Exit For
            Next

			' Sorted by name after loading, matching the order reloadCustomListview produces.
			lCustomCommandList.Sort(New cCustomCommand.SortByName)

			xmlDoc = Nothing
		Catch ex As Exception
			RuntimeError("daltavo Error", ex.Message & vbCrLf & "mL_LC" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
		End Try
    End Sub

    ''' <summary>
    ''' Encodes the string as UTF-16 bytes, drops every zero byte and appends each remaining byte as
    ''' hex. For example, "A" gives bytes 41 00, which becomes "41". Hex does not pad, so a byte
    ''' below 16 yields one digit. On an exception, RuntimeError is called and the function returns
    ''' Nothing.
    ''' </summary>
    Public Function EncryptXML(ByRef sString As String) As String
        Try
            Dim sEncrypt As String = ""

            Dim bytes() As Byte = System.Text.Encoding.Unicode.GetBytes(sString)
            ' The index is a Short, so byte arrays longer than 32768 end in the exception handler.
            For sIndex As Short = 0 To UBound(bytes)
                If Not bytes(sIndex) = 0 Then
                    sEncrypt = sEncrypt & Hex(bytes(sIndex))
                End If
            Next

            EncryptXML = sEncrypt
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message & vbCrLf & "mL_EX" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Function

    ''' <summary>
    ''' Reverses the hex pairs: an even index starts a buffer "&amp;H" plus one digit, and the
    ''' following odd index adds the second digit and converts the buffer with Chr. For example,
    ''' "4142" gives "&amp;H41" then "&amp;H42", which yields "AB".
    ''' </summary>
    Function decryptXML(ByVal sEncrypted As String) As String
        Try
            Dim sEncrypt As String = ""
            Dim sEncrypt2 As String = ""
            Dim iIndex As Short
            ' The loop runs to Len inclusive. With an even length, the final even step only
            ' refills the buffer, which is never used. With an odd length, the last lone digit is
            ' converted by itself.
            For iIndex = 0 To Len(sEncrypted)
                If iIndex Mod 2 = 1 Then
                    sEncrypt2 = sEncrypt2 & Mid(sEncrypted, iIndex + 1, 1)
                    sEncrypt = sEncrypt & Left(Chr(sEncrypt2), 1)
                    sEncrypt2 = ""
                ElseIf iIndex Mod 2 = 0 Then
                    sEncrypt2 = "&H" & Mid(sEncrypted, iIndex + 1, 1)
                End If
            Next
            DeCryptXML = sEncrypt
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message & vbCrLf & "mL_DX" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Function

    Public Sub loadCommands_old()

    End Sub


    ''' <summary>
    ''' Replaces lCustomCommandList with every "c" element of sFile, with no count limit, and shows
    ''' each named command with its url in lvw. Because it shares that list with loadCommands,
    ''' calling it changes what the rest of the program sees.
    ''' </summary>
    Sub reloadCustomListview(ByRef lvw As ListView, ByRef sFile As String)
		Try
			Dim lstItem As ListViewItem
			Dim caption As String = ""
			Dim searchString As String = ""
			Dim searchType As String = ""
			Dim languageCode As String = ""
			lvw.Items.Clear()
			lvw.Columns.Clear()
			' The first column is 100 wide here, against 1400 in loadCommands for the same layout.
			lvw.Columns.Insert(0, " Command", " Command", 100)
            lvw.Columns.Insert(1, " Website/Directory/Program/File", " Website/Directory/Program/File", 297)

            Dim xmlDoc As New XmlDocument
            xmlDoc.Load(sFile)
            Dim xmlList As XmlNodeList = xmlDoc.GetElementsByTagName("c")

            lCustomCommandList.Clear()
            For Each xmlNode As XmlNode In xmlList
                Dim el As XmlElement = CType(xmlNode, XmlElement)
                oCustomCommand = New cCustomCommand
                oCustomCommand.displayName = el.GetAttribute("d")
                oCustomCommand.url = el.GetAttribute("u")
                oCustomCommand.type = el.GetAttribute("t")
                oCustomCommand.parameter = el.GetAttribute("p")
                lCustomCommandList.Add(oCustomCommand)
            Next

            lCustomCommandList.Sort(New cCustomCommand.SortByName)

            ' Entries with an empty display name remain in lCustomCommandList but are left out of
            ' the list view.
            For Each oCustomCommand In lCustomCommandList
                If Not oCustomCommand.displayName = "" Then
                    lstItem = lvw.Items.Add(oCustomCommand.displayName)
                    lstItem.SubItems.Add(oCustomCommand.url)
				End If
			Next
		Catch ex As Exception
			RuntimeError("daltavo Error", ex.Message & vbCrLf & "mL_RLCLV" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
		End Try
	End Sub


    Sub reloadCustomListview_old(ByRef lvw As ListView, ByRef sFile As String)

    End Sub
    ''' <summary>
    ''' Walks the first dimension of arArray from 0 to its upper bound and adds the value in column
    ''' colToAdd for each row where it is not empty. The list box is cleared first, so its contents
    ''' always mirror the array. A colToAdd outside the second dimension raises an exception that is
    ''' reported as mL_LGLB.
    ''' </summary>
    Public Sub loadGenericListbox(ByRef arArray As String(,), ByRef lstList As ListBox, ByRef colToAdd As Short)
        Try
            lstList.Items.Clear()
            For i As Short = 0 To UBound(arArray)
                If Not arArray(i, colToAdd) = "" Then lstList.Items.Add(arArray(i, colToAdd))
            Next
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message & vbCrLf & "mL_LGLB" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Sub

End Module
