Imports System.Xml
Module ImportExportProfile

    ''' <summary>
    ''' Writes both files, appends an entry to profiles.xml, then adds the start command as a phrase
    ''' in en_CLICK.XML. Errors are reported, not rethrown, and the function returns no value.
    ''' </summary>
    Public Function saveProfile(ByRef xmlelementgrammar As String, ByRef xmlelementcommand As String, ByRef cpg As String, ByRef cpc As String, ByRef startcommand As String, ByRef ProfileName As String, ByRef lbox As Object, ByRef i As Int16)
        Try

            Dim xmldoc As System.Xml.XmlDocument
            Dim xmlnode As System.Xml.XmlNode
            Dim xmlnodelist As System.Xml.XmlNodeList
            Dim xmlProfilesElement As System.Xml.XmlElement
            Dim xmlelement12 As System.Xml.XmlElement
            Dim xmlelement13 As System.Xml.XmlElement
            Dim rule As SpeechLib.ISpeechGrammarRule
            Dim strLastLoadedGrammarFile As String
            ' Both paths are checked before anything is written, so a rejected name throws before
            ' any file or entry changes.
            Dim strGrammarFile As String = DataFilePath(cpg)
            Dim strCommandFile As String = DataFilePath(cpc)
            xmldoc = New XmlDocument
            xmldoc = New XmlDocument
            ' The downloaded XML is parsed without resolving external DTDs or entities.
            xmldoc.XmlResolver = Nothing
            xmldoc.LoadXml(xmlelementgrammar)
            xmldoc.Save(strGrammarFile)
            ' LoadXml replaces the document's whole content, so one XmlDocument is reused for each
            ' file in turn.
            xmldoc.LoadXml(xmlelementcommand)
            xmldoc.Save(strCommandFile)
            xmldoc.Load(dataFilesLoc & "\profiles.xml")
            ' FirstChild must be the root element. A leading declaration or comment would fail the
            ' cast, and the exception is reported below.
            xmlProfilesElement = xmldoc.FirstChild
            xmlelement12 = xmldoc.CreateElement("profile")
            xmlelement12.SetAttribute("cpg", cpg)
            xmlelement12.SetAttribute("cpc", cpc)
            xmlelement12.SetAttribute("sc", startcommand)
            xmlelement12.SetAttribute("d", ProfileName)
            xmlelement12.InnerText = startcommand
            xmlProfilesElement.AppendChild(xmlelement12)
            xmldoc.Save(dataFilesLoc & "\profiles.xml")


            xmldoc.Load(dataFilesLoc & "\en_CLICK.XML")
            xmlnodelist = xmldoc.GetElementsByTagName("RULE")
            For Each xmlnode In xmlnodelist

                xmlelement12 = xmlnode
                ' Only the first RULE named x5 gets the new phrase. Without one, the profile is
                ' saved but no phrase is added, and no error is raised.
                If xmlelement12.GetAttribute("NAME") = "x5" Then
                    xmlelement13 = xmlelement12.ChildNodes(0)
                    xmlelement12 = xmldoc.CreateElement("P")
                    xmlelement12.InnerText = startcommand
                    xmlelement13.AppendChild(xmlelement12)
                    xmldoc.Save(dataFilesLoc & "\en_CLICK.XML")
                    Exit For
                End If
            Next


            ' An index of -1 means no list entry is removed.
            If Not (i = -1) Then
                If TypeOf (lbox) Is ListBox Then
                    ' The control is late-bound through Object. The ListView branch removes item i
                    ' + 1, so i counts from zero there.
                    lbox.RemoveItem(i)
                ElseIf TypeOf (lbox) Is ListView Then
                    lbox.ListItems.Remove(i + 1)

                End If
            End If

            xmldoc = Nothing
            xmlnode = Nothing
            xmlnodelist = Nothing
            xmlProfilesElement = Nothing
            xmlelement12 = Nothing
            xmlelement13 = Nothing
            loadGamingProfiles()
            ' The argument passed to muteUnmute depends on whether this rule is found in the
            ' current grammar.
            rule = Mouse.Grammar.Rules.FindRule("alaska computer  microphone")
            strLastLoadedGrammarFile = Mouse.sCurrentlyLoadedGrammar
            If Not (rule Is Nothing) Then
                Mouse.muteUnmute(-1)
            Else
                Mouse.muteUnmute(1)
            End If

        Catch ex As System.Exception
            RuntimeError("daltavo Error", ex.Message & vbCrLf & "mIEP_SP" & vbCrLf & "err", , , ex.StackTrace)
        End Try
    End Function

    ''' <summary>
    ''' Keeps profile files inside the data folder. With base C:\d\, "..\x.xml" resolves to C:\x.xml
    ''' and throws. An empty name, or one resolving to the folder itself, also throws.
    ''' </summary>
    Private Function DataFilePath(ByVal fileName As String) As String
        Dim strPath As String = dataFilesLoc & "\" & fileName
        Dim strBase As String = System.IO.Path.GetFullPath(dataFilesLoc & "\")
        Dim strFull As String = System.IO.Path.GetFullPath(strPath)
        If String.IsNullOrEmpty(fileName) OrElse strFull.Length <= strBase.Length OrElse Not strFull.StartsWith(strBase, StringComparison.OrdinalIgnoreCase) Then
            Throw New ArgumentException("Invalid profile file name: " & fileName)
        End If
        Return strPath
    End Function

    ''' <summary>
    ''' Only sets flags on newConflict, so the caller must reset it first. On an exception the
    ''' result stays False.
    ''' </summary>
    Public Function CheckProfileConflict(ByRef newConflict As profileConflict, ByRef ProfileName As String, ByRef startcommand As String) As Boolean
        Try

            Dim xmldoc As System.Xml.XmlDocument
            Dim xmlnode As System.Xml.XmlNode
            Dim xmlnodelist As System.Xml.XmlNodeList
            Dim profile As System.Xml.XmlElement
            Dim blnConflict As Boolean

            xmldoc = New XmlDocument
            xmldoc = New XmlDocument
            xmldoc.Load(dataFilesLoc & "\profiles.xml")
            xmlnodelist = xmldoc.GetElementsByTagName("profile")
            For Each xmlnode In xmlnodelist
                profile = xmlnode
                If profile.GetAttribute("d") = ProfileName Then
                    blnConflict = True
                    newConflict.profilenameconflict = True
                End If
                If profile.GetAttribute("sc") = startcommand Then
                    blnConflict = True
                    newConflict.profilestartconflict = True
                End If
                ' Stops at the first profile that matches by name or start command, so only that
                ' profile's flags are set.
                If blnConflict Then Exit For
            Next

            xmldoc.Load(dataFilesLoc & "\en_CLICK.XML")
            ' Compares against every P phrase in the file, not just those under rule x5.
            xmlnodelist = xmldoc.GetElementsByTagName("P")
            For Each xmlnode In xmlnodelist
                If xmlnode.InnerText = startcommand Then
                    blnConflict = True
                    newConflict.vcConflict = True
                    Exit For
                End If
            Next

            CheckProfileConflict = blnConflict

            xmldoc = Nothing
            xmlnode = Nothing
            xmlnodelist = Nothing
            profile = Nothing

        Catch ex As System.Exception
            RuntimeError("daltavo Error", ex.Message & vbCrLf & "mIEP_CPC" & vbCrLf & "err", , , ex.StackTrace)
        End Try
    End Function


    Public Sub resetProfileConflict(ByRef conflict As profileConflict)
        conflict.commands = ""
        conflict.Grammar = ""
        conflict.isResolved = False
        conflict.profile = ""
        conflict.ProfileName = ""
        conflict.profilenameconflict = False
        conflict.profilestartconflict = False
        conflict.startcommand = ""
        conflict.vcConflict = False
    End Sub


    Public Sub checkForProfileConflicts(ByRef download As String)
        Try

            Dim conflict As profileConflict
            Dim blnConflict As Boolean
            Dim strProfileName As String
            Dim strStartCommand As String
            Dim strCPG As String
            Dim strCPC As String

            Dim xmldoc As System.Xml.XmlDocument
            Dim xmlnode As System.Xml.XmlNode
            Dim xmlnodelist As System.Xml.XmlNodeList
            Dim xmlelementProfilePackage As System.Xml.XmlElement
            Dim xmlelementProfile As System.Xml.XmlElement
            Dim xmlelementCommands As System.Xml.XmlElement
            Dim xmlelementGrammar As System.Xml.XmlElement
            Dim xmlelement12 As System.Xml.XmlElement
            Dim xmlelement13 As System.Xml.XmlElement
            Dim lcommands As String
            Dim lgrammar As String
            Dim lprofile As String
            Dim result

            xmldoc = New XmlDocument
            ' Resets the list to one empty slot. An empty slot 0 means no conflicts were recorded.
            ReDim arProfileConflicts(0)

            xmldoc = New XmlDocument
            xmldoc.XmlResolver = Nothing
            xmldoc.LoadXml(download)

            xmlnodelist = xmldoc.GetElementsByTagName("profile-package")
            For Each xmlnode In xmlnodelist
                ' Clears flags left over from the previous package.
                resetProfileConflict(conflict)
                xmlelementProfilePackage = xmlnode
                ' Children are read by position: profile, then commands, then grammar. Any other
                ' node in those places breaks the casts.
                xmlelementProfile = xmlelementProfilePackage.ChildNodes(0)
                xmlelementCommands = xmlelementProfilePackage.ChildNodes(1)
                xmlelementGrammar = xmlelementProfilePackage.ChildNodes(2)
                strProfileName = xmlelementProfile.GetAttribute("d")
                strStartCommand = xmlelementProfile.GetAttribute("sc")
                strCPG = xmlelementProfile.GetAttribute("cpg")
                strCPC = xmlelementProfile.GetAttribute("cpc")
                blnConflict = CheckProfileConflict(conflict, strProfileName, strStartCommand)
                If blnConflict Then
                    addConflict(xmlelementCommands.OuterXml, xmlelementGrammar.OuterXml, xmlelementProfile.InnerXml, strProfileName, strStartCommand, conflict.profilenameconflict, conflict.profilestartconflict, conflict.vcConflict, strCPC, strCPG)
                Else
                    lcommands = xmlelementCommands.OuterXml
                    lgrammar = xmlelementGrammar.OuterXml
                    saveProfile(lgrammar, lcommands, strCPG, strCPC, strStartCommand, strProfileName, frmImportExportProfile.lboxGamingProfiles, -1)
                End If


            Next

            ' The conflict form opens only if at least one package was recorded.
            If Not arProfileConflicts(0).ProfileName = "" Then
                frmGamingProfileConflicts.Show()
            End If

            xmldoc = Nothing
            xmlnode = Nothing
            xmlnodelist = Nothing
            xmlelementProfile = Nothing
            xmlelementCommands = Nothing
            xmlelementGrammar = Nothing


        Catch ex As System.Exception
            RuntimeError("daltavo Error", ex.Message & vbCrLf & "mIE_CFPC" & vbCrLf & "err", , , ex.StackTrace)
        End Try
    End Sub

    Private Sub addConflict(ByRef commands As String, ByRef Grammar As String, ByRef profile As String, ByRef ProfileName As String, ByRef startcommand As String, ByRef profilenameconflict As Boolean, ByRef profilestartconflict As Boolean, ByRef voicecommandconflict As Boolean, ByRef cpc As String, ByRef cpg As String)
        Try

            Dim index As Int16

            ' An empty slot 0 is filled first. After that the array grows by one: with entries 0
            ' to 2, UBound is 2 and the new index is 3.
            If arProfileConflicts(0).profile = "" Then
                index = 0
            Else
                index = UBound(arProfileConflicts) + 1
                ReDim Preserve arProfileConflicts(index)
            End If

            arProfileConflicts(index).commands = commands
            arProfileConflicts(index).Grammar = Grammar
            arProfileConflicts(index).profile = profile
            arProfileConflicts(index).ProfileName = ProfileName
            arProfileConflicts(index).startcommand = startcommand
            arProfileConflicts(index).cpc = cpc
            arProfileConflicts(index).cpg = cpg
            arProfileConflicts(index).profilenameconflict = profilenameconflict
            arProfileConflicts(index).profilestartconflict = profilestartconflict
            arProfileConflicts(index).vcConflict = voicecommandconflict
            arProfileConflicts(index).isResolved = False

        Catch ex As System.Exception
            RuntimeError("daltavo Error", ex.Message & vbCrLf & "mIE_AC" & vbCrLf & "err", , , ex.StackTrace)
        End Try
    End Sub

End Module
