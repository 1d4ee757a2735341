''' <summary>
''' Deletes the profile selected on the main window: Tag "gaming" (lboxGamingProfiles) or "api"
''' (lboxApis). The callers set Tag after Show, so it is read when a button is pressed.
''' </summary>
Friend Class frmPopupDeleteProfile
	Inherits System.Windows.Forms.Form
	
	Private Sub cmdYes_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdYes.Click
		Try
			Dim iIndex As Integer
			Dim sFolder, sList, sElement, sRule, sPhrase, sCpg, sCpc As String
			
			If Me.Tag = "api" Then
				iIndex = Mouse.lboxApis.SelectedIndex
			Else
				iIndex = Mouse.lboxGamingProfiles.SelectedIndex
			End If
			If iIndex < 0 Then
				openCustomMsgbox("Unable To Delete Profile", "ok", "A profile was not selected.", "", False)
				Me.Close()
				Exit Sub
			End If
			
			' The list box index is the index into lAPIS / lGameProfiles, as elsewhere in the code.
			If Me.Tag = "api" Then
				sFolder = dataFilesAPI
				sList = "\api.xml"
				sElement = "api"
				sRule = "x7"
				sPhrase = lAPIS(iIndex).voiceCommand
				sCpg = lAPIS(iIndex).cpg
				sCpc = lAPIS(iIndex).cpc
			Else
				sFolder = dataFilesLoc
				sList = "\profiles.xml"
				sElement = "profile"
				sRule = "x5"
				sPhrase = lGameProfiles(iIndex).startCommand
				sCpg = lGameProfiles(iIndex).cpg
				sCpc = lGameProfiles(iIndex).cpc
			End If
			
			Dim xmlDoc As New Xml.XmlDocument
			xmlDoc.XmlResolver = Nothing
			' The profile's entry is found by its grammar file name, which no two profiles share.
			xmlDoc.Load(sFolder & sList)
			For Each xmlEl As Xml.XmlElement In xmlDoc.GetElementsByTagName(sElement)
				If xmlEl.GetAttribute("cpg") = sCpg Then
					xmlEl.ParentNode.RemoveChild(xmlEl)
					Exit For
				End If
			Next
			xmlDoc.Save(sFolder & sList)
			
			' The start phrase is a P under the first child of rule x5 (gaming) or x7 (api).
			xmlDoc.Load(dataFilesLoc & sGrammarFile)
			For Each xmlEl As Xml.XmlElement In xmlDoc.GetElementsByTagName("RULE")
				If xmlEl.GetAttribute("NAME") = sRule Then
					For Each xmlP As Xml.XmlNode In xmlEl.ChildNodes(0).ChildNodes
						If LCase(xmlP.InnerText) = LCase(sPhrase) Then
							xmlP.ParentNode.RemoveChild(xmlP)
							Exit For
						End If
					Next
					Exit For
				End If
			Next
			xmlDoc.Save(dataFilesLoc & sGrammarFile)
			
			If findFile(sFolder & "\" & sCpg) Then Kill(sFolder & "\" & sCpg)
			If findFile(sFolder & "\" & sCpc) Then Kill(sFolder & "\" & sCpc)
			
			If Me.Tag = "api" Then
				loadApiProfiles()
			Else
				' loadGamingProfiles keeps the old list when no profile is left, and only selecting a
				' profile refills the main window's command list and trigger text.
				lGameProfiles.Clear()
				Mouse.lstViewGaming.Items.Clear()
				Mouse.lblProfileTrigger.Text = ""
				loadGamingProfiles()
			End If
			' A profile or the mute grammar picks up the change when the main grammar is loaded
			' again; the main grammar itself is reloaded now.
			If Mouse.sCurrentlyLoadedGrammar = sGrammarFile Then Mouse.LoadDifferentGrammar(sGrammarFile)
			
			Me.Close()
		Catch ex As Exception
			RuntimeError("daltavo Error", ex.Message & vbCrLf & "fPDP_CY_C" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
		End Try
	End Sub
	
	Private Sub cmdNo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNo.Click
		Me.Close()
	End Sub
End Class
