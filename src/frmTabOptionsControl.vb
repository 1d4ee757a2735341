''' <summary>
''' Turns the voice commands of each tab on or off: [Talladega] keys, read at start into
''' cUsingTabs.
''' </summary>
Friend Class frmTabOptionsControl
	Inherits System.Windows.Forms.Form
	
	Private Sub frmTabOptionsControl_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		ckBasic.Checked = cUsingTabs.basic
		ckDictation.Checked = cUsingTabs.dictation
		ckStuff.Checked = cUsingTabs.stuff
		ckPlaces.Checked = cUsingTabs.places
		ckFun.Checked = cUsingTabs.fun
		ckMusic.Checked = cUsingTabs.music
		ckBookmark.Checked = cUsingTabs.bookmark
		ckSearch.Checked = cUsingTabs.search
		ckSocial.Checked = cUsingTabs.social
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Try
			' CStr of a Boolean gives "True" or "False", which Main reads back through parseIni.
			Utilities.writeINI("Talladega", "baker", CStr(ckBasic.Checked))
			Utilities.writeINI("Talladega", "jobs", CStr(ckDictation.Checked))
			Utilities.writeINI("Talladega", "straw", CStr(ckStuff.Checked))
			Utilities.writeINI("Talladega", "pine", CStr(ckPlaces.Checked))
			Utilities.writeINI("Talladega", "frazier", CStr(ckFun.Checked))
			Utilities.writeINI("Talladega", "mammoth", CStr(ckMusic.Checked))
			Utilities.writeINI("Talladega", "brasstown", CStr(ckBookmark.Checked))
			Utilities.writeINI("Talladega", "segula", CStr(ckSearch.Checked))
			Utilities.writeINI("Talladega", "sovereign", CStr(ckSocial.Checked))
			cUsingTabs.basic = ckBasic.Checked
			cUsingTabs.dictation = ckDictation.Checked
			cUsingTabs.stuff = ckStuff.Checked
			cUsingTabs.places = ckPlaces.Checked
			cUsingTabs.fun = ckFun.Checked
			cUsingTabs.music = ckMusic.Checked
			cUsingTabs.bookmark = ckBookmark.Checked
			cUsingTabs.search = ckSearch.Checked
			cUsingTabs.social = ckSocial.Checked
			
			' loadCommands keeps only the web commands of the tabs that are on; the other tabs
			' are checked against cUsingTabs when a phrase is heard.
			Call loadCommands()
			Mouse.showHideTabs()
			Me.Close()
		Catch ex As Exception
			RuntimeError("daltavo Error", ex.Message & vbCrLf & "fTOC_COK_C" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
		End Try
	End Sub
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
	
	Private Sub cmdConflicts_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdConflicts.Click
		Try
			' Lists, with its tab, each built-in speech command that a custom, gaming or API speech
			' command the user created also uses, as frmOptionsTabConflicts explains. The web tabs'
			' commands come from commands.xml, the other built-in tabs' from the lists on their
			' pages, which are filled whether the tab is on or off.
			Dim xmlDoc As New Xml.XmlDocument
			Dim lUserCommands As New List(Of String)
			Dim lBuiltInCommands As New List(Of String())
			Dim sTab As String
			Dim arLists() As ListView = {Mouse.lstViewBasic, Mouse.lstViewDictation, Mouse.lstViewMusicBasic, Mouse.lstViewMusicOther, Mouse.lstViewMusicSearch, Mouse.lstViewPlay, Mouse.lstViewFacebook, Mouse.lstviewMySpace, Mouse.lstViewLogin}
			Dim arListTabs() As String = {"Basic", "Jot-A-Note", "Music", "Music", "Music", "Music", "Social", "Social", "Social"}
			For Each oCustomCommand As cCustomCommand In daltavo.Load.lCustomCommandList
				lUserCommands.Add(oCustomCommand.displayName)
			Next
			For Each oGameProfile As cGameProfile In lGameProfiles
				lUserCommands.Add(oGameProfile.startCommand)
			Next
			For Each oApi As cAPI In lAPIS
				lUserCommands.Add(oApi.voiceCommand)
			Next
			xmlDoc.Load(dataFilesLoc & "\commands.xml")
			For Each xmlEl As Xml.XmlElement In xmlDoc.GetElementsByTagName("c")
				Select Case decryptXML(xmlEl.GetAttribute("c2"))
					Case "1"
						sTab = "Stuff"
					Case "2"
						sTab = "Places"
					Case "3"
						sTab = "Searches"
					Case "4"
						sTab = "Fun"
					Case Else
						sTab = ""
				End Select
				If sTab <> "" Then lBuiltInCommands.Add({decryptXML(xmlEl.InnerText), sTab})
			Next
			For iList As Integer = 0 To UBound(arLists)
				For Each oItem As ListViewItem In arLists(iList).Items
					lBuiltInCommands.Add({oItem.Text, arListTabs(iList)})
				Next
			Next
			
			ReDim arTabConflicts(0)
			For Each arCommandTab As String() In lBuiltInCommands
				If lUserCommands.Contains(arCommandTab(0)) Then
					If arTabConflicts(0).voiceCommand <> "" Then ReDim Preserve arTabConflicts(UBound(arTabConflicts) + 1)
					arTabConflicts(UBound(arTabConflicts)).voiceCommand = arCommandTab(0)
					arTabConflicts(UBound(arTabConflicts)).tab_Renamed = arCommandTab(1)
				End If
			Next
			
			' Owned by this form, so it is not hidden behind it when this form is topmost.
			frmOptionsTabConflicts.Show(Me)
		Catch ex As Exception
			RuntimeError("daltavo Error", ex.Message & vbCrLf & "fTOC_CC_C" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
		End Try
	End Sub
End Class
