' Manages the speech commands of the API profile selected in Mouse.lboxApis, keeping each command
' in two XML files under dataFilesAPI: the file named by the profile's cpc field holds c elements
' with the command's settings, and the file named by its cpg field holds matching P phrases for
' the grammar. On load the form reads the profile's settings from api.xml and fills lstViewAPI.
' Save and Delete rewrite both files in step, then rebuild the list through refreshApiCommandList
' and getAPICommandsForListbox. If Mouse currently has that grammar loaded, they also ask it to
' reload. Every handler indexes lAPIS with Mouse.lboxApis.SelectedIndex, so an API must stay
' selected in Mouse while this form is open.
Option Strict Off
Option Explicit On
Imports System.Xml
Friend Class frmAPIListCommands
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' This is True between New Speech Command and a successful Save or a command chosen from the
	''' list. While it is set, Save creates new c and P elements instead of editing the focused one.
	''' </summary>
	Private bNewCommand As Boolean
    ''' <summary>
    ''' sRun, sMode, sValue, sParam and sPattern are copied from the profile's api element in the
    ''' Load handler. sRun chooses the option button in btnUseDefault_Click, and the others only
    ''' build the lblInfo text.
    ''' </summary>
    Private sRun As String
    Private sMode As String
    Private sValue As String
    Private sParam As String
    Private sPattern As String
    ''' <summary>
    ''' This is the profile's default-application attribute, restored into txtProgram by New and by
    ''' Use Default.
    ''' </summary>
    Private sProgramTriggered As String

	''' <summary>
	''' Removes the focused command from both XML files, matching on the element's inner text, which
	''' holds the spoken phrase. If the file has only one element left, the whole file is deleted
	''' instead. Afterwards the lists and the loaded grammar are refreshed.
	''' </summary>
	Private Sub btnDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnDelete.Click
		
        Dim xDocSet As New XmlDocument
        Dim xNode As XmlNode
        Dim xList As XmlNodeList
        Dim strDialogTitle As String
        Dim strDialogBody As String
        Dim sngVolume As Short
        Dim blnWait As Boolean
        Try
            ' Setting XmlResolver to Nothing stops Load from fetching any external resources the
            ' file refers to.
            xDocSet.XmlResolver = Nothing
            If lstViewAPI.Items.Count > 0 Then
                If lstViewAPI.FocusedItem Is Nothing Then
                    strDialogTitle = "Command Not Selected"
                    strDialogBody = "You must first select a command before you can delete anything"
                    sngVolume = 5000 'wait 5 seconds
                    blnWait = True
                    callTimedDialog(strDialogTitle, strDialogBody, sngVolume, blnWait)
                    Return
                End If
                ' The focused text is compared with the profile's quitCommand, and the quit
                ' command is refused here so the profile always keeps a way out.
                If lstViewAPI.FocusedItem.Text = lAPIS(Mouse.lboxApis.SelectedIndex).quitCommand Then
                    strDialogBody = "Cannot Delete"
                    strDialogTitle = "You cannot delete the 'Quit Command'"
                    sngVolume = 5000 'wait 5 seconds
                    blnWait = True
                    callTimedDialog(strDialogBody, strDialogTitle, sngVolume, blnWait)
                    Return
                End If
                xDocSet.Load(dataFilesAPI & "\" & lAPIS(Mouse.lboxApis.SelectedIndex).cpc)
                ' When the file has more than one c element, only the first one whose text equals
                ' the focused item is removed and the file is saved. With a single element, the
                ' file is deleted without comparing its text.
                xList = xDocSet.GetElementsByTagName("c")
                'if more than one command, remove the node, then save
                If xList.Count > 1 Then
                    For Each xNode In xList
                        If xNode.InnerText.ToString = lstViewAPI.FocusedItem.Text Then
                            xNode.ParentNode.RemoveChild(xNode)
                            Exit For
                        End If
                    Next
                    'save the changes
                    xDocSet.Save(dataFilesAPI & "\" & lAPIS(Mouse.lboxApis.SelectedIndex).cpc)
                Else
                    'last command, so delete the file
                    Kill(dataFilesAPI & "\" & lAPIS(Mouse.lboxApis.SelectedIndex).cpc)
                End If
            
                'Same process for the grammar file:

                xDocSet.Load(dataFilesAPI & "\" & lAPIS(Mouse.lboxApis.SelectedIndex).cpg)
                ' The grammar file is handled the same way with its P elements, so the phrase
                ' disappears from both files in the same step.
                xList = xDocSet.GetElementsByTagName("P")
		    'if more than one command, remove the node, then save
                If xList.Count > 1 Then
                    For Each xNode In xList
                        If xNode.InnerText.ToString = lstViewAPI.FocusedItem.Text Then
                            xNode.ParentNode.RemoveChild(xNode)
                            Exit For
                        End If
                    Next
				    'save the changes
                    xDocSet.Save(dataFilesAPI & "\" & lAPIS(Mouse.lboxApis.SelectedIndex).cpg)
                Else
                    'last command, so delete the file
                    Kill(dataFilesAPI & "\" & lAPIS(Mouse.lboxApis.SelectedIndex).cpg)
                End If
                ' The edit fields are cleared, and both list-building routines reread the files
                ' that were just written.
                txtDescription.Text = ""
                txtParam.Text = ""
                txtVoiceCommand.Text = ""
                refreshApiCommandList()
                getAPICommandsForListbox()
                strDialogBody = "Speech Command Deleted"
                strDialogTitle = "The API speech command has been deleted"
                sngVolume = 5000 'wait 5 seconds
                blnWait = True
                callTimedDialog(strDialogBody, strDialogTitle, sngVolume, blnWait)
                pctMessage.Visible = False
                pctNew.Visible = False
                pctDefault.Visible = True
            Else
                strDialogBody = "Cannot delete speech command"
                strDialogTitle = "There are no speech commands in this api to delete"
                sngVolume = 4000 'wait 4 seconds
                blnWait = True
                callTimedDialog(strDialogBody, strDialogTitle, sngVolume, blnWait)
            End If
            
            xDocSet = Nothing
            ' DoEvents lets the dialog and the list repaint before the grammar is reloaded.
            System.Windows.Forms.Application.DoEvents()
            If bUsingAPI Then
                ' The grammar is reloaded only when Mouse has this exact cpg path loaded, so the
                ' recogniser stops hearing the deleted phrase.
                If Mouse.sCurrentlyLoadedGrammar = dataFilesAPI & "\" & lAPIS(Mouse.lboxApis.SelectedIndex).cpg Then
                    Mouse.LoadAPIGrammar(lAPIS(Mouse.lboxApis.SelectedIndex).cpg)
                End If
            End If

        Catch excep As System.Exception
            ' The short code in the message identifies this handler in the error report.
            RuntimeError("daltavo Error", excep.Message & vbCrLf & "fAPIBD" & vbCrLf & "err", "", "", excep.StackTrace, "", False)
        End Try
		
	End Sub
	
	''' <summary>
	''' Starts a blank command: bNewCommand makes the next Save append new c and P elements instead
	''' of editing the focused ones.
	''' </summary>
	Private Sub btnNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnNew.Click
        Try
            bNewCommand = True
            pctNew.Visible = True
            pctMessage.Visible = False
            pctDefault.Visible = False
            ' Delete stays disabled while a new command is being written. A list click or a
            ' successful Save enables it again.
            btnDelete.Enabled = False

            txtDescription.Text = ""
            txtVoiceCommand.Text = ""
            txtParam.Text = ""
            pctNew.Enabled = True
            txtVoiceCommand.Focus()
            lstViewAPI.FullRowSelect = True
            lstViewAPI.HideSelection = False
            ' The program field is pre-filled with the profile's default application, taken from
            ' api.xml during Load.
            txtProgram.Text = sProgramTriggered
        Catch excep As System.Exception
            RuntimeError("daltavo Error", excep.Message & vbCrLf & "fAPILCN_C" & vbCrLf & "err", "", "", excep.StackTrace, "", False)
        End Try
    End Sub
	
	''' <summary>
	''' Validates the form, then writes the command into the cpc file and the phrase into the cpg
	''' file. Either file is created from scratch if it is missing. Finally it refreshes the list,
	''' selects the first item, reloads the grammar if it is active, and clears bNewCommand.
	''' </summary>
	Private Sub btnSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSave.Click


        ' Errors jump to the err label. The temp variable records the last stage reached, so the
        ' report shows how far the save got.
        On Error GoTo err
        Dim xDocSet As XmlDocument
        Dim xList As XmlNodeList
        Dim xNode As XmlNode
        Dim xSet As XmlElement
        Dim xCommand As XmlElement
        Dim temp As String
        Dim blank As Boolean
        Dim blankProgram As Boolean
        Dim strFoundProgram As String
        Dim strDialogTitle As String
        Dim strDialogBody As String
        Dim sngVolume As Short
        Dim blnWait As Boolean

        Dim cleanString As String
        Dim test As Object
        ' The whitespace-stripped phrase is the text stored in both files and used later to match
        ' elements. The parameter is required as well, and if either one is empty the save is
        ' refused.
        cleanString = stripVCWhiteSpace(txtVoiceCommand.Text)
        If cleanString = "" Then
            blank = True
        End If
        If txtParam.Text = "" Then
            blank = True
        End If
        If txtProgram.Text = "" Then
            blankProgram = True
        End If
        ' An empty program is reported before the missing phrase or parameter, so the user sees
        ' one message at a time.
        If blankProgram Then
            strDialogTitle = "Missing Information"
            strDialogBody = "You must select a program that the api command will trigger before saving an API command"
            sngVolume = 5000 'wait 5 seconds
            blnWait = True
            callTimedDialog(strDialogTitle, strDialogBody, sngVolume, blnWait)
            Exit Sub
        End If
        If blank Then
            strDialogBody = "Missing Information"
            strDialogTitle = "You must enter the Speech and the Parameter before saving an API command"
            sngVolume = 5000 'wait 5 seconds
            blnWait = True
            callTimedDialog(strDialogBody, strDialogTitle, sngVolume, blnWait)
            Exit Sub
        End If
        'Test to see if APIs that require a pattern to be embedded in the program path or URL actually include the pattern
        If (lAPIS(Mouse.lboxApis.SelectedIndex).param = "1") And (InStr(txtProgram.Text, lAPIS(Mouse.lboxApis.SelectedIndex).pattern) = 0) Then
            strDialogBody = "Improper Setup"
            strDialogTitle = "You must include the dummy string '&" & lAPIS(Mouse.lboxApis.SelectedIndex).pattern & "' in the path or url for this command"
            sngVolume = 5000 'wait 5 seconds
            blnWait = False
            callTimedDialog(strDialogBody, strDialogTitle, sngVolume, blnWait)
            Exit Sub
        End If
        'test make sure user didn't put spaces in URL
        If Microsoft.VisualBasic.Left(txtProgram.Text, 7) = "http://" And txtProgram.Text.IndexOf(" ") > -1 Then
            strDialogBody = "Bad URL"
            strDialogTitle = "Spaces are not allowed in a URL"
            sngVolume = 5000 'wait 5 seconds
            blnWait = False
            callTimedDialog(strDialogBody, strDialogTitle, sngVolume, blnWait)
            Exit Sub
        End If

        ' Once test holds "test", the handler reports error 5 raised anywhere later in this sub as
        ' a bad program path.
        test = "test"
        strFoundProgram = txtProgram.Text
        ' Only program-type profiles (run 0) get file checks. The parser returns True for an
        ' illegal path, and the path it leaves in strFoundProgram is what findFile then looks for.
        If lAPIS(Mouse.lboxApis.SelectedIndex).run = 0 Then '0 = needs program path, 1 = needs a URL
            strFoundProgram = ""
            blank = MoreUtilities.parseFileNameForIllegalPath(txtProgram.Text, strFoundProgram)
            'Test if the path contains a bad file name
            If blank = True Then
                strDialogBody = "Bad File Path"
                strDialogTitle = "Please change the default file path you entered, the path is bad, and there is an illegal character after the file extension"
                sngVolume = 5000 'wait 5 seconds
                blnWait = False
                callTimedDialog(strDialogBody, strDialogTitle, sngVolume, blnWait)
                Exit Sub
            Else
                'the filepath is good.. 
                If findFile(strFoundProgram) = False Then
                    strDialogTitle = "Bad File Path"
                    strDialogBody = "daltavo could not find the file you entered."
                    sngVolume = 5000 'wait 5 seconds
                    blnWait = False
                    callTimedDialog(strDialogTitle, strDialogBody, sngVolume, blnWait)
                    Exit Sub
                End If
            End If
        End If
        temp = "a1"
        xDocSet = New XmlDocument
        xDocSet.XmlResolver = Nothing
        ' If the cpc file does not exist yet, a new document is built with a cset root, and the
        ' duplicate check is skipped because there is nothing to collide with.
        If findFile(dataFilesAPI & "\" & lAPIS(Mouse.lboxApis.SelectedIndex).cpc) = False Then
            temp = "a2"
            xSet = xDocSet.CreateElement("cset")
            xDocSet.AppendChild(xSet)
        Else
            temp = "a3"
            xDocSet.Load(dataFilesAPI & "\" & lAPIS(Mouse.lboxApis.SelectedIndex).cpc)
            temp = "a4"
            ' When isDuplicateApiCommand returns True, the sub leaves before either file is
            ' written. An edit that keeps its phrase is not checked against itself.
            If (bNewCommand OrElse cleanString <> lstViewAPI.FocusedItem.Text) AndAlso isDuplicateApiCommand(xDocSet, (cleanString)) = True Then Exit Sub
            temp = "a5"
            xList = xDocSet.GetElementsByTagName("cset")
            ' Existing commands are children of the first cset element in the loaded file.
            xSet = xList(0)
        End If
        ' An edit looks for the cset child whose text equals the focused list item. If none
        ' matches, xCommand stays Nothing, and the SetAttribute below fails and is reported at
        ' stage a6.
        If bNewCommand Then
            xCommand = xDocSet.CreateElement("c")
        Else
            For Each xNode In xSet.ChildNodes
                If xNode.InnerText.ToString = lstViewAPI.FocusedItem.Text Then
                    xCommand = xNode
                    Exit For
                End If
            Next
        End If
        temp = "a6"
        ' The attributes come straight from the form fields. Setting InnerText afterwards makes
        ' the phrase the element's only text, which is what the list, Delete and later edits match
        ' on.
        xCommand.SetAttribute("uparam", txtUrlParam.Text)
        xCommand.SetAttribute("program", txtProgram.Text)
        xCommand.SetAttribute("param", txtParam.Text)
        xCommand.SetAttribute("d", txtDescription.Text)
        xCommand.SetAttribute("num-params", cboAdditionalParameters.Text)
        xCommand.InnerText = cleanString
        ' Only a new element is appended, because an edited element is already in the tree.
        If bNewCommand Then
            xSet.AppendChild(xCommand)
        End If
        ' The cpc file is saved before the grammar file is opened. An error in the grammar step
        ' therefore leaves this change saved without its P element.
        xDocSet.Save(dataFilesAPI & "\" & lAPIS(Mouse.lboxApis.SelectedIndex).cpc)

        temp = "a7"
        xDocSet = New XmlDocument
        xDocSet.XmlResolver = Nothing
        ' A missing grammar file is built as Grammar, then RULE, then L. xSet walks down to RULE
        ' and then to L through ChildNodes(0), which works because each level has just been given
        ' exactly one child.
        If findFile(dataFilesAPI & "\" & lAPIS(Mouse.lboxApis.SelectedIndex).cpg) = False Then
            temp = "a8"
            'build 
            xSet = xDocSet.CreateElement("Grammar")
            xSet.SetAttribute("LANGID", "809;409")
            xDocSet.AppendChild(xSet)
            xCommand = xDocSet.CreateElement("RULE")
            xCommand.SetAttribute("NAME", "x1")
            xCommand.SetAttribute("TOPLEVEL", "ACTIVE")
            xSet.AppendChild(xCommand)
            xSet = xSet.ChildNodes(0)
            xCommand = xDocSet.CreateElement("L")
            xSet.AppendChild(xCommand)
            xSet = xSet.ChildNodes(0) 'step into the second level element
        Else
            'append
            temp = "a9"
            xDocSet.Load(dataFilesAPI & "\" & lAPIS(Mouse.lboxApis.SelectedIndex).cpg)
            temp = "a10"
            ' In an existing grammar file, phrases live under the first L element.
            xList = xDocSet.GetElementsByTagName("L")
            xSet = xList(0)
        End If
        If bNewCommand Then
            xCommand = xDocSet.CreateElement("P")
        Else
            ' The P to edit is found by the old phrase, the focused item's text, just as the c
            ' element was.
            For Each xNode In xSet.ChildNodes
                If xNode.InnerText.ToString = lstViewAPI.FocusedItem.Text Then
                    xCommand = xNode
                    Exit For
                End If
            Next
        End If
        temp = "a11"
        xCommand.InnerText = cleanString
        If bNewCommand Then
            xSet.AppendChild(xCommand)
        End If
        xDocSet.Save(dataFilesAPI & "\" & lAPIS(Mouse.lboxApis.SelectedIndex).cpg)
        temp = "a12"
        ' Both lists are rebuilt from the saved files before bNewCommand is cleared, so the next
        ' Save edits instead of appending.
        refreshApiCommandList()
        getAPICommandsForListbox()
        temp = "a13"
        bNewCommand = False
        strDialogTitle = "Command Saved"
        strDialogBody = "The API command has been saved."
        sngVolume = 5000 'wait 5 seconds
        blnWait = True
        callTimedDialog(strDialogTitle, strDialogBody, sngVolume, blnWait)
        ' Selecting item 0 and calling the click handler refills the fields from the first
        ' command. displayDefaultPanel then hides the edit panel that the click handler showed.
        If lstViewAPI.Items.Count > 0 Then
            lstViewAPI.Items(0).Selected = True
            lstViewAPI_Click(lstViewAPI, New System.EventArgs())
        End If
        btnDelete.Enabled = True
        displayDefaultPanel()
        temp = "a14"
        xDocSet = Nothing
        System.Windows.Forms.Application.DoEvents()
        ' The active grammar is reloaded only if it is this profile's cpg path, so a new or
        ' renamed phrase becomes speakable at once.
        If bUsingAPI Then
            If Mouse.sCurrentlyLoadedGrammar = dataFilesAPI & "\" & lAPIS(Mouse.lboxApis.SelectedIndex).cpg Then
                Mouse.LoadAPIGrammar(lAPIS(Mouse.lboxApis.SelectedIndex).cpg)
            End If
        End If
        Exit Sub
err:
        ' Error 5 is turned into a bad-path message only after the validation stage has set test.
        If test = "test" And Err.Number = 5 Then
            strDialogTitle = "Bad Program Path"
            strDialogBody = "Please change the default file path you entered, the path is bad and daltavo could not verify that the program exists."
            sngVolume = 5000 'wait 5 seconds
            blnWait = False
            callTimedDialog(strDialogTitle, strDialogBody, sngVolume, blnWait)
            Exit Sub
        End If
        ' For error 55, file number 1 is closed and Resume retries the statement that failed.
        If Err.Number = 55 Then
            FileClose(1)
            Resume
        End If
        ' Any other error is reported with the stage marker held in temp.
        RuntimeError("daltavo Error", Err.Number & ": " & Err.Description & vbCrLf & "fAPIBS" & vbCrLf & temp, "", "", "", "", False)
        Exit Sub
        Resume Next
    End Sub
	
	
	Private Sub btnUseDefault_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnUseDefault.Click

        ' Only "1" and "0" change the option buttons; any other sRun value leaves them as they
        ' are.
        If sRun = "1" Then
            optProgram.Checked = False
            optWebsite.Checked = True
        ElseIf sRun = "0" Then
            optProgram.Checked = True
            optWebsite.Checked = False
        End If
        txtProgram.Text = sProgramTriggered
	End Sub
	
	''' <summary>
	''' Lets the user pick an executable, starting in strProgramFilesDir, and puts the chosen path
	''' into txtProgram.
	''' </summary>
	Private Sub cmdBrowse_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBrowse.Click
		CommonDialog1Open.Title = "Find and select the program that the custom command will open" 'Name the Windows
		CommonDialog1Open.InitialDirectory = strProgramFilesDir 'At startup set the folder the Windows
		If CommonDialog1Open.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            txtProgram.Text = CommonDialog1Open.FileName
        End If
	End Sub
	
	''' <summary>
	''' Fills the parameter-count choices, loads the command list, finds the selected profile in
	''' api.xml by a case-insensitive name match, and keeps its settings in the form's fields. It
	''' then describes the profile's behaviour in lblInfo.
	''' </summary>
	Private Sub frmApiCommands_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        On Error GoTo err
        Dim lastCommand As String = ""
        Dim xDocSet As New XmlDocument
        Dim xList As XmlNodeList
        Dim xNode As XmlNode
        Dim xSet As XmlElement
        Dim strCPC As String = ""
        Dim strQuitCommand As String
        Dim strStartCommand As String
        Dim strInfo As String

        strStartCommand = ""
        strQuitCommand = ""
        strInfo = ""
        cboAdditionalParameters.Items.Add("1")
        cboAdditionalParameters.Items.Add("2")
        cboAdditionalParameters.Items.Add("3")
        cboAdditionalParameters.Items.Add("4")
        cboAdditionalParameters.Items.Add("5")
        ' The count defaults to 1, and Save writes whatever the combo shows into the num-params
        ' attribute.
        cboAdditionalParameters.Text = "1"
        bNewCommand = False
        lastCommand = "a"
        ' The list is loaded before api.xml is read, because getAPICommandsForListbox reads
        ' api.xml itself.
        getAPICommandsForListbox()
        lastCommand = "a2"

        xDocSet.XmlResolver = Nothing
        xDocSet.Load(dataFilesAPI & "\api.xml")

        lastCommand = "a3"
        xList = xDocSet.GetElementsByTagName("api")
        ' Only the first api element whose name matches is used, and Exit For stops the search
        ' there. If none matches, strCPC and the setting fields stay empty.
        For Each xNode In xList
            lastCommand = "a4"
            xSet = xNode
            If LCase(xSet.GetAttribute("name").ToString) = LCase(Mouse.lboxApis.Text) Then
                lastCommand = "a5"
                Me.Text = "Details for API " & Chr(34) & Mouse.lboxApis.Text & Chr(34)
                Label4.Text = Mouse.lboxApis.Text & " Speech Commands"

                xSet = xNode
                sProgramTriggered = xSet.GetAttribute("default-application").ToString
                txtProgram.Text = sProgramTriggered
                strCPC = xSet.GetAttribute("cpc").ToString
                sRun = xSet.GetAttribute("run").ToString
                sMode = xSet.GetAttribute("mode").ToString
                sParam = xSet.GetAttribute("param").ToString
                sValue = xSet.GetAttribute("value").ToString
                sPattern = xSet.GetAttribute("pattern").ToString
                strStartCommand = xSet.GetAttribute("voice-command").ToString
                strQuitCommand = xSet.GetAttribute("quit-command").ToString
                Exit For
            End If
        Next
        ' When an item is selected in Mouse.lstViewAPI, the edit panel opens straight away.
        ' Otherwise the default help panel is shown.
        If Mouse.lstViewAPI.SelectedItems.Count > 0 Then
            lastCommand = "a6"
            loadApiCommands(strCPC)
            pctDefault.Visible = False
            pctNew.Visible = True
            pctMessage.Visible = False
        Else
            lastCommand = "a7"
            displayDefaultPanel()
        End If
        lastCommand = "a8"
        xDocSet = Nothing

        ' Each Select adds a line only for "0" or "1", so any other value adds nothing.
        Select Case sRun
            Case "0"
                strInfo = "This API triggers a program" & vbCrLf
            Case "1"
                strInfo = "This API triggers a website" & vbCrLf
        End Select

        ' The prefix is added in front of the run line, giving for run "1": By Default this API
        ' will trigger: This API triggers a website.
        strInfo = "By Default this API will trigger: " & strInfo
        Select Case sValue
            Case "0"
                strInfo = strInfo & "The API passes in a pre-set value for each command" & vbCrLf
            Case "1"
                strInfo = strInfo & "The API passes in a dictated value" & vbCrLf
        End Select

        Select Case sMode
            Case "0"
                strInfo = strInfo & "You call the API and then daltavo continues to listen for further API commands" & vbCrLf
            Case "1"
                strInfo = strInfo & "You call the API and then daltavo listens for one API command" & vbCrLf
        End Select

        Select Case sParam
            Case "0"
                strInfo = strInfo & "The value for the API command is appended to the end of the program path or website URL"
            Case "1"
                strInfo = strInfo & "The value for the API command replaces the pattern " & "'" & sPattern & "'" & " embedded in the program path or website URL"
        End Select

        lastCommand = "a10"
        lblInfo.Text = strInfo

        lblStartCommand.Text = UCase(strStartCommand) & " starts this API profile"
        ' The quit label is filled only when the profile names a quit command, and otherwise it
        ' keeps its designer text.
        If strQuitCommand <> "" Then
            lblQuitCommand.Text = UCase(strQuitCommand) & " exits this API profile"
        End If

        lastCommand = "a11"
        Exit Sub
err:
        ' For error 55, file number 1 is closed and the failed statement is retried. Any other
        ' error is reported with the stage in lastCommand.
        If Err.Number = 55 Then
            FileClose(1)
            Resume
        End If
        RuntimeError("daltavo Error", Err.Number & ": " & Err.Description & vbCrLf & "fAPIBL" & vbCrLf & lastCommand, "", "", "", "", False)
        Exit Sub
        Resume Next
    End Sub
	
	''' <summary>
	''' Finds the cpc file name of the API selected in Mouse.lboxApis and has
	''' loadApiCommandsIntoListBox fill lstViewAPI from it. It also resets txtProgram to the
	''' profile's default application.
	''' </summary>
	Private Sub getAPICommandsForListbox()
        Dim lSearchList As System.Windows.Forms.ListBox
        Dim strCPC As String = ""
        Dim lastCommand As String
        Dim xDocSet As New XmlDocument
        Dim xList As XmlNodeList
        Dim xNode As XmlNode
        Dim xSet As XmlElement
        On Error GoTo err
        lastCommand = ""
        lastCommand = "a1"
        lSearchList = Mouse.lboxApis

        xDocSet.XmlResolver = Nothing
        xDocSet.Load(dataFilesAPI & "\api.xml")

        lastCommand = "a2"
        xList = xDocSet.GetElementsByTagName("api")
        For Each xNode In xList
            lastCommand = "a3"
            xSet = xNode
            ' The names are compared in lower case, so case differences between api.xml and the
            ' list box do not matter.
            If LCase(xSet.GetAttribute("name").ToString) = LCase(lSearchList.Text) Then
                lastCommand = "a3"
                xSet = xNode
                txtProgram.Text = xSet.GetAttribute("default-application").ToString
                strCPC = xSet.GetAttribute("cpc").ToString
                Exit For
            End If
        Next
        lastCommand = "a4"
        ' If no profile matched, an empty strCPC is passed on.
        loadApiCommandsIntoListBox(strCPC, lstViewAPI)
        lastCommand = "a5"
        xDocSet = Nothing
        Exit Sub
err:
        If Err.Number = 55 Then
            FileClose(1)
            Resume
        End If
        RuntimeError("daltavo Error", Err.Number & ": " & Err.Description & vbCrLf & "fAPICFLB" & vbCrLf & lastCommand, "", "", "", "", False)
        Exit Sub
        Resume Next
    End Sub
	
	''' <summary>
	''' Follows the same lookup as getAPICommandsForListbox but hands the cpc name to
	''' loadApiCommands. Save and Delete call both, this one first.
	''' </summary>
	Private Sub refreshApiCommandList()
        Dim lSearchList As System.Windows.Forms.ListBox
        Dim strCPC As String = ""
        Dim lastCommand As String
        Dim xDocSet As New XmlDocument
        Dim xList As XmlNodeList
        Dim xNode As XmlNode
        Dim xSet As XmlElement
        On Error GoTo err
        lastCommand = ""
        lastCommand = "a1"
        lSearchList = Mouse.lboxApis

        xDocSet.XmlResolver = Nothing
        xDocSet.Load(dataFilesAPI & "\api.xml")

        lastCommand = "a2"
        xList = xDocSet.GetElementsByTagName("api")
        For Each xNode In xList
            lastCommand = "a3"
            xSet = xNode
            If LCase(xSet.GetAttribute("name").ToString) = LCase(lSearchList.Text) Then
                lastCommand = "a3"
                xSet = xNode
                txtProgram.Text = xSet.GetAttribute("default-application").ToString
                strCPC = xSet.GetAttribute("cpc").ToString
                Exit For
            End If
        Next
        lastCommand = "a4"
        loadApiCommands(strCPC)
        lastCommand = "a5"
        xDocSet = Nothing
        Exit Sub
err:
        If Err.Number = 55 Then
            FileClose(1)
            Resume
        End If
        RuntimeError("daltavo Error", Err.Number & ": " & Err.Description & vbCrLf & "fAPIrAPICL" & vbCrLf & lastCommand, "", "", "", "", False)
        Exit Sub
        Resume Next
    End Sub
	
	''' <summary>
	''' Clears the new-command state and has Mouse rebuild its own command list, so edits made here
	''' show there.
	''' </summary>
	Private Sub frmApiCommands_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) _
        Handles Me.FormClosed

		bNewCommand = False
		Mouse.getAPICommandsForListbox()
	End Sub
	
	''' <summary>
	''' Copies the selected command's stored fields into the edit controls. lAPICommandsInListBox is
	''' read at the list position, so it must stay in the same order as lstViewAPI.
	''' </summary>
	Private Sub lstViewAPI_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstViewAPI.Click

        Dim position As Integer
        ' Choosing a command ends a new command that Save refused.
        bNewCommand = False
        position = lstViewAPI.SelectedItems(0).Index
        txtDescription.Text = lAPICommandsInListBox(position).description
        txtParam.Text = lAPICommandsInListBox(position).param
        txtProgram.Text = lAPICommandsInListBox(position).programPathFile 'ProgramPath
        txtUrlParam.Text = lAPICommandsInListBox(position).urlParameter
        txtVoiceCommand.Text = lAPICommandsInListBox(position).voiceCommand

        pctNew.Visible = True
        ' A command whose description is exactly "quit command" shows a read-only message panel
        ' instead of the edit panel.
        If lAPICommandsInListBox(position).description = "quit command" Then
            lblMessageTitle.Text = "Quit Command"
            lblMessage.Text = UCase(txtVoiceCommand.Text) & " exits the API"
            pctNew.Visible = False
            pctMessage.Visible = True
            pctDefault.Visible = False
        Else
            pctNew.Visible = True
            pctMessage.Visible = False
            pctDefault.Visible = False
        End If
        btnDelete.Enabled = True
    End Sub
	
	Private Sub optProgram_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optProgram.CheckedChanged
        ' eventSender is read late-bound, which Option Strict Off allows. Browse is shown only
        ' when a program is the target.
        If eventSender.Checked Then
            'we can set a program
            cmdBrowse.Visible = True
        End If
	End Sub
	
	Private Sub optWebsite_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optWebsite.CheckedChanged
        If eventSender.Checked Then
            'a website is set here (for api triggers)
            cmdBrowse.Visible = False
            txtProgram.Text = "http://"
        End If
    End Sub
	
	''' <summary>
	''' Prints the selected profile through printApiProfile, passing its start and quit commands. It
	''' refuses when the profile has no commands or no API is selected in Mouse.
	''' </summary>
	Private Sub btnPrintAPI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintAPI.Click
        On Error GoTo err
        Dim temp As String = ""
        Dim strDialogTitle As String
        Dim strDialogBody As String
        Dim sngVolume As Short
        Dim blnWait As Boolean

        If lstViewAPI.Items.Count = 0 Then
            strDialogTitle = "Cannot Print an API Profile"
            strDialogBody = "You must create API speech commands for this profile first"
            sngVolume = 5000 'wait 5 seconds
            blnWait = True
            callTimedDialog(strDialogTitle, strDialogBody, sngVolume, blnWait)
            Exit Sub
        End If

        If Mouse.lboxApis.SelectedItems.Count = 0 Then
            strDialogBody = "Cannot Print an API Profile"
            strDialogTitle = "You must select an API Profile from the list first"
            sngVolume = 5000 'wait 5 seconds
            blnWait = True
            callTimedDialog(strDialogBody, strDialogTitle, sngVolume, blnWait)
            Exit Sub
        End If

        temp = "a1"
        printApiProfile(lAPIS(Mouse.lboxApis.SelectedIndex), lAPIS(Mouse.lboxApis.SelectedIndex).voiceCommand, lAPIS(Mouse.lboxApis.SelectedIndex).quitCommand)
        temp = "a2"
        Exit Sub
err:
        ' For error 55, file number 1 is closed and the call is retried. Other errors are reported
        ' with stage temp.
        If Err.Number = 55 Then
            FileClose(1)
            Resume
        End If
        RuntimeError("daltavo Error", Err.Number & ": " & Err.Description & vbCrLf & "fAPIBPAPI" & vbCrLf & temp, "", "", "", "", False)
        Exit Sub
        Resume Next
    End Sub

    ''' <summary>
    ''' Opens the API tab topic of the compiled help file in the application directory, owned by
    ''' this form's window handle.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim ret As Integer
        Dim strHelpTopic As String
        Dim intHwnd As Integer
        intHwnd = Me.Handle.ToInt32
        strHelpTopic = My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/tab_api.html"
        ret = HtmlHelp(intHwnd, strHelpTopic, 0, 0)
    End Sub

    ''' <summary>
    ''' Shows the default help panel and hides the other two, so only one of the three panels is
    ''' visible at a time.
    ''' </summary>
    Private Sub displayDefaultPanel()
        pctMessage.Visible = False
        pctNew.Visible = False
        pctDefault.Visible = True
    End Sub
End Class
