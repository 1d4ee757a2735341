' Collects the settings for a new voice-triggered API and saves them. The settings are a name, a
' description, a trigger phrase, a program path or URL, a mode, a value source, how the parameter
' is handled, and an optional quit phrase and replacement pattern. Radio-button handlers show or
' hide the quit and pattern controls and preset the path box. cmdSave_Click validates the input
' and appends an "api" element to api.xml. It then calls saveApiCommand to add the trigger phrase
' to the shared grammar under rule x7 and reload profiles. In game mode it also writes per-API
' command and grammar files for the quit phrase. A 3.5-second timer then reloads the current
' grammar, reports success and closes the form.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.XML
Imports System.Threading

Friend Class z_frmAPINew
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Has no Handles clause, so it runs only if called directly. It copies the dialog's FileName
	''' into the path box without checking the dialog result.
	''' </summary>
	Private Sub cmdBrowse_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		'Select a file to open
        On Error GoTo cmdBrowse_ClickError
		
		If optRunProgram.Checked Or optRunURL.Checked Then
			CommonDialog1Open.Title = "Find and select the program that the custom command will open"
			CommonDialog1Open.InitialDirectory = strProgramFilesDir
			CommonDialog1Open.ShowDialog()
			txtWebsite.Text = CommonDialog1Open.FileName
		End If
		
		Exit Sub
		
