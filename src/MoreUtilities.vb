' Keeps a user's custom voice commands in step across two XML files: the speech grammar at
' dataFilesLoc & sGrammarFile, and commands_customfree.xml. It also holds small combo box, form,
' OS and string helpers. Saving a trigger checks the grammar's rules and list entries for a clash,
' then writes the grammar, then the custom file, then reloads commands and the custom list view,
' so the UI reads what was just written. After an update, the clash pass compares each decrypted
' entry of commands.xml with the custom entries and prefixes matches with "my ". Each public
' routine catches its own exceptions and reports them through RuntimeError with a short tag, so
' callers get the default return value instead of an exception.
Option Explicit On
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Module MoreUtilities
    Public oCrypt As New clsEncryption
    Public Const Xfactor As String = "XFACTOR_PLACEHOLDER"
    Public Const Yfactor As String = "YFACTOR_PLACEHOLDER"
    Public Const Zfactor As String = "ZFACTOR_PLACEHOLDER"
    ''' <summary>
    ''' Filled by moveCustomCommandsToNewFileFormat with the six rule names whose RULE elements stay
    ''' in the grammar. It is Nothing until that routine runs, and because it is public the names
    ''' stay readable from other code afterwards.
    ''' </summary>
    Public arRuleGroup() As String

    Private Structure GUID
        Public Data1 As Integer
        Public Data2 As Integer
        Public Data3 As Integer
        <VBFixedArray(8)> Public Data4() As Byte

        ''' <summary>
        ''' ReDim Data4(8) allocates indices 0 through 8, nine bytes in all, which matches the
        ''' VBFixedArray(8) bound. A fresh GUID value has Data4 as Nothing until this runs.
        ''' </summary>
        Public Sub Initialize()
            ReDim Data4(8)
        End Sub
    End Structure

    Private Const CAPICOM_ENCRYPTION_ALGORITHM_RC2 As Short = 0
    Private Const CAPICOM_ENCRYPTION_ALGORITHM_RC4 As Short = 1
    Private Const CAPICOM_ENCRYPTION_ALGORITHM_DES As Short = 2
    Private Const CAPICOM_ENCRYPTION_ALGORITHM_3DES As Short = 3
    Private Const CAPICOM_ENCRYPTION_ALGORITHM_AES As Short = 4

    Private Const CAPICOM_ENCRYPTION_KEY_LENGTH_MAXIMUM As Short = 0
    Private Const CAPICOM_ENCRYPTION_KEY_LENGTH_40_BITS As Short = 1
    Private Const CAPICOM_ENCRYPTION_KEY_LENGTH_56_BITS As Short = 2
    Private Const CAPICOM_ENCRYPTION_KEY_LENGTH_128_BITS As Short = 3
    Private Const CAPICOM_ENCRYPTION_KEY_LENGTH_192_BITS As Short = 4
    Private Const CAPICOM_ENCRYPTION_KEY_LENGTH_256_BITS As Short = 5

    ''' <summary>
    ''' Finds the first item, in list order, whose leading characters equal the typed text ignoring
    ''' case. It replaces the box text with that whole item and selects only the part the user has
    ''' not typed, so further typing overwrites the suggestion rather than appending to it.
    ''' </summary>
    Public Sub comboAutoComplete(ByRef cbo As ComboBox, ByVal KeyCode As String)
        ' ***************************************************
        ' * Procedure   : comboAutoComplete
        ' * Description : Automaticaly fills text in the combobox based on text entered in combobox
        ' ***************************************************
        Try
            Dim i As Short
            Dim nStart As Short
            ' Returning on Back keeps the routine from refilling text the user has just deleted.
            ' An empty box is skipped because Left(item, 0) is empty and would match the first
            ' item every time.
            If KeyCode = Keys.Back Or KeyCode = Keys.D0 Or cbo.Text = "" Then
                Exit Sub
            End If
            For i = 0 To cbo.Items.Count - 1
                ' When an item is shorter than the typed text, Left returns the whole item, which
                ' cannot equal the longer text, so short items never match.
                If LCase(cbo.Text) = LCase(Left(cbo.Items(i), cbo.Text.Length)) Then
                    ' Example: typing "no" against the item "Notepad" gives nStart 2. The text
                    ' becomes "Notepad" in the item's own casing, and the selection covers the 5
                    ' characters "tepad".
                    nStart = Len(cbo.Text)
                    cbo.Text = cbo.Items(i)
                    cbo.SelectionStart = nStart
                    cbo.SelectionLength = Len(cbo.Text) - nStart
                    Exit For
                End If
            Next i
        Catch ex As Exception
            Call RuntimeError("daltavo Error", ex.Message & vbCrLf & "mU_CAC" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Sub
    ''' <summary>
    ''' For every entry in the downloaded commands.xml, the text is decrypted and compared for exact
    ''' equality with each custom "c" entry. The first custom entry that matches gets "my " prefixed
    ''' to both its text and its d attribute, and a line is added to the report. Example: a
    ''' downloaded "open mail" and a custom "open mail" leave the custom entry as "my open mail".
    ''' The report gains the line "  open mail is now =&gt; 'my open mail'".
    ''' </summary>
    Public Sub disambiguateCustomCommands()
        ' ***************************************************
        ' * Procedure   : disambiguateCustomCommands
        ' * Description : Make sure that custom commands are not already in commands.xml
        ' ***************************************************
        Try
            Dim custCmds As New Xml.XmlDocument
            custCmds.Load(dataFilesLoc & "\commands_customfree.xml")
            Dim custCmd As Xml.XmlNode
            Dim custCmdColl As Xml.XmlNodeList
            custCmdColl = custCmds.GetElementsByTagName("c")

            Dim vaCmds As New Xml.XmlDocument
            vaCmds.Load(dataFilesLoc & "\commands.xml")
            Dim vaCmd As Xml.XmlNode
            Dim vaCmdColl As Xml.XmlNodeList
            vaCmdColl = vaCmds.GetElementsByTagName("c")
            Dim sRenamedCommands As String = ""
            Dim sCommand As String
            Dim custAttr As Xml.XmlAttribute
            For Each vaCmd In vaCmdColl
                ' Only the downloaded entries go through decryptXML; custom entries are compared
                ' exactly as stored in their file.
                sCommand = decryptXML(vaCmd.InnerText)
                For Each custCmd In custCmdColl
                    If custCmd.InnerText = sCommand Then
                        ' The rename changes the node inside the live custCmdColl. Any downloaded
                        ' command processed later in the loop is therefore compared against the
                        ' renamed text, not the original.
                        custCmd.InnerText = "my " & sCommand
                        For Each custAttr In custCmd.Attributes
                            If custAttr.Name = "d" Then
                                custAttr.InnerText = "my " & sCommand
                                ' An empty command still renames its custom entry to "my " but
                                ' adds nothing to the report, because appending an empty string
                                ' leaves the report unchanged. No dialog appears for it alone.
                                If sCommand <> "" Then
                                    sRenamedCommands += Chr(13) & Chr(10) & "  " & sCommand & " is now => 'my " & sCommand & "'"
                                Else
                                    sRenamedCommands += sCommand
                                End If
                                Exit For
                            End If
                        Next
                        ' Stops after the first matching custom entry, so at most one custom entry
                        ' is renamed for each downloaded command.
                        Exit For
                    End If
                Next
            Next
            ' The custom file is saved even when nothing was renamed, and copied to the Documents
            ' copy that reSynchCustomGrammar restores it from. The dialog appears only when at least
            ' one command was renamed.
            custCmds.Save(dataFilesLoc & "\commands_customfree.xml")
            saveCustomCommandsFile()
            custCmds = Nothing
            vaCmds = Nothing
            ' The explanatory header is prepended only when the report has text. ShowDialog then
            ' blocks until the user closes the conflicts form.
            If sRenamedCommands <> "" Then
                sRenamedCommands = "These custom commands conflicted with new commands that were downloaded in the update, and had to be renamed." & Chr(13) & Chr(10) & sRenamedCommands

                frmVcConflicts.lblMsg.Text = sRenamedCommands
                frmVcConflicts.ShowDialog()
            End If

        Catch ex As Exception
            Call RuntimeError("daltavo Error", ex.Message & vbCrLf & "mMU_DACC" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Sub
    ''' <summary>
    ''' Performs the same renaming pass and report as disambiguateCustomCommands. The only
    ''' difference is that after saving the custom file it does not call saveCustomCommandsFile.
    ''' </summary>
    Public Sub disambiguateCustomCommands_bup(ByRef sGrammarFile As String)
        ' ***************************************************
        ' * Procedure   : disambiguateCustomCommands_bup
        ' * Description : Make sure that custom commands are not already in commands.xml
        ' ***************************************************
        Try
            Dim custCmds As New Xml.XmlDocument
            custCmds.Load(dataFilesLoc & "\commands_customfree.xml")
            Dim custCmd As Xml.XmlNode
            Dim custCmdColl As Xml.XmlNodeList
            custCmdColl = custCmds.GetElementsByTagName("c")

            Dim vaCmds As New Xml.XmlDocument
            vaCmds.Load(dataFilesLoc & "\commands.xml")
            Dim vaCmd As Xml.XmlNode
            Dim vaCmdColl As Xml.XmlNodeList
            vaCmdColl = vaCmds.GetElementsByTagName("c")
            Dim sRenamedCommands As String = ""
            Dim sCommand As String
            Dim custAttr As Xml.XmlAttribute
            For Each vaCmd In vaCmdColl
                sCommand = decryptXML(vaCmd.InnerText)
                For Each custCmd In custCmdColl
                    If custCmd.InnerText = sCommand Then
                        custCmd.InnerText = "my " & sCommand
                        For Each custAttr In custCmd.Attributes
                            If custAttr.Name = "d" Then
                                custAttr.InnerText = "my " & sCommand
                                If sCommand <> "" Then
                                    sRenamedCommands += Chr(13) & Chr(10) & "  " & sCommand & " is now => 'my " & sCommand & "'"
                                Else
                                    sRenamedCommands += sCommand
                                End If
                                Exit For
                            End If
                        Next
                        Exit For
                    End If
                Next
            Next
            custCmds.Save(dataFilesLoc & "\commands_customfree.xml")
            custCmds = Nothing
            vaCmds = Nothing
            If sRenamedCommands <> "" Then
                sRenamedCommands = "These custom commands conflicted with new commands that were downloaded in the update, and had to be renamed." & Chr(13) & Chr(10) & sRenamedCommands

                frmVcConflicts.lblMsg.Text = sRenamedCommands
                frmVcConflicts.ShowDialog()
            End If

        Catch ex As Exception
            Call RuntimeError("daltavo Error", ex.Message & vbCrLf & "mMU_DCC_BUP" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Sub
    ''' <summary>
    ''' Converts the grammar into the custom-command layout. Every RULE whose NAME is not one of the
    ''' six names in arRuleGroup has its text copied into a new "p" element under the first child of
    ''' the x6 rule, and the RULE itself is then removed. The result is written to
    ''' commands_customfree.xml, so the grammar file on disk keeps its original rules.
    ''' </summary>
    Public Sub moveCustomCommandsToNewFileFormat()
        ' ***************************************************
        ' * Procedure   : moveCustomCommandsToNewFileFormat
        ' * Description : Parse existing grammar file for custom commands and move them into new custom command file
        ' ***************************************************
        Try
            Dim xdocIn As Xml.XmlDocument
            Dim xnodeRoot As Xml.XmlNode
            Dim strTemp As String
            Dim x6Element As Xml.XmlElement
            xdocIn = New Xml.XmlDocument
            ' sGrammarFile is appended directly to dataFilesLoc with no separator added, so it
            ' must carry its own leading separator.
            strTemp = dataFilesLoc & sGrammarFile
            ' ReDim with upper bound 5 gives six slots, indices 0 through 5, one for each name
            ' below.
            ReDim arRuleGroup(5)
            arRuleGroup(0) = "x1"
            arRuleGroup(1) = "x2"
            arRuleGroup(2) = "x3"
            arRuleGroup(3) = "x4"
            arRuleGroup(4) = "x5"
            arRuleGroup(5) = "x6"
            xdocIn.Load(strTemp)
            Dim xnodes As Xml.XmlNodeList
            xnodes = xdocIn.GetElementsByTagName("Grammar")
            ' RULE elements are removed from this first Grammar element, so each one being moved
            ' must be a direct child of it. Otherwise RemoveChild throws, the catch reports the
            ' error, and nothing is saved.
            xnodeRoot = xnodes.Item(0)
            xnodes = xdocIn.GetElementsByTagName("RULE")
            ' If no RULE has NAME x6, x6Element stays Nothing. The first AppendChild below then
            ' throws, and the output file is not written.
            For Each myNode As Xml.XmlNode In xnodes    'find custom element  -  "x6"
                Dim el As Xml.XmlElement
                el = CType(myNode, Xml.XmlElement)
                If el.GetAttribute("NAME") = "x6" Then
                    x6Element = CType(el.ChildNodes.Item(0), Xml.XmlElement)
                    Exit For
                End If
            Next
            Dim x6newElement As Xml.XmlElement
            Dim sName As String
            xnodes = xdocIn.GetElementsByTagName("RULE")
            ' The list is copied with ToList because GetElementsByTagName returns a live list.
            ' Removing RULE elements while walking the live list would shift later entries and
            ' skip some of them.
            For Each myNode As Xml.XmlNode In xnodes.Cast(Of Xml.XmlNode)().ToList()   'strip all rule values 
                Dim el As Xml.XmlElement
                el = CType(myNode, Xml.XmlElement)
                sName = el.GetAttribute("NAME")
                Select Case sName
                    ' The empty case leaves the six named rule groups, including x6 itself, in
                    ' place. Every other rule is moved.
                    Case arRuleGroup(0), arRuleGroup(1), arRuleGroup(2), arRuleGroup(3), arRuleGroup(4), arRuleGroup(5)
                    Case Else
                        x6newElement = xdocIn.CreateElement("p")
                        ' InnerText joins the text of all descendants of the rule into the one new
                        ' element, and any child markup is dropped.
                        x6newElement.InnerText = el.InnerText
                        x6Element.AppendChild(x6newElement)
                        xnodeRoot.RemoveChild(el)
                End Select
            Next myNode
            ' The document is saved under the custom file's name, replacing whatever
            ' commands_customfree.xml held before.
            xdocIn.Save(dataFilesLoc & "\commands_customfree.xml")
        Catch ex As Exception
            Call RuntimeError("daltavo Error", ex.Message & vbCrLf & "mMU_MCCTNFF" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Sub
    Public Function nonXmlDecryption_old(ByVal inString As String, ByVal c As String) As String
        ' ***************************************************
        ' * Function    : nonXmlDecryption_old
        ' * Description : Decrypt string and show the result
        ' ***************************************************
        Try
            ' Decrypts the ASCII bytes of inString with RC2, using the ASCII bytes of c as the
            ' key. The decrypted ASCII text is shown in a message box and returned. If the key
            ' length is not accepted by RC2, the assignment throws and the function returns
            ' Nothing after reporting the error.
            Dim sa As SymmetricAlgorithm = SymmetricAlgorithm.Create("RC2")
            sa.Key = Encoding.ASCII.GetBytes(c)
            Dim pwBA() As Byte = Encoding.ASCII.GetBytes(inString)
            Dim ms As MemoryStream = New MemoryStream(pwBA)
            Dim cst As ICryptoTransform = sa.CreateDecryptor()
            ' Dim buf(2048) holds 2049 bytes, and only one Read is made. The returned text is
            ' therefore limited to what that single read yields.
            Dim buf(2048) As Byte
            Dim cs As CryptoStream = New CryptoStream(ms, cst, CryptoStreamMode.Read)
            Dim r As Integer = cs.Read(buf, 0, buf.Length)
            Dim xmlString As String = Encoding.ASCII.GetString(buf, 0, r)
            MsgBox(xmlString)
            nonXmlDecryption_old = xmlString
        Catch ex As Exception
            Call RuntimeError("daltavo Error", ex.Message & vbCrLf & "mMU_NXDO" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Function
    ''' <summary>
    ''' Counts the "c" entries in the custom file and compares them with a limit of 35 in trial mode
    ''' or 75 otherwise. The result is True when the count has reached the limit. Example:
    ''' registered with 74 entries gives False, so one more can be added. Trial with 35 entries
    ''' gives True.
    ''' </summary>
    Public Function exceedCustomCommandLimit() As Boolean
        ' ***************************************************
        ' * Function    : exceedCustomCommandLimit
        ' * Description : Check to see if custom commands have exceeded limit (35 or 75)
        ' ***************************************************
        Try
            Dim myDoc As New Xml.XmlDocument
            myDoc.Load(dataFilesLoc & "\commands_customfree.xml")
            ' tCount is declared without a type, so the Count call below is resolved at run time
            ' against the XmlNodeList.
            Dim tCount
            tCount = myDoc.GetElementsByTagName("c")
            Dim intVcCount As Integer
            intVcCount = 0
            Select Case oManageTrial.isTrial           'check for trial 
                Case False
                    intVcCount = 75                     'registered
                Case True
                    intVcCount = 35                     'trial
            End Select
            ' Using >= means a file already at the limit counts as exceeded. A caller that checks
            ' before adding therefore never pushes the total past the limit.
            If tCount.count >= intVcCount Then
                ' When RegFlag is True, the result is True with no dialog. When it is False, the
                ' function returns True at once, and the timed dialog appears for 5000 ms only
                ' when the limit in force is 75.
                Select Case RegFlag
                    Case True
                    Case False
                        If intVcCount = 35 Then         'Trial Version Basic Restrictions
                        ElseIf intVcCount = 75 Then 'Trial Version Pro Restrictions
                            Call callTimedDialog("Maximum Number of Custom Commands Reached", "This edition of daltavo only allows " & intVcCount & " custom commands", 5000, True)
                        End If
                        exceedCustomCommandLimit = True
                        Exit Function
                End Select
                exceedCustomCommandLimit = True
            Else
                exceedCustomCommandLimit = False
            End If
        Catch ex As Exception
            Call RuntimeError("daltavo Error", ex.Message & vbCrLf & "mMU_ECCL" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Function
    ''' <summary>
    ''' Adds sCommand as a trigger. It is rejected if it already names a top-level grammar child or
    ''' equals a normalised list entry. Otherwise a "P" element is appended under the first child of
    ''' the x6 rule, and a "c" record with d and u set is appended to the custom file. Commands, the
    ''' custom list view and, for the bookmark form, that form's lists are then reloaded. The result
    ''' is True on success and False on a duplicate or any exception.
    ''' </summary>
    Public Function saveCustomCommand(ByRef sForm As String, ByRef sCommand As String, ByRef sWebsite As String, ByRef iType As Short, Optional ByRef sParam As String = "") As Boolean
        ' ***************************************************
        ' * Function    : saveCustomCommand()
        ' * Description : Add an element to cset(parent) with trigger words specified from form
        ' ***************************************************
        Dim bDuplicate As Boolean
        Dim x6CmdElement As Xml.XmlElement
        Dim dupCmdElement As Xml.XmlElement
        Try
            'add voice command element to grammar 
            Dim xdocIn As New Xml.XmlDocument
            ' As in moveCustomCommandsToNewFileFormat, sGrammarFile must supply its own leading
            ' separator.
            Dim strTemp As String = dataFilesLoc & sGrammarFile
            xdocIn.Load(strTemp)
            Dim xnodes As Xml.XmlNodeList   'load a collection with all of the element nodes that share the same given names
            Dim xnode As Xml.XmlNode
            xnodes = xdocIn.GetElementsByTagName("Grammar")
            xnode = xnodes.Item(0)
            Dim sName2 As String
            Dim myNode As Xml.XmlElement
            Dim newElement As Xml.XmlElement
            Dim myNode1 As Xml.XmlNode
            Dim i As Short
            ' Every child of the Grammar element is cast to XmlElement and must carry a NAME
            ' attribute. For a child without one, GetAttributeNode returns Nothing, the call
            ' throws, and the function returns False through the catch.
            For i = 0 To xnodes(0).ChildNodes.Count - 1
                myNode = xnodes(0).ChildNodes(i)
                If myNode.GetAttributeNode("NAME").InnerText = sCommand Then
                    dupCmdElement = myNode
                    bDuplicate = True
                    Exit For
                End If
            Next
            ' x6CmdElement is only needed when a new trigger is added. If no x6 rule exists, the
            ' AppendChild below throws and the function returns False.
            xnodes = xdocIn.GetElementsByTagName("RULE")
            For Each myNode1 In xnodes                       '<P> element in custom
                newElement = CType(myNode1, Xml.XmlElement)
                If newElement.GetAttribute("NAME") = "x6" Then
                    x6CmdElement = CType(newElement.ChildNodes.Item(0), Xml.XmlElement)
                    Exit For
                End If
            Next
            If bDuplicate = False Then
                ' The list scan runs only when no rule name matched, so a rule-name clash is
                ' reported without searching the lists.
                xnodes = xdocIn.GetElementsByTagName("L")                 'find element list in command file
                For Each myNode1 In xnodes
                    For Each myNode In myNode1.ChildNodes
                        Dim el1 As Xml.XmlElement
                        el1 = CType(myNode, Xml.XmlElement)
                        sName2 = el1.InnerText
                        ' Plus and minus signs and P tags become spaces before the comparison, so
                        ' "open+mail" compares equal to "open mail". The joined "</P><P>" is
                        ' replaced before the single tags so that it turns into one space rather
                        ' than two.
                        sName2 = Replace(sName2, "+", " ")
                        sName2 = Replace(sName2, "-", " ")
                        sName2 = Replace(sName2, "</P><P>", " ")
                        sName2 = Replace(sName2, "</P>", " ")
                        sName2 = Replace(sName2, "<P>", " ")
                        If sName2 = sCommand Then
                            dupCmdElement = myNode
                            bDuplicate = True
                            Exit For
                        End If
                    Next
                Next
            End If
            ' dupCmdElement and bDuplicate are always set together, so this test agrees with the
            ' bDuplicate checks.
            If dupCmdElement Is Nothing Then               'add it if it is not there
                Dim el As Xml.XmlElement
                el = xdocIn.CreateElement("P")
                el.InnerText = sCommand
                x6CmdElement.AppendChild(el)
            End If
            ' The grammar is saved on both paths. On a duplicate, its unchanged content is written
            ' back.
            xdocIn.Save(strTemp)
            'add command file information to custom file
            If bDuplicate = False Then
                xdocIn.Load(dataFilesLoc & "\commands_customfree.xml")
                xnodes = xdocIn.GetElementsByTagName("cset")
                For Each cF As Xml.XmlNode In xnodes(0).ChildNodes
                    myNode = CType(cF, Xml.XmlElement)
                    ' Any older record whose d equals the trigger is removed before the new one is
                    ' appended. Saving the same trigger again therefore replaces its website
                    ' rather than adding a second record.
                    If myNode.GetAttribute("d") = sCommand Then       'duplicate found, remove existing record
                        xnodes(0).RemoveChild(cF)
                    End If
                Next
                newElement = xdocIn.CreateElement("c")
                newElement.SetAttribute("d", sCommand)
                newElement.SetAttribute("u", sWebsite)
                newElement.InnerText = sCommand
                xnodes(0).AppendChild(newElement)
                xdocIn.Save(dataFilesLoc & "\commands_customfree.xml")
                xdocIn = Nothing
                ' Runs only after both files are saved, because the reload and the list view
                ' refresh read those files back from disk.
                Call loadCommands()       'ReLoad Command File
                'MATCH BOOKMARKS - reload Custom Listview 
                Call reloadCustomListview(Mouse.lvwCustCommands1, dataFilesLoc & "\commands_customfree.xml")
                ' The bookmark-matching form is refreshed only when the caller passes
                ' "CustomBookmark" as sForm.
                If sForm = "CustomBookmark" Then
                    frmImportMatchBookmarks.Check1_CheckStateChanged(Nothing, New System.EventArgs)
                    frmImportMatchBookmarks.LoadCurrentVoiceCommands()
                End If
                'MATCH BOOKMARKS (END) - reload Custom Listview 
                Dim oRule As SpeechLib.ISpeechGrammarRule     'mute or unmute the microphone depending on the rule
                ' The argument to Mouse.muteUnmute depends on whether the loaded grammar has a
                ' rule with exactly this name, double space included: -1 when it is found and 1
                ' when it is not.
                oRule = Mouse.Grammar.Rules.FindRule("alaska computer  microphone")
                If Not oRule Is Nothing Then Mouse.muteUnmute(-1) Else Mouse.muteUnmute(1)
                saveCustomCommand = True
            Else
                xdocIn = Nothing
                ' The duplicate message stays for 5000 ms, and the caller receives False so it can
                ' keep the form open for new trigger words.
                Call callTimedDialog("That Speech Command Is Already Used", "Please select different trigger words - '" & sCommand & "' is already being used", 5000, True)
                saveCustomCommand = False
            End If
        Catch ex As Exception
            Call RuntimeError("daltavo Error", ex.Message & vbCrLf & "mMU_SCC" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Function
    ''' <summary>
    ''' Uses the same duplicate checks and custom-file update as saveCustomCommand. The difference
    ''' is that a new trigger becomes its own top-level RULE, with NAME set to the trigger and
    ''' TOPLEVEL set to ACTIVE, rather than a P under the x6 rule.
    ''' </summary>
    Public Function saveCustomCommand_bup(ByRef sForm As String, ByRef sCommand As String, ByRef sWebsite As String) As Boolean
        ' ***************************************************
        ' * Function    : saveCustomCommand_bup()
        ' * Description : Add an element to cset(parent) with trigger words specified from form
        ' ***************************************************
        Dim bEntry As Boolean
        Dim bDuplicate As Boolean
        Dim cmds As Xml.XmlElement
        Try
            'add voice command element to grammar 
            Dim xdocIn As New Xml.XmlDocument
            Dim stemp As String = dataFilesLoc & sGrammarFile
            Dim oRuleIsActive As SpeechLib.ISpeechGrammarRule
            xdocIn.Load(stemp)
            Dim xnodes As Xml.XmlNodeList   'load a collection with all of the element nodes that share the same given names
            Dim xnode As Xml.XmlNode
            xnodes = xdocIn.GetElementsByTagName("Grammar")
            xnode = xnodes.Item(0)
            Dim sName As String
            sName = sCommand
            Dim sName2 As String
            Dim myNode As Xml.XmlElement
            Dim newElement As Xml.XmlElement
            Dim myNode1 As Xml.XmlNode
            Dim i As Short
            For i = 0 To xnodes(0).ChildNodes.Count - 1
                myNode = xnodes(0).ChildNodes(i)
                If myNode.GetAttributeNode("NAME").InnerText = sName Then
                    cmds = myNode
                    bDuplicate = True
                    Exit For
                End If
            Next
            If bDuplicate = False Then
                xnodes = xdocIn.GetElementsByTagName("L")                 'find element list in command file
                For Each myNode1 In xnodes
                    For Each myNode In myNode1.ChildNodes
                        Dim el As Xml.XmlElement
                        el = CType(myNode, Xml.XmlElement)
                        sName2 = el.InnerText
                        sName2 = Replace(sName2, "+", " ")
                        sName2 = Replace(sName2, "-", " ")
                        sName2 = Replace(sName2, "</P><P>", " ")
                        sName2 = Replace(sName2, "</P>", " ")
                        sName2 = Replace(sName2, "<P>", " ")
                        If sName2 = sName Then
                            cmds = myNode
                            bDuplicate = True
                            Exit For
                        End If
                    Next
                Next
            End If
            ' The new RULE holds a single P with the trigger text and is appended as the last
            ' child of the first Grammar element.
            If cmds Is Nothing Then               'add it if it is not there
                Dim rule As Xml.XmlElement
                rule = xdocIn.CreateElement("RULE")
                rule.SetAttribute("NAME", sCommand)
                rule.SetAttribute("TOPLEVEL", "ACTIVE")
                Dim el As Xml.XmlElement
                el = xdocIn.CreateElement("P")
                el.InnerText = sCommand
                rule.AppendChild(el)
                xnode.AppendChild(rule)
            End If
            xdocIn.Save(stemp)
            'add command file information to custom file
            If bDuplicate = False Then
                xdocIn.Load(dataFilesLoc & "\commands_customfree.xml")
                xnodes = xdocIn.GetElementsByTagName("cset")
                For Each xnode1 As Xml.XmlNode In xnodes(0).ChildNodes
                    ' Attributes are walked as Object, so nodeName and Value are resolved at run
                    ' time.
                    For Each a As Object In xnode1.Attributes
                        If a.nodeName = "d" Then
                            If a.Value = sCommand Then       'duplicate found, remove existing record
                                xnodes(0).RemoveChild(xnode1)
                            End If
                        End If
                    Next
                Next
                newElement = xdocIn.CreateElement("c")
                newElement.SetAttribute("d", sCommand)
                newElement.SetAttribute("u", sWebsite)
                newElement.InnerText = sCommand
                xnodes(0).AppendChild(newElement)
                xdocIn.Save(dataFilesLoc & "\commands_customfree.xml")
                xdocIn = Nothing
                Call loadCommands()       'ReLoad Command File
                'MATCH BOOKMARKS - reload Custom Listview 
                Call reloadCustomListview(Mouse.lvwCustCommands1, dataFilesLoc & "\commands_customfree.xml")
                If sForm = "CustomBookmark" Then
                    frmImportMatchBookmarks.Check1_CheckStateChanged(Nothing, New System.EventArgs)
                    frmImportMatchBookmarks.LoadCurrentVoiceCommands()
                End If
                'MATCH BOOKMARKS (END) - reload Custom Listview 

                oRuleIsActive = Mouse.Grammar.Rules.FindRule("alaska computer  microphone")

                If Not oRuleIsActive Is Nothing Then Mouse.muteUnmute(-1) Else Mouse.muteUnmute(1)
                saveCustomCommand_bup = True
            Else
                xdocIn = Nothing
                ' A duplicate is reported through openCustomMsgbox instead of callTimedDialog.
                bEntry = openCustomMsgbox("daltavo", "ok", "Please select different trigger words - '" & sCommand & "' is already being used", "label1", True)
                saveCustomCommand_bup = False
            End If
        Catch ex As Exception
            Call RuntimeError("daltavo Error", ex.Message & vbCrLf & "mMU_SCCBUP" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Function
    ''' <summary>
    ''' Returns the chosen script file's text, with every field read from the file prefixed by a
    ''' line break. Example: a file with lines "Hello" and "World" returns vbCrLf &amp; "Hello"
    ''' &amp; vbCrLf &amp; "World".
    ''' </summary>
    Public Function loadTrainingScript(ByRef sWhichScript As String) As String
        ' ***************************************************
        ' * Function    : loadTrainingScript
        ' * Description : Puts the training script into the label. Scripts are text files in the program directory.
        ' ***************************************************
        Try
            Dim strScriptFile As String = ""
            Dim strText As String = ""
            Dim strLine As String = ""
            ' Any value other than "xp" or "vista" leaves the file name empty. The path then
            ' points at the folder itself, FileOpen throws, and the function returns Nothing after
            ' reporting the error.
            Select Case sWhichScript               'user-selected training script
                Case "xp" : strScriptFile = "xp.txt"
                Case "vista" : strScriptFile = "vista.txt"
            End Select
            FileOpen(1, dataFilesLoc & "\" & strScriptFile, OpenMode.Input)
            Do While Not EOF(1)
                ' Input reads one comma-delimited field at a time. The line "Hello, world"
                ' therefore arrives as two fields, each placed on its own line in the result.
                Input(1, strLine)
                strText &= vbCrLf & strLine
            Loop
            FileClose(1)
            loadTrainingScript = strText
        Catch ex As Exception
            Call RuntimeError("daltavo Error", ex.Message & vbCrLf & "mMU_LTS" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Function


    ''' <summary>
    ''' Returns how many open forms have the given Name, compared case-insensitively, and 0 when
    ''' there are none. Example: two open instances of the same form give 2.
    ''' </summary>
    Public Function FormCount(ByVal frmName As String) As Integer
        ' ***************************************************
        ' * Function    : FormCount
        ' * Description : Looks for instance(s) of form name sent to function
        ' ***************************************************
        Try
            Dim Frm As Form
            For Each Frm In Application.OpenForms
                If StrComp(Frm.Name, frmName, vbTextCompare) = 0 Then FormCount = FormCount + 1
            Next Frm
        Catch ex As Exception
            Call RuntimeError("daltavo Error", ex.Message & vbCrLf & "mMU_FC" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Function
    ''' <summary>
    ''' True only on the NT platform with a major version of at least 6 and a minor version of
    ''' exactly 1. Example: 6.1 gives True, while 6.0 and 6.2 give False. Any other platform gives
    ''' False.
    ''' </summary>
    Public Function isWin7() As Boolean
        ' ***************************************************
        ' * Function    : isWin7
        ' * Description : Checks system to see if Win7 before executing function
        ' ***************************************************
        Try
            Dim osVersionInfo As OperatingSystem = System.Environment.OSVersion
            If (osVersionInfo.Platform = PlatformID.Win32NT) And (osVersionInfo.Version.Major >= 6) Then
                If osVersionInfo.Version.Minor = 1 Then isWin7 = True Else isWin7 = False
            Else
                isWin7 = False
            End If
        Catch ex As Exception
            Call RuntimeError("daltavo Error", ex.Message & vbCrLf & "mMU_IW7" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Function

    ''' <summary>
    ''' Returns the command with its leading and trailing spaces removed and every run of spaces
    ''' collapsed to one. Tabs and other whitespace are left as they are.
    ''' </summary>
    Public Function stripVCWhiteSpace(ByVal sVoiceCommand As String) As String
        ' ***************************************************
        ' * Function    : stripVCWhiteSpace
        ' * Description : Strips white space and other special characters from VC for proper compare
        ' ***************************************************
        Try
            sVoiceCommand = Trim(sVoiceCommand)
            ' One Replace pass does not collapse runs of three or more spaces, so the loop repeats
            ' until no double space remains. Example: "open   mail" becomes "open  mail" after the
            ' first pass and "open mail" after the second.
            While sVoiceCommand.IndexOf(Space(2)) >= 0
                sVoiceCommand = sVoiceCommand.Replace(Space(2), Space(1))
            End While
            stripVCWhiteSpace = sVoiceCommand
        Catch ex As Exception
            Call RuntimeError("daltavo Error", ex.Message & vbCrLf & "mMU_SVCWS" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Function


    ''' <summary>
    ''' Returns True when any listed extension is directly followed by a character other than a
    ''' space. It also sets testPath, by reference, to the path cut just after the first extension
    ''' it finds.
    ''' </summary>
    Public Function parseFileNameForIllegalPath(ByRef sPath As String, ByRef testPath As String) As Boolean
        ' ***************************************************
        ' * Function    : parseFileNameForIllegalPath
        ' * Description : Look for a suffix before any trailing characters so that only file is given 
        ' *               Otherwise user could inadvertently include run -> notepad
        ' ***************************************************
        Try
            ' testPath gets everything up to and including the first extension found, in any case,
            ' checked in this order. For example "c:\tools\run.exe -x" gives "c:\tools\run.exe".
            ' If no extension is found, testPath keeps whatever the caller passed in.
            Dim sLowPath As String = LCase(sPath)
            ' ".docx" is tested before ".doc", and ".xlsx" before ".xls", so a longer extension
            ' keeps its final letter. Example: "report.docx" yields "report.docx", not
            ' "report.doc".
            If sLowPath.IndexOf(".exe") <> -1 Then
                testPath = sPath.Substring(0, sLowPath.IndexOf(".exe") + 4)
            ElseIf sLowPath.IndexOf(".bat") <> -1 Then
                testPath = sPath.Substring(0, sLowPath.IndexOf(".bat") + 4)
            ElseIf sLowPath.IndexOf(".ahk") <> -1 Then
                testPath = sPath.Substring(0, sLowPath.IndexOf(".ahk") + 4)
            ElseIf sLowPath.IndexOf(".vbs") <> -1 Then
                testPath = sPath.Substring(0, sLowPath.IndexOf(".vbs") + 4)
            ElseIf sLowPath.IndexOf(".pl") <> -1 Then
                testPath = sPath.Substring(0, sLowPath.IndexOf(".pl") + 3)
            ElseIf sLowPath.IndexOf(".py") <> -1 Then
                testPath = sPath.Substring(0, sLowPath.IndexOf(".py") + 3)
            ElseIf sLowPath.IndexOf(".docx") <> -1 Then
                testPath = sPath.Substring(0, sLowPath.IndexOf(".docx") + 5)
            ElseIf sLowPath.IndexOf(".doc") <> -1 Then
                testPath = sPath.Substring(0, sLowPath.IndexOf(".doc") + 4)
            ElseIf sLowPath.IndexOf(".xlsx") <> -1 Then
                testPath = sPath.Substring(0, sLowPath.IndexOf(".xlsx") + 5)
            ElseIf sLowPath.IndexOf(".xls") <> -1 Then
                testPath = sPath.Substring(0, sLowPath.IndexOf(".xls") + 4)
            End If
            Dim lPattern As String
            lPattern = "\.exe[^ ]"           'look for exe followed by a non-space character
            ' Match results always report Success, so the first match of any pattern returns True,
            ' meaning the path is rejected. Matching is case-sensitive. For example "c:\a.exe" and
            ' "c:\a.exe notes" return False, while "c:\a.exe,notepad" returns True because a comma
            ' follows exe.
            For Each m As System.Text.RegularExpressions.Match In System.Text.RegularExpressions.Regex.Matches(sPath, lPattern)
                If m.Success Then
                    parseFileNameForIllegalPath = True
                    Exit Function
                End If
            Next
            lPattern = "\.bat[^ ]"           'look for bat followed by a non-space character
            For Each m As System.Text.RegularExpressions.Match In System.Text.RegularExpressions.Regex.Matches(sPath, lPattern)
                If m.Success Then
                    parseFileNameForIllegalPath = True
                    Exit Function
                End If
            Next
            lPattern = "\.ahk[^ ]"           'look for ahk followed by a non-space character
            For Each m As System.Text.RegularExpressions.Match In System.Text.RegularExpressions.Regex.Matches(sPath, lPattern)
                If m.Success Then
                    parseFileNameForIllegalPath = True
                    Exit Function
                End If
            Next
            lPattern = "\.vbs[^ ]"           'look for vbs followed by a non-space character
            For Each m As System.Text.RegularExpressions.Match In System.Text.RegularExpressions.Regex.Matches(sPath, lPattern)
                If m.Success Then
                    parseFileNameForIllegalPath = True
                    Exit Function
                End If
            Next
            lPattern = "\.pl[^ ]"           'look for pl followed by a non-space character
            For Each m As System.Text.RegularExpressions.Match In System.Text.RegularExpressions.Regex.Matches(sPath, lPattern)
                If m.Success Then
                    parseFileNameForIllegalPath = True
                    Exit Function
                End If
            Next
            lPattern = "\.py[^ ]"           'look for py followed by a non-space character
            For Each m As System.Text.RegularExpressions.Match In System.Text.RegularExpressions.Regex.Matches(sPath, lPattern)
                If m.Success Then
                    parseFileNameForIllegalPath = True
                    Exit Function
                End If
            Next
            ' The atomic group takes the "x" whenever one is present and never gives it back.
            ' Example: "a.docx notes" does not match, because a space follows the x. Without the
            ' atomic group, the "x" itself could serve as the non-space character and match.
            ' "a.doc2" matches, and ".doc" at the very end of the path does not.
            lPattern = "\.doc(?>x?)[^ ]"           'look for doc or docx followed by a non-space character
            For Each m As System.Text.RegularExpressions.Match In System.Text.RegularExpressions.Regex.Matches(sPath, lPattern)
                If m.Success Then
                    parseFileNameForIllegalPath = True
                    Exit Function
                End If
            Next
            ' The same atomic handling applies to xls and xlsx. Example: "b.xlsx data" gives no
            ' match, while "b.xls,data" matches.
            lPattern = "\.xls(?>x?)[^ ]"           'look for xls or xlsx followed by a non-space character
            For Each m As System.Text.RegularExpressions.Match In System.Text.RegularExpressions.Regex.Matches(sPath, lPattern)
                If m.Success Then
                    parseFileNameForIllegalPath = True
                    Exit Function
                End If
            Next
            ' Reached only when none of the eight patterns matched, so the path is accepted.
            parseFileNameForIllegalPath = False
        Catch ex As Exception
            Call RuntimeError("daltavo Error", ex.Message & vbCrLf & "mMU_PFNFIP" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Function


End Module
