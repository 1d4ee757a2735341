Option Strict Off
Option Explicit On


Imports System.Xml
Imports System.IO
Friend Class frmGamingNewProfile
	Inherits System.Windows.Forms.Form
	
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		
		Try
            Dim sCmdFile, sProfileFilePath, sProfileName As String
			Dim sStartVC, sEndVC As String
			
			
			'check for missing input
			sStartVC = stripVCWhiteSpace(Me.txtStart.Text)
			sEndVC = stripVCWhiteSpace(Me.txtEnd.Text)
			
			' The commands are checked after stripping, but the name is checked as typed. The name
			' is used verbatim in file names and the "d" attribute.
			If sStartVC = "" Or sEndVC = "" Or txtName.Text = "" Then
                openCustomMsgbox("Missing Required Text", "ok", "Start Voice Command, End Voice Command, and Profile name are required to create a new profile", "", False)
                Exit Sub
			End If
			
			'check for identical start and end vc's
			If LCase(sStartVC) = LCase(sEndVC) Then
                openCustomMsgbox("Change Start and/or End Command", "ok", "The Start Voice Command && End Voice Command for this profile must be different", "", False)
				Exit Sub
			End If
			
			
			' Document objects are reused for four files, and each Load replaces its previous
			' contents.
			Dim oDoc As New XmlDocument
			' With no resolver, loading these files does not fetch external DTDs or entities they
			' reference.
			oDoc.XmlResolver = Nothing
			
			'check for duplicate VC
            If Not isVCDuplicate(sStartVC) Then
                'check for duplicate profile name 
                If Not isProfileDuplicate(txtName.Text) Then
                    
                    
                    
                    
                    'okay, we can make a new profile, get ready
                    Dim tempNode As XmlElement
                    
                    ' For a name of "Poker", this gives Poker_commands.xml and Poker.xml in
                    ' dataFilesLoc.
                    sProfileFilePath = dataFilesLoc & "\profiles.xml"
                    sCmdFile = Me.txtName.Text & "_commands.xml"
                    sProfileName = Me.txtName.Text & ".xml"
                    
                    'load main profile XML for editing
                    oDoc.Load(sProfileFilePath)
                    
                    Dim parentNode As XmlNode
                    Dim nodes As XmlNodeList
                    Dim parent As XmlElement
                    
                    'get all the <profiles> elements from the main profile xml file
                    nodes = oDoc.GetElementsByTagName("profiles")
                    
                    'get the 1st child = the 1st <profiles></profiles> node
                    parent = nodes(0)
                    
                    '<profile cpg="Test_New_Profile.xml" cpc="Test_New_Profile_commands.xml" d="Test_New_Profile" sc="startnewgametest">
                    '(e.g. <profile cpg="test_custom_profile.xml" cpc="test_custom_profile_commands.xml" d="test_custom_profile" sc="custom_command_1">)
                    
                    'v2.5.  create new profile entry
                    tempNode = oDoc.createElement("profile")
                    
                    'v2.5.  add profile parameters
                    tempNode.SetAttribute("cpg", sProfileName)
                    tempNode.SetAttribute("cpc", sCmdFile)
                    tempNode.SetAttribute("d", Me.txtName.Text)
                    tempNode.SetAttribute("sc", sStartVC)
                    ' The start command is written both as the "sc" attribute and as the element
                    ' text.
                    tempNode.InnerText = sStartVC
                    
                    'v2.5.  add new profile to xml
                    parent.AppendChild(tempNode)
                    
                    'v2.5.  keep main profile xml until the profile files are written
                    Dim oProfilesDoc As XmlDocument = oDoc
                    oDoc = New XmlDocument
                    oDoc.XmlResolver = Nothing
                    
                    'v2.5.  now work on the profile command XML
                    
                    ''copy the profilevc template to the newly named _commands file
                    'v2.5.  copy template profile command XML to new file for the new profile
                    FileCopy(My.Application.Info.DirectoryPath & "\template_profilevc.xml", dataFilesLoc & "\" & sCmdFile)
                    
					Dim profileCmdElem As XmlElement
					
                    ' Load the profile commands xml file and get list of all "cset" nodes.
                    oDoc.Load(dataFilesLoc & "\" & sCmdFile)
                    
                    'v2.5. get 1st "CSet" element in the profile command xml
					nodes = oDoc.GetElementsByTagName("cset")
					' This assumes the command template has at least one "cset" element. If it has
					' none, Item(0) is Nothing and AppendChild throws, which lands in the Catch
					' below before profiles.xml is saved.
					profileCmdElem = nodes.Item(0)
                    
                    'create element with "c" tag
                    tempNode = oDoc.createElement("c")
                    
                    ' The end command is stored with k "[[quit]]" and t "quit", so saying it quits
                    ' the profile.
                    tempNode.InnerText = sEndVC
                    
                    'add "d" attribute
					tempNode.SetAttribute("d", sEndVC)
                    'add "k" attribute, set to quit by default
                    tempNode.SetAttribute("k", "[[quit]]")
                    'add "e" attribute
					tempNode.SetAttribute("e", sEndVC)
                    'add "t" attribute, set to quit by default
					tempNode.SetAttribute("t", "quit")
                    
                    'append the new element to the 1st child node of cset
					profileCmdElem.AppendChild(tempNode)
                    
                    'save cpc file
                    oDoc.Save(dataFilesLoc & "\" & sCmdFile)
                    
                    'copy grammar template to the new xml file location
                    FileCopy(My.Application.Info.DirectoryPath & "\template_profilegrm.xml", dataFilesLoc & "\" & sProfileName)
                    
                    
                    ' Load the default grammar xml file and get list of all the "L" nodes (cmd lists).
                    oDoc.Load(dataFilesLoc & "\" & sProfileName)
                    
                    'find a "L" node
                    nodes = oDoc.GetElementsByTagName("L")
                    profileCmdElem = nodes.Item(0)
                    
                    'create "p" nodes for the end voice command
                    tempNode = oDoc.createElement("p")
                    ' Adding the end phrase to the profile grammar lets it be recognized while the
                    ' profile is active.
                    tempNode.InnerText = sEndVC
                    
                    'add "p" node to default grammar profile
                    profileCmdElem.AppendChild(tempNode)
                    
                    'save cpg file in /data folder
                    oDoc.Save(dataFilesLoc & "\" & sProfileName)
                    
                    'main grammar editing
                    'Doing main grammar xml editing (where new custom profiles are accessed in the application
                    oDoc.Load(dataFilesLoc & sGrammarFile)
                    
                    nodes = oDoc.GetElementsByTagName("RULE")
                    
                    For Each cfgRuleNode As Object In nodes
                        profileCmdElem = cfgRuleNode
                        ' The match on "x5" is case-sensitive, and only the first matching rule
                        ' gets the start phrase. If none matches, the grammar is saved unchanged.
                        If profileCmdElem.GetAttribute("NAME") = "x5" Then
                            ' This relies on late binding under Option Strict Off. The rule's
                            ' first child must be an element, or the assignment throws.
                            profileCmdElem = cfgRuleNode.childNodes(0)
                            
                            'create element with "P" tag, as the main grammar's other phrases
                            tempNode = oDoc.createElement("P")
                            tempNode.InnerText = sStartVC
                            
                            
                            profileCmdElem.AppendChild(tempNode)
                            Exit For
                        End If
                    Next
                    
                    ' sGrammarFile is appended with no separator, so it must carry its own leading
                    ' backslash, unlike the other paths here.
                    oDoc.Save(dataFilesLoc & sGrammarFile)
                    
                    'v2.5.  save main profile xml
                    oProfilesDoc.Save(dataFilesLoc & "\profiles.xml")
                    oProfilesDoc = Nothing
                    
                    parentNode = Nothing
                    nodes = Nothing
                    tempNode = Nothing
                    oDoc = Nothing
                    
                    'Load all user custom profiles
                    gaming.loadGamingProfiles()
                    ' This lets pending window messages run after profiles are reloaded and before
                    ' the gaming list is refreshed.
                    System.Windows.Forms.Application.DoEvents()
                    
                    
                    ' The loaded grammar is compared with every backslash removed, so "\Poker.xml"
                    ' matches cpg "Poker.xml". Only the profile currently loaded gets its command
                    ' list refreshed.
                    For Each oGameProfile In lGameProfiles
                        'if current loaded profile is this one
                        If oGameProfile.cpg = Replace(Mouse.sCurrentlyLoadedGrammar, "\", "") Then
                            
                            ' The leading backslash matches the path form that LoadProfile is
                            ' given here.
                            LoadProfile("\" & oGameProfile.cpc, Mouse.lstViewGaming)
                            
                        End If
                    Next
                    
                    
                    'inner part for all profiles / code by start stop commands
                    Mouse.LoadDifferentGrammar((Mouse.sCurrentlyLoadedGrammar))
                    
                    callTimedDialog("Profile Saved", "Your profile has been saved", 6500, False)
                    
                    ' A use is counted only on the success path.
                    oManageTrial.addUse()
                    
                    ' The form closes only on success, so on a duplicate the user can edit and
                    ' retry.
                    Me.Close()
                Else
                    'previously: don't allow identical profiles
                    'call dialog
                    callTimedDialog("Duplicate Profile", "Your Profile Command is already being used.  Please select different profile name", 5000, True)
                End If
            Else
                'previously: don't allow identical voicecommands to start profiles
                'call dialog
                callTimedDialog("Duplicate Voice Command", "Your Start Voice Command is already being used.  Please select different text to start the profile", 5000, True)
            End If
			
		Catch ex As System.Exception
            RuntimeError("daltavo Error", ex.Message & vbNewLine & "fGNP_C" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
		End Try
	End Sub
	
	
End Class