cmdBrowse_ClickError: 
		RuntimeError("daltavo Error", Err.Number & ": " & Err.Description & vbCrLf & "FAPINew" & vbCrLf & "sAPICommand", "", "", "", "", False)
		' Resume Next continues after the failing statement, so the rest of the sub still runs
		' once the error is reported.
		Resume Next
		
	End Sub
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
		
	End Sub
	
	Private Sub frmAPINew_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Stopping the timer here keeps its tick, which closes the form, from firing before a save
		' has been made.
		Timer1.Stop()
		' Runs the program-option handler by hand so the browse button and path box start in the
		' state that option needs.
		OptRunProgram_CheckedChanged(optRunProgram, New System.EventArgs())
		
		showQuitControls(True)
		showPatternControls(True)
		
	End Sub
	
	''' <summary>
	''' Game mode needs a quit phrase (cmdSave_Click rejects game mode without one), so this shows
	''' the quit controls; search mode hides them.
	''' </summary>
	Private Sub OptModeGame_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OptModeGame.CheckedChanged
		If eventSender.Checked Then
			showQuitControls(True)
		End If
	End Sub
	
	Private Sub optModeSearch_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optModeSearch.CheckedChanged
		If eventSender.Checked Then
			showQuitControls(False)
		End If
	End Sub
	
	''' <summary>
	''' Append mode uses no replacement pattern, so its controls are hidden; substitute mode shows
	''' them again.
	''' </summary>
	Private Sub optParamAppend_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optParamAppend.CheckedChanged
		If eventSender.Checked Then
			showPatternControls(False)
		End If
	End Sub
	
	Private Sub optParamSubstitute_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optParamSubstitute.CheckedChanged
		If eventSender.Checked Then
			showPatternControls(True)
		End If
	End Sub
	
	''' <summary>
	''' optRunProgram_CheckedChanged_1 also handles this event; only this handler clears the path
	''' box, so switching to a program discards any URL already typed.
	''' </summary>
	Private Sub OptRunProgram_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optRunProgram.CheckedChanged
		If eventSender.Checked Then
			cmdBrowse.Visible = True
			txtWebsite.Text = ""
		End If
	End Sub
	
	Private Sub OptRunURL_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optRunURL.CheckedChanged
		If eventSender.Checked Then
			cmdBrowse.Visible = False
			txtWebsite.Text = "http://"
		End If
	End Sub
	
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
		'create the xml file or append to it
        On Error GoTo SAC
		
		Dim bEmptyFields As Boolean
        ' The trigger and quit phrases are stripped of extra whitespace once here; the stripped
        ' values are the ones checked for duplicates and written to api.xml.
        Dim sVoiceCommand As String = stripVCWhiteSpace(txtVoiceCommand.Text)
        Dim sQuitCommand As String = stripVCWhiteSpace(txtQuitCommand.Text)
		
		Dim sProgram As String = ""
		Dim sMode As String = ""
		Dim sValue As String = ""
		Dim sParam As String = ""
		
		Dim xmlDom As New XmlDocument
		
		' sFile holds a step marker from a1 to a20, which the error handler reports so a failure
		' can be traced to the step that raised it.
		Dim sFile As String = "" 'used for debugging only
		
		'File check
		bEmptyFields = False
		' The four required fields are only gathered here; the empty-field message appears after
		' the more specific pattern and path checks below.
		If txtDescription.Text = "" Then
			bEmptyFields = True
		End If
		
		If txtName.Text = "" Then
			bEmptyFields = True
		End If
		
		If sVoiceCommand = "" Then
			bEmptyFields = True
		End If
		
		If txtWebsite.Text = "" Then
			bEmptyFields = True
		End If
		
		'stop if all the fields aren't filled in
		If optParamSubstitute.Checked And txtReplacementPattern.Text = "" Then
			callTimedDialog("Missing Information", "Please enter the pattern that will be replaced in the url or program path", 5000, False)
			Exit Sub
		ElseIf (optRunProgram.Checked Or optRunURL.Checked) And txtWebsite.Text = "" Then 
			callTimedDialog("Missing Information", "Please select the program/URL triggered by default by the api", 5000, False)
			Exit Sub
		End If
		
		If (optRunURL.Checked And txtWebsite.Text <> "") AndAlso txtWebsite.Text.IndexOf(" ") <> -1 Then
			callTimedDialog("Bad URL", "Spaces are not allowed in a URL", 5000, False)
			Exit Sub
		End If
		
		If bEmptyFields Then
			callTimedDialog("Missing Information", "Please fill in all the information on this page before saving", 5000, False)
			Exit Sub
		End If
		
		'if you are going to be in APImode "game", then make sure there is a "Quit" voice command
		If OptModeGame.Checked And sQuitCommand = "" Then
			callTimedDialog("Missing Information", "You need a 'Quit' Voice Command for this API", 5000, False)
			Exit Sub
		End If
		
		If optParamSubstitute.Checked And (InStr(txtWebsite.Text, txtReplacementPattern.Text) = 0) Then
			callTimedDialog("Improper Setup", "You must include the exact dummy string from step 4 in the path or url in step 3", 5000, False)
			Exit Sub
		End If
		
		Dim i As Short
		' BinarySearch only works on a sorted array, so the list is sorted first; the pattern is
		' lowercased before lookup, and any non-negative index means an exact match was found.
		System.Array.Sort(sForbiddenPatterns)
		i = System.Array.BinarySearch(sForbiddenPatterns, LCase(Me.txtReplacementPattern.Text))
		If i >= 0 Then
			callTimedDialog("Forbidden Dummy String", Me.txtReplacementPattern.Text & " is not a valid dummy string.  It could cause a problem running the program or URL.  Please try another dummy string, like xxx or ### etc.", 5000, False)
			Exit Sub
		End If
		
		If optRunProgram.Checked Then
			Dim sFilePath As String = ""
			With txtWebsite
				' parseFileNameForIllegalPath returns True for a bad path and fills sFilePath with
				' the path that the existence check below uses.
				If MoreUtilities.parseFileNameForIllegalPath(.Text, sFilePath) Then
					callTimedDialog("Bad File Path", "Please change the default file path you entered, the path is bad, and there is an illegal character after the file extension", 5000, False)
					Exit Sub
				End If
				
				If Not FileFunctions.findFile(sFilePath) Then
					callTimedDialog("Bad File Path", "daltavo could not find the file you entered.", 5000, False)
					Exit Sub
				End If
			End With
		End If
		
		
		
		sFile = "a1"
		' The four choices are stored as "0"/"1" codes; if neither option of a pair is checked,
		' its code stays empty.
		If optRunProgram.Checked Then
			sProgram = "0"
		ElseIf optRunURL.Checked Then 
			sProgram = "1"
		End If
		
		If OptModeGame.Checked Then
			sMode = "0"
		ElseIf optModeSearch.Checked Then 
			sMode = "1"
		End If
		
		If optParamAppend.Checked Then
			sParam = "0"
		ElseIf optParamSubstitute.Checked Then 
			sParam = "1"
		End If
		
		If optValueParameter.Checked Then
			sValue = "0"
		ElseIf optValueDictation.Checked Then 
			sValue = "1"
		End If
		
		sFile = "a2"
		
		xmlDom = New XmlDocument
		'check to see if api.xml exists, and load it if it does
        Dim sApiTalkFolder As String = dataFilesAPI & "\api.xml"

		' When api.xml is missing, an empty "apis" root is created and saved first, so the append
		' below always has a root element to use.
		If Not FileFunctions.findFile(sApiTalkFolder) Then
			'apiTalk.xml SHOULD exist here, if it doesn't then there is an error - recover by creating the file
			
			'Create the node "apis"
			sFile = "a3"
			Dim xmlAPIS As XmlElement
			xmlAPIS = xmlDom.CreateElement("apis")
			
			xmlDom.AppendChild(xmlAPIS) 'add the node to the document
			sFile = "a4"
            xmlDom.Save(dataFilesAPI & "\api.xml") 'save the file
            sFile = "a5"
		Else
			sFile = "a6"
            xmlDom.Load(dataFilesAPI & "\api.xml")
            sFile = "a7"
        End If
        sFile = "a8"

        ' The duplicate checks run after api.xml has been loaded or created, so a rejected save
        ' can still leave a newly created, empty api.xml behind.
        If isVCDuplicate(sVoiceCommand) Then
            sFile = "a9"
            callTimedDialog("Command Already Used", "The API's trigger voice command is already used - please choose another", 5000, False)
            Exit Sub

        End If
        sFile = "a10"
        If duplicateApiName(txtName.Text, xmlDom) Then
            sFile = "a11"
            callTimedDialog("API Name Already Used", "The API's name is already used by another API.  Please select another name.", 5000, False)
            Exit Sub

        End If
        sFile = "a12"

        'Change cursor
        Me.Cursor = Cursors.WaitCursor

        ' cpg and cpc turn the name into per-API file names by replacing spaces with underscores.
        ' For example "My Site" gives "My_Site.xml" and "My_Site_commands.xml", the same names
        ' used below for the quit-phrase files.
        Dim xEntry As XmlElement = xmlDom.CreateElement("api")
        Dim xmlNTemp As XmlNode
        Dim xmlETemp As XmlElement
        Dim rootList As XmlNodeList

        xEntry.SetAttribute("name", txtName.Text)
        xEntry.SetAttribute("description", txtDescription.Text)
        xEntry.SetAttribute("voice-command", sVoiceCommand)
        xEntry.SetAttribute("default-application", txtWebsite.Text)
        xEntry.SetAttribute("cpg", Replace(txtName.Text, Space(1), "_") & ".xml")
        xEntry.SetAttribute("cpc", Replace(txtName.Text, Space(1), "_") & "_commands.xml")

        xEntry.SetAttribute("mode", sMode)
        xEntry.SetAttribute("value", sValue)
        xEntry.SetAttribute("param", sParam)
        xEntry.SetAttribute("run", sProgram)
        xEntry.SetAttribute("quit-command", sQuitCommand)
        xEntry.SetAttribute("pattern", txtReplacementPattern.Text)

        'get the nodes in the xml document
        rootList = xmlDom.GetElementsByTagName("apis")

        ' When the loop ends, xmlETemp holds the last "apis" element in the document, and the new
        ' entry is appended there.
        For Each xmlNTemp In rootList
            sFile = "a13"
            xmlETemp = xmlNTemp
        Next xmlNTemp
        sFile = "a14"
        xmlETemp.AppendChild(xEntry)
        sFile = "a15"
        ' api.xml is saved before saveApiCommand runs, so loadApiProfiles inside it can see the
        ' new entry.
        xmlDom.Save(dataFilesAPI & "\api.xml")
        sFile = "a16"
        xmlDom = Nothing

        xmlETemp = Nothing
        xmlNTemp = Nothing
        rootList = Nothing
        xEntry = Nothing

        ' DoEvents lets pending window messages run before the shared grammar file is rewritten.
        System.Windows.Forms.Application.DoEvents()
        saveApiCommand(sVoiceCommand)

        'add the quit command to a .xml file
        sFile = "a17"
        ' Only game mode with a quit phrase writes the two per-API files: a command set holding
        ' one "c" element with the phrase, and a grammar with rule x1 whose L list holds that
        ' phrase.
        If sMode = "0" And sQuitCommand <> "" Then
            sFile = "a18"
            xmlDom = New XmlDocument

            Dim xmlECSET As XmlElement = xmlDom.CreateElement("cset")
            xmlDom.AppendChild(xmlECSET)

            Dim xmlESentence As XmlElement = xmlDom.CreateElement("c")
            xmlESentence.SetAttribute("uparam", "")
            xmlESentence.SetAttribute("program", "")
            xmlESentence.SetAttribute("param", "")
            xmlESentence.SetAttribute("d", "quit command")
            xmlESentence.SetAttribute("num-params", "0")
            xmlESentence.InnerText = sQuitCommand
            xmlECSET.AppendChild(xmlESentence)

            xmlDom.Save(dataFilesAPI & "\" & Replace(txtName.Text, Space(1), "_") & "_commands.xml")

            'create the .xml grammar file for the quit command
            sFile = "a19"
            xmlDom = New XmlDocument

            xmlECSET = xmlDom.CreateElement("Grammar")
            xmlDom.AppendChild(xmlECSET)

            'Store name of the node in an XmlElement
            Dim xmlERULE As XmlElement = xmlDom.CreateElement("RULE")

            'Set the node's name attribute
            xmlERULE.SetAttribute("NAME", "x1")
            xmlERULE.SetAttribute("TOPLEVEL", "ACTIVE")

            'A node that has children must be appended to a node
            'before the children are appended
            xmlECSET.AppendChild(xmlERULE)
            ' Each new parent has just one child at this point, so ChildNodes(0) steps down to the
            ' element just appended (RULE here, then L below).
            xmlECSET = xmlECSET.ChildNodes(0)

            'add an element L in RULE 'x1' in the xml document
            Dim xmlEL As XmlElement = xmlDom.CreateElement("L")
            xmlECSET.AppendChild(xmlEL)
            xmlECSET = xmlECSET.ChildNodes(0)

            Dim xmlEP As XmlElement = xmlDom.CreateElement("P")
            xmlEP.InnerText = sQuitCommand
            xmlECSET.AppendChild(xmlEP)

            xmlDom.Save(dataFilesAPI & "\" & Replace(txtName.Text, Space(1), "_") & ".xml")
        End If

        sFile = "a20"
        System.Windows.Forms.Application.DoEvents()

        ' Logs the name of the currently loaded grammar and the tick count at the moment the timer
        ' is armed.
        Debug.debuglist(Mouse.sCurrentlyLoadedGrammar)
        Dim sTimer As String = "timer=" & CStr(GetTickCount)
        Debug.debuglist(sTimer)

        ' The form stays open with the wait cursor for 3500 ms; Timer1_Tick then reloads the
        ' grammar, resets the cursor and closes the form.
        Timer1.Interval = 3500
        Timer1.Enabled = True
        Timer1.Start()

        Exit Sub


SAC:
        ' Error 55 makes the handler close file number 1 and retry the same statement with Resume.
        ' Any other error is reported along with the step marker.
        If Err.Number = 55 Then
            FileClose(1)
            Resume
        End If
        RuntimeError("daltavo Error", Err.Number & ": " & Mouse.sCurrentlyLoadedGrammar & " " & Err.Description & vbCrLf & "mAPIcs" & vbCrLf & sFile, "", "", "", "", False)
        ' The save stops at the failed step, which sFile names, and the API is not reported as
        ' created.
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Compares the name attribute of every "api" element exactly and case-sensitively, stopping at
    ''' the first match. With no "api" elements the function keeps its default False.
    ''' </summary>
    Public Function duplicateApiName(ByRef sName As String, ByRef xmlDoc As XmlDocument) As Boolean

        Dim xmlNTemp As XmlNode
        Dim xmlETemp As XmlElement
        Dim sApiName As String
        Dim xmlNTemps As XmlNodeList
        xmlNTemps = xmlDoc.GetElementsByTagName("api")

        For Each xmlNTemp In xmlNTemps

            xmlETemp = xmlNTemp
            sApiName = xmlETemp.GetAttribute("name")

            If sApiName = sName Then
                duplicateApiName = True
                Exit For
            Else
                duplicateApiName = False
            End If

        Next

    End Function

    ''' <summary>
    ''' Loads the shared grammar file and finds the RULE named x7, creating it if it is absent. It
    ''' appends the trigger phrase as a P element, rewrites the file and reloads the API profiles.
    ''' Errors show a message and Resume Next, so the steps after a failure still run.
    ''' </summary>
    Public Sub saveApiCommand(ByRef sCommand As String)

        On Error GoTo SAC
        'SAC means saveApiCommand - so I can avoid writing it out

        Dim sFile As String
        ' sFile first holds the grammar file path for loading, then is reused as a step marker
        ' from d1 to d10 for the error message.
        sFile = VersionControl.dataFilesLoc & sGrammarFile
        Dim bRuleFound As Boolean

        Dim sCommandLCase As String = sCommand
        Dim xmlDoc As New XmlDocument

        Dim xmlNTemps As XmlNodeList
        xmlDoc.Load(sFile)

        'get the Grammar element of the XML document
        Dim xmlN As XmlNode = xmlDoc.GetElementsByTagName("Grammar").Item(0)
        Dim xmlNRuleOriginal As XmlNode
        Dim xmlNOriginalL As XmlNode
        Dim xmlNOriginalP As XmlNode

        Dim xmlERule As XmlElement
        Dim xmlEP As XmlElement
        Dim xmlEL As XmlElement
        Dim xmlETemp As XmlElement
        Dim xmlENewP As XmlElement
        Dim xmlAttribute As XmlAttribute

        Dim xmlNTemp As XmlNode

        'see if the RULE node for the API commands has been created already
        Dim sDate As String = sCommandLCase 'set to a non-null value
        sFile = "d1"
        xmlNTemps = xmlDoc.GetElementsByTagName("RULE")

        ' The first RULE whose NAME is x7 is used, and its first child is taken as the L list that
        ' receives the new phrase.
        For Each xmlNTemp In xmlNTemps
            sFile = "d2"
            xmlETemp = xmlNTemp

            'When this is run, x7 should
            'be the only element in that
            'file with a NAME="x7"
            If xmlETemp.GetAttribute("NAME") = "x7" Then
                sFile = "d3"
                xmlEL = xmlETemp.ChildNodes(0)
                bRuleFound = True
                Exit For
            End If
        Next

        ' A new x7 rule with an empty L list is appended to every Grammar element found; each one
        ' receives the same node, so with several Grammar elements it ends up under the last one.
        If Not bRuleFound Then
            'if that node hasn't been created, create the node
            sFile = "d4"
            xmlEL = xmlDoc.CreateElement("L")
            xmlERule = xmlDoc.CreateElement("RULE")
            xmlERule.SetAttribute("NAME", "x7")
            xmlERule.SetAttribute("TOPLEVEL", "ACTIVE")
            xmlERule.AppendChild(xmlEL)

            xmlNTemps = xmlDoc.GetElementsByTagName("Grammar")
            For Each xmlNTemp In xmlNTemps
                sFile = "d5"
                xmlNTemp.AppendChild(xmlERule)
            Next
        End If

        'Add the voicecommand to the L node
        sFile = "d6"
        xmlEP = xmlDoc.CreateElement("P") 'create the P element
        ' The P text comes from txtVoiceCommand.Text, not from sCommand. So the grammar gets the
        ' phrase as typed, while api.xml holds the whitespace-stripped form.
        xmlEP.InnerText = txtVoiceCommand.Text 'put sentence into P element
        xmlEL.AppendChild(xmlEP)
        'write the XML document
        Dim sw As StreamWriter
        sFile = "d7"
        ' The StreamWriter overwrites the grammar file at the same path it was loaded from.
        sw = New StreamWriter(VersionControl.dataFilesLoc & sGrammarFile)
        xmlDoc.Save(sw)
        sw.Close()
        xmlDoc = Nothing
        If Not sw Is Nothing Then
            sw.Dispose()
        End If

        'update apis XML doc
        sFile = "d8"
        System.Windows.Forms.Application.DoEvents()
        ' Refreshes the in-memory API data after both api.xml and the grammar file have been
        ' written.
        loadApiProfiles()
        sFile = "d9"

        xmlDoc = Nothing
        xmlENewP = Nothing
        xmlAttribute = Nothing
        xmlNTemp = Nothing
        xmlNTemps = Nothing
        xmlETemp = Nothing
        xmlERule = Nothing
        xmlEL = Nothing
        xmlEP = Nothing
        sFile = "d10"

        Exit Sub

SAC:
        openCustomMsgbox("daltavo", "ok", "An error occurred while saving the command '" & sCommand & "'. Please try re-editing and saving it again. " & "FApiSAC" & sFile, "label1", True)
        Resume Next

    End Sub

    ''' <summary>
    ''' The flag is ByRef but only read, so callers can pass True or False literals.
    ''' </summary>
    Private Sub showQuitControls(ByRef bShow As Boolean)
        lblQuitCommand.Visible = bShow
        txtQuitCommand.Visible = bShow
    End Sub

    Private Sub showPatternControls(ByRef bShow As Boolean)
        lblReplacementPattern.Visible = bShow
        txtReplacementPattern.Visible = bShow
    End Sub

    ''' <summary>
    ''' Has no Handles clause; the wired handler for this event is
    ''' txtReplacementPattern_TextChanged_1.
    ''' </summary>
    Private Sub txtReplacementPattern_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        optParamAppend.Checked = False
        optParamSubstitute.Checked = True
    End Sub

    Private Sub cmdBrowse_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        CommonDialog1Open.Title = "Find and select the program that the custom command will open"
        CommonDialog1Open.InitialDirectory = strProgramFilesDir
        ' The path is copied only when the dialog returns OK, so cancelling leaves the existing
        ' path unchanged.
        If CommonDialog1Open.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            txtWebsite.Text = CommonDialog1Open.FileName
        End If
    End Sub

    ''' <summary>
    ''' Runs alongside OptRunURL_CheckedChanged on the same event and sets the same values, so
    ''' running both gives the same result.
    ''' </summary>
    Private Sub optRunURL_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optRunURL.CheckedChanged

        If sender.Checked Then
            cmdBrowse.Visible = False
            txtWebsite.Text = "http://"
        End If
    End Sub

    Private Sub optRunProgram_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optRunProgram.CheckedChanged
        If sender.Checked Then
            cmdBrowse.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Typing a pattern selects substitute mode, which in turn shows the pattern controls; clearing
    ''' the text does not switch back to append.
    ''' </summary>
    Private Sub txtReplacementPattern_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtReplacementPattern.TextChanged
        If txtReplacementPattern.Text <> "" Then
            optParamSubstitute.Checked = True
        End If
    End Sub

    Private Sub optParamAppend_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optParamAppend.CheckedChanged
        ' Choosing append clears the pattern. The TextChanged handler then sees empty text and
        ' leaves substitute unchecked, so the two handlers do not keep triggering each other.
        If sender.checked Then
            txtReplacementPattern.Text = ""
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Every branch reloads the grammar that is currently loaded; the first two pass the same
        ' literal name that matched.
        If Mouse.sCurrentlyLoadedGrammar = "\en_CLICK_mute.XML" Then
            Mouse.LoadDifferentGrammar("\en_CLICK_mute.XML")
        ElseIf Mouse.sCurrentlyLoadedGrammar = "\en_CLICK.XML" Then 
            Mouse.LoadDifferentGrammar("\en_CLICK.XML")
        Else
            Mouse.LoadDifferentGrammar(Mouse.sCurrentlyLoadedGrammar)
        End If

        Me.Cursor = Cursors.Default
        ' The success message shows for 3 seconds, and then the form closes.
        callTimedDialog("API Created", "The API has been created.", 3000, False)
        Me.Close()
    End Sub

End Class
