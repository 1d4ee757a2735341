' Handles the macro side of the gaming profile commands form: saving a typed macro as a timed key
' string, starting a new command, deleting a command, and filling the form on load. Each profile
' keeps two XML files under dataFilesLoc, named from the profile at ProfileIndex: a command file
' holding a cset of c elements and a grammar file holding an L element of p phrases. Every edit
' loads the whole file, changes it and saves it again. Commands are matched by element inner text
' against the focused row of lstViewGaming, so replacing or deleting one depends on that row being
' focused. After each write the profile is reloaded into this form's list and Mouse's list, and
' the speech grammar is reloaded when it is the active one.
Option Strict Off
Option Explicit On
Imports Newtonsoft.Json
Imports System.Xml
Imports cKS
Imports System.IO
Partial Friend Class frmGamingProfileCommands
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Saves the macro editor's input as one command: validates it, rejects a duplicate phrase or
    ''' removes the entry being edited, appends the phrase to the grammar file, builds the timed key
    ''' string and appends it to the command file, then refreshes the lists and the grammar.
    ''' </summary>
    Private Sub btnSaveMacro_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSaveMacro.Click
        Try

            ' The cleaned phrase is used for the duplicate check, as the grammar phrase, and as
            ' the inner text and d attribute of the new command element.
            Dim voiceCommand As String = stripVCWhiteSpace(txtVoiceCommand.Text)
            Dim sCommand As String = ""
            Dim cCommand As String = ""
            Dim sCommandWord As String = ""
            Dim cCommandWord As String = ""
            Dim sCommandDescription As String = ""
            Dim cSuffix As String = ""
            Dim tempSuffix As String = ""
            Dim durationInterval As String = ""
            Dim durationInterval2 As String = ""
            Dim i As Short


            'validate the data
            If Me.validateSaveCommand("macro") = False Then

                Exit Sub

            Else

                ' bNewCommand is set by btnNew_Click, so only a new command is checked for
                ' duplicates; an edited one instead replaces its old entries.
                If bNewCommand = True Then 'Avoid duplicate commands

                    If isDuplicateCommand(voiceCommand) = True Then

                        Dim AppTitle As String = "Duplicate Speech Command"
                        Dim BodyText As String = "This speech command already exists.  Please pick a different phrase."
                        Dim TimeOut As Short = 5000
                        Dim bShowCancel As Boolean = True
                        callTimedDialog(AppTitle, BodyText, TimeOut, bShowCancel)

                        Exit Sub

                    End If

                Else  'This is an existing coommand being updated delete it before adding

                    ' Both deletions find their entry through the focused row of lstViewGaming, so
                    ' they must run before the lists are reloaded further down. Without them the
                    ' edited phrase would be written twice.
                    Call deleteCommandFromCommandFile() 'remove the intial command entry from the command file
                    Call deleteCommandFromGrammarFile() 'remove the intial command phrase from the grammar file so it will not be double entered

                End If

                'build the new command entry

                addCommandToGrammarFile(voiceCommand)

                ' Both intervals are kept as strings; an empty string means no interval was chosen
                ' and selects the fixed "1-1" steps below.
                durationInterval = gaming.getDuration((lblMacroDuration1.Text))

                durationInterval2 = gaming.getDuration((lblMacroDuration2.Text))

                ' The enciphered prefix is stored in tempSuffix and is passed to
                ' addCommandToCommandFile as its prefix argument, while cSuffix becomes the suffix
                ' argument.
                cSuffix = Me.enCipher((imgCboSuffix.Text))
                tempSuffix = Me.enCipher((imgCboPrefix.Text))
                sCommandDescription = txtMacroCommand.Text
                ' The first step always has time 0-0 and presses the enciphered prefix.
                sCommandWord = "[[0-0||" & tempSuffix

                If durationInterval2 <> "" Then

                    ' With Option Strict Off, the interval strings are converted to numbers for
                    ' the arithmetic, and the total is then concatenated as text. The closing
                    ' suffix falls one interval after the last character: for a 3-character macro
                    ' with intervals 100 and 50, the time is 3*50+100 = 250, giving "250-1||" and
                    ' the suffix.
                    cCommandWord = Len(sCommandDescription) * durationInterval2 + durationInterval & "-1||" & cSuffix & "]]"

                Else

                    ' When no second interval is chosen, the suffix step uses the fixed time 1.
                    cCommandWord = "1-1||" & cSuffix & "]]"

                End If

                ' "][" separates steps: it is placed between characters here and around the
                ' character block when the total string is built.
                sCommand = "]["

                ' Each character of the macro text becomes one step. If the text is empty the loop
                ' does not run, and the total string gets an empty step between its two
                ' separators.
                For i = 0 To Len(sCommandDescription) - 1

                    If cCommand <> "" Then

                        cCommand = cCommand & sCommand

                    End If

                    ' The first character is timed at the first interval alone. It falls back to
                    ' time 1 if no first interval was chosen, even when a second interval exists.
                    If i = 0 And durationInterval <> "" Then

                        cCommand = cCommand & durationInterval & "-1||" & Mid(sCommandDescription, i + 1, 1)

                    ElseIf i <> 0 And durationInterval2 <> "" Then

                        ' Character i is timed at first interval + second interval * i, so with
                        ' 100 and 50 the third character (i = 2) gets 200.
                        cCommand = cCommand & durationInterval + durationInterval2 * i & "-1||" & Mid(sCommandDescription, i + 1, 1)

                    Else

                        ' Without the matching interval each character gets the fixed time 1.
                        cCommand = cCommand & "1-1||" & Mid(sCommandDescription, i + 1, 1)

                    End If

                Next i

                ' With prefix P, text "ab", suffix S and intervals 100 and 50 this gives
                ' "[[0-0||P][100-1||a][150-1||b][200-1||S]]".
                Dim totalCommand As String = sCommandWord & sCommand & cCommand & sCommand & cCommandWord

                Call addCommandToCommandFile(totalCommand, txtDescription.Text, "macro", voiceCommand, cSuffix, tempSuffix, durationInterval, durationInterval2)

                'reload profile commands to update

                Call gaming.LoadProfile(lGameProfiles.Item(ProfileIndex).cpc, Me.lstViewGaming)
                ' Reloads both this form's list and Mouse's list, so the main window shows the
                ' saved command too.
                Call gaming.LoadProfile(lGameProfiles.Item(ProfileIndex).cpc, Mouse.lstViewGaming)

                ' Processes pending window messages, such as list repaints, before the grammar is
                ' reloaded.
                Application.DoEvents()
                'If the current grammar is the same as the one we are updating
                If Replace(Mouse.sCurrentlyLoadedGrammar, "\", "") = lGameProfiles.Item(ProfileIndex).cpg Then
                    'Reload the grammar in the mode
                    Call Mouse.LoadDifferentGrammar("\" & lGameProfiles.Item(ProfileIndex).cpg)

                End If

                Utilities.oManageTrial.addUse()

                Dim SavedTitle As String = "Voice Command Saved"
                Dim SavedBodyText As String = ""
                Dim SavedTimeOut As Short = 4000
                Dim bSavedShowCancel As Boolean = True
                callTimedDialog(SavedTitle, SavedBodyText, SavedTimeOut, bSavedShowCancel)
                hidePanels()
                ' Clearing the flag makes the next save without New treat the focused row as an
                ' edit.
                bNewCommand = False 'reset new command flag
                displayDefaultPanel()
                ' Re-enables the delete buttons that btnNew_Click disabled.
                btnDelete1.Enabled = True
                btnDelete2.Enabled = True
                btnDelete3.Enabled = True

            End If

        Catch ex As Exception

            ' The short code in the message names the method that failed; the other error handlers
            ' here follow the same pattern.
            RuntimeError("daltavo Error", ex.Message + vbCrLf + "fGPC_BSM_C" + vbCrLf + "err", , , ex.StackTrace)

        End Try

    End Sub

    Private Sub btnTroubleshootMacro_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnTroubleshootMacro.Click

        frmGamingAdvancedMacro.Show()

    End Sub

	''' <summary>
	''' Puts the form into new-command mode: it clears the phrase and description, shows the
	''' command-type choice with no type selected, and turns off deletion until the command is
	''' saved.
	''' </summary>
	Private Sub btnNew_Click() Handles btnNew.Click
        Try

            ' btnSaveMacro_Click reads this flag to run the duplicate check instead of removing
            ' the focused command.
            bNewCommand = True 'sets the save flag so we know a new command will added to the command and grammar files
            txtVoiceCommand.Enabled = True
            pctNew.Visible = True
            pctMacro.Visible = False
            pctSingleKey.Visible = False
            pctKeyCombination.Visible = False
            pctCommandType.Visible = True
            optKeyCombination.Checked = False
            optMacro.Checked = False
            optSingleKey.Checked = False
            txtDescription.Text = ""
            txtVoiceCommand.Text = ""
            txtVoiceCommand.Focus()
            optSingleKey.Enabled = True
            optKeyCombination.Enabled = True
            optMacro.Enabled = True
            lstViewGaming.FullRowSelect = True
            lstViewGaming.HideSelection = False
            pctDefault.Visible = False
            pctMessage.Visible = False
            btnDelete1.Enabled = False
            btnDelete2.Enabled = False
            btnDelete3.Enabled = False

        Catch ex As Exception

            RuntimeError("daltavo Error", ex.Message + vbCrLf + "fGPC_BN_C" + vbCrLf + "err", , , ex.StackTrace)

        End Try

	End Sub
	
	''' <summary>
	''' Deletes the focused command from the command and grammar files unless it is the profile's
	''' quit command, then reloads the lists and reselects a row near the deleted one.
	''' </summary>
	Private Sub btnDelete_Click()
        Try

            bNewCommand = False 'we are deleting a command
            Dim deleteIndex As Short
            Dim maxIndex As Short

            Dim xmlDoc As New XmlDocument
            Dim speechText As String

            If lstViewGaming.SelectedItems.Count = 0 Then

                Dim AppTitle As String = "Cannot Delete"
                Dim BodyText As String = "You must first select a command to delete"
                Dim TimeOut As Short = 5000
                Dim bShowCancel As Boolean = True
                callTimedDialog(AppTitle, BodyText, TimeOut, bShowCancel)

                Exit Sub

            End If

            ' The row count and focused index are taken before the reload so that a nearby row can
            ' be selected again afterwards.
            maxIndex = lstViewGaming.Items.Count
            deleteIndex = lstViewGaming.FocusedItem.Index 'determine which row is being deleted so we can adjust the selct condition for the updated list

            'find the command to be deleted in the array of commands and check to see if it is the quit command

            speechText = dataFilesLoc & "\" & lGameProfiles.Item(ProfileIndex).cpc

            xmlDoc.Load(speechText)
            Dim xmlNodeList As XmlNodeList
            Dim excommands As XmlElement
            Dim Command_Renamed As XmlElement
            xmlNodeList = xmlDoc.GetElementsByTagName("cset")

            ' Only the first cset element is searched; every child is cast to an element, so a
            ' non-element child would throw and land in the handler below.
            excommands = CType(xmlNodeList(0), XmlElement)

            For Each Command_Renamed In excommands.ChildNodes
                Dim xItem As XmlElement = Command_Renamed

                If xItem.InnerText = lstViewGaming.FocusedItem.Text Then

                    ' A command whose key string is exactly "[[quit]]" is protected, so a profile
                    ' always keeps a way to be turned off.
                    If xItem.GetAttribute("k") = "[[quit]]" Then

                        Dim AppTitle As String = "Command Not Deleted"
                        Dim BodyText As String = "You cannot delete the command that turns off this profile"
                        Dim TimeOut As Short = 5000
                        Dim bShowCancel As Boolean = True
                        callTimedDialog(AppTitle, BodyText, TimeOut, bShowCancel)

                        Exit Sub

                    End If

                End If

            Next Command_Renamed

            xmlNodeList = Nothing
            excommands = Nothing
            Command_Renamed = Nothing

            ' These run only after the quit check passes; both find the entry through the focused
            ' row, which is still set here.
            deleteCommandFromCommandFile() 'remove the command from the command file
            deleteCommandFromGrammarFile() 'remove the command from the grammar file

            'refresh the list of voice commands without the deleted command so the deleted command is not used by the remaining command ids

            Call gaming.LoadProfile(lGameProfiles.Item(ProfileIndex).cpc, Me.lstViewGaming)
            Call gaming.LoadProfile(lGameProfiles.Item(ProfileIndex).cpc, Mouse.lstViewGaming)

            'If the current grammar is the same as the one we are updating
            If Replace(Mouse.sCurrentlyLoadedGrammar, "\", "") = lGameProfiles.Item(ProfileIndex).cpg Then
                'Reload the grammar in the mode
                Call Mouse.LoadDifferentGrammar("\" & lGameProfiles.Item(ProfileIndex).cpg)

            End If

            pctNew.Visible = False

            lstViewGaming.FullRowSelect = True
            lstViewGaming.HideSelection = False
            ' The selection is cleared before a row is picked by index, so only one row ends up
            ' selected.
            lstViewGaming.SelectedItems.Clear()

            'if the select condition is for the last item in the list then select the new last item, else keep the select condition constant

            If lstViewGaming.Items.Count = 0 Then

                ' Deleting the only row leaves nothing to select.

            ElseIf deleteIndex = maxIndex - 1 Then

                ' The deleted row was the last one, so the new last row is selected: deleting
                ' index 4 of 5 rows selects index 3.
                lstViewGaming.Items(deleteIndex - 1).Selected = True
                lstViewGaming.Items(deleteIndex - 1).Focused = True

            Else

                ' The row after the deleted one has moved up into its index: deleting index 1 of 5
                ' rows selects the row that was at index 2.
                lstViewGaming.Items(deleteIndex).Selected = True
                lstViewGaming.Items(deleteIndex).Focused = True

            End If

            displayDefaultPanel()

            Dim DeletedTitle As String = "Speech Command Deleted"
            Dim DeletedBodyText As String = "The gaming speech command has been deleted"
            Dim DeletedTimeOut As Short = 5000
            Dim bDeletedShowCancel As Boolean = True
            callTimedDialog(DeletedTitle, DeletedBodyText, DeletedTimeOut, bDeletedShowCancel)

        Catch ex As Exception

            RuntimeError("daltavo Error", ex.Message + vbCrLf + "fGPC_BD_C" + vbCrLf + "err", , , ex.StackTrace)

        End Try

    End Sub

    ''' <summary>
    ''' Opens the gaming topic of the help file in the application folder through HtmlHelp.
    ''' </summary>
    Private Sub Command_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        Dim result As Integer
        result = HtmlHelp(Me.Handle.ToInt32, My.Application.Info.DirectoryPath & "\daltavo_r1.chm::/tab_gaming.html", 0, 0)

    End Sub

    ''' <summary>
    ''' Reads the profile selected in Mouse's list box, fills the titles and the command list, and
    ''' mirrors Mouse's focused command by selecting the same row here.
    ''' </summary>
    Private Sub frmProfileCommands_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try

            ' The form depends on a profile being selected in Mouse; with no selection the indexed
            ' lookup throws and is reported by the handler below.
            ProfileName = Mouse.lboxGamingProfiles.Items.Item(Mouse.lboxGamingProfiles.SelectedIndex)
            ProfileIndex = Mouse.lboxGamingProfiles.SelectedIndex

            Me.lblTitle.Text = ProfileName & " Profile Speech Commands"
            Me.lblStartCommand.Text = UCase(lGameProfiles.Item(ProfileIndex).startCommand) & " starts this gaming profile"
            Call gaming.LoadProfile(lGameProfiles.Item(ProfileIndex).cpc, Me.lstViewGaming)

            gaming.buildDurationList()

            ' Uses the display name of the first command whose type is "quit" for the exit label,
            ' and stops at that match.
            For Each oGameCommand In lGameCommands

                If oGameCommand.type = "quit" Then

                    Me.lblQuitCommand.Text = UCase(oGameCommand.displayName) & " exits this gaming profile"

                    Exit For

                End If

            Next

            If Mouse.lstViewGaming.SelectedItems.Count > 0 Then

                For Each item As ListViewItem In Me.lstViewGaming.Items

                    If item.Text = Mouse.lstViewGaming.FocusedItem.Text Then

                        item.Selected = True
                        item.Focused = True
                        ' Calls the list click handler directly so that the matching command's
                        ' editing panel is shown as if the user had clicked it.
                        Call lstViewGaming_Click(Me.lstViewGaming, New System.EventArgs())

                        Exit For

                    End If

                Next item

            Else

                ' Without a selection in Mouse, the default panel is shown instead.
                Call displayDefaultPanel()

            End If

        Catch ex As Exception

            RuntimeError("daltavo Error", ex.Message + vbCrLf + "fGPC_LD" + vbCrLf + "err", , , ex.StackTrace)

        End Try


    End Sub

    ''' <summary>
    ''' Fills an icon combo box with every key that can be picked as a prefix or suffix. Each item
    ''' pairs the key's name with a number tied to imgListKeyboard, and the box is added to the
    ''' form.
    ''' </summary>
    Private Sub loadImageCombo(ByRef cbo As ComboIcon)

        Try

            ' Clearing first means that calling this again on the same box does not duplicate the
            ' items.
            cbo.Items.Clear()
            cbo.ImageList = imgListKeyboard
            cbo.Items.Add(New ComboBoxIconItem("alt", 44))
            cbo.Items.Add(New ComboBoxIconItem("backspace", 41))
            cbo.Items.Add(New ComboBoxIconItem("caps lock", 38))
            cbo.Items.Add(New ComboBoxIconItem("control", 43))
            cbo.Items.Add(New ComboBoxIconItem("delete", 60))
            cbo.Items.Add(New ComboBoxIconItem("down arrow", 56))
            cbo.Items.Add(New ComboBoxIconItem("enter", 39))
            cbo.Items.Add(New ComboBoxIconItem("end", 65))
            cbo.Items.Add(New ComboBoxIconItem("esc", 40))
            cbo.Items.Add(New ComboBoxIconItem("home", 62))
            cbo.Items.Add(New ComboBoxIconItem("insert", 64))
            cbo.Items.Add(New ComboBoxIconItem("left arrow", 57))
            cbo.Items.Add(New ComboBoxIconItem("left mouse btn", 80))
            cbo.Items.Add(New ComboBoxIconItem("num lock", 63))
            cbo.Items.Add(New ComboBoxIconItem("page down", 81))
            cbo.Items.Add(New ComboBoxIconItem("page up", 82))
            cbo.Items.Add(New ComboBoxIconItem("pause", 95))
            cbo.Items.Add(New ComboBoxIconItem("right arrow", 58))
            cbo.Items.Add(New ComboBoxIconItem("right mouse btn", 79))
            cbo.Items.Add(New ComboBoxIconItem("scroll lock", 61))
            cbo.Items.Add(New ComboBoxIconItem("shift", 45))
            cbo.Items.Add(New ComboBoxIconItem("space", 84))
            cbo.Items.Add(New ComboBoxIconItem("tab", 42))
            cbo.Items.Add(New ComboBoxIconItem("up arrow", 59))
            cbo.Items.Add(New ComboBoxIconItem("windows key", 83))
            cbo.Items.Add(New ComboBoxIconItem("f1", 37))
            cbo.Items.Add(New ComboBoxIconItem("f2", 36))
            cbo.Items.Add(New ComboBoxIconItem("f3", 35))
            cbo.Items.Add(New ComboBoxIconItem("f4", 34))
            cbo.Items.Add(New ComboBoxIconItem("f5", 33))
            cbo.Items.Add(New ComboBoxIconItem("f6", 32))
            cbo.Items.Add(New ComboBoxIconItem("f7", 31))
            cbo.Items.Add(New ComboBoxIconItem("f8", 30))
            cbo.Items.Add(New ComboBoxIconItem("f9", 29))
            cbo.Items.Add(New ComboBoxIconItem("f10", 28))
            cbo.Items.Add(New ComboBoxIconItem("f11", 27))
            cbo.Items.Add(New ComboBoxIconItem("f12", 26))
            cbo.Items.Add(New ComboBoxIconItem("numpad 0", 85))
            cbo.Items.Add(New ComboBoxIconItem("numpad 1", 86))
            cbo.Items.Add(New ComboBoxIconItem("numpad 2", 87))
            cbo.Items.Add(New ComboBoxIconItem("numpad 3", 88))
            cbo.Items.Add(New ComboBoxIconItem("numpad 4", 89))
            cbo.Items.Add(New ComboBoxIconItem("numpad 5", 90))
            cbo.Items.Add(New ComboBoxIconItem("numpad 6", 91))
            cbo.Items.Add(New ComboBoxIconItem("numpad 7", 92))
            cbo.Items.Add(New ComboBoxIconItem("numpad 8", 93))
            cbo.Items.Add(New ComboBoxIconItem("numpad 9", 94))
            cbo.Items.Add(New ComboBoxIconItem("-", 66))
            cbo.Items.Add(New ComboBoxIconItem("=", 67))
            cbo.Items.Add(New ComboBoxIconItem("/", 68))
            cbo.Items.Add(New ComboBoxIconItem("*", 69))
            cbo.Items.Add(New ComboBoxIconItem("+", 70))
            cbo.Items.Add(New ComboBoxIconItem(",", 71))
            cbo.Items.Add(New ComboBoxIconItem("[", 72))
            cbo.Items.Add(New ComboBoxIconItem("]", 73))
            cbo.Items.Add(New ComboBoxIconItem("\", 74))
            cbo.Items.Add(New ComboBoxIconItem(";", 75))
            cbo.Items.Add(New ComboBoxIconItem("'", 76))
            cbo.Items.Add(New ComboBoxIconItem(".", 77))
            cbo.Items.Add(New ComboBoxIconItem("`", 78))
            cbo.Items.Add(New ComboBoxIconItem("0", 46))
            cbo.Items.Add(New ComboBoxIconItem("1", 55))
            cbo.Items.Add(New ComboBoxIconItem("2", 54))
            cbo.Items.Add(New ComboBoxIconItem("3", 53))
            cbo.Items.Add(New ComboBoxIconItem("4", 52))
            cbo.Items.Add(New ComboBoxIconItem("5", 51))
            cbo.Items.Add(New ComboBoxIconItem("6", 50))
            cbo.Items.Add(New ComboBoxIconItem("7", 49))
            cbo.Items.Add(New ComboBoxIconItem("8", 48))
            cbo.Items.Add(New ComboBoxIconItem("9", 47))
            cbo.Items.Add(New ComboBoxIconItem("a", 25))
            cbo.Items.Add(New ComboBoxIconItem("b", 24))
            cbo.Items.Add(New ComboBoxIconItem("c", 23))
            cbo.Items.Add(New ComboBoxIconItem("d", 22))
            cbo.Items.Add(New ComboBoxIconItem("e", 21))
            cbo.Items.Add(New ComboBoxIconItem("f", 20))
            cbo.Items.Add(New ComboBoxIconItem("g", 19))
            cbo.Items.Add(New ComboBoxIconItem("h", 18))
            cbo.Items.Add(New ComboBoxIconItem("i", 17))
            cbo.Items.Add(New ComboBoxIconItem("j", 16))
            cbo.Items.Add(New ComboBoxIconItem("k", 15))
            cbo.Items.Add(New ComboBoxIconItem("l", 14))
            cbo.Items.Add(New ComboBoxIconItem("m", 13))
            cbo.Items.Add(New ComboBoxIconItem("n", 12))
            cbo.Items.Add(New ComboBoxIconItem("o", 11))
            cbo.Items.Add(New ComboBoxIconItem("p", 10))
            cbo.Items.Add(New ComboBoxIconItem("q", 9))
            cbo.Items.Add(New ComboBoxIconItem("r", 8))
            cbo.Items.Add(New ComboBoxIconItem("s", 7))
            cbo.Items.Add(New ComboBoxIconItem("t", 6))
            cbo.Items.Add(New ComboBoxIconItem("u", 5))
            cbo.Items.Add(New ComboBoxIconItem("v", 4))
            cbo.Items.Add(New ComboBoxIconItem("w", 3))
            cbo.Items.Add(New ComboBoxIconItem("x", 2))
            cbo.Items.Add(New ComboBoxIconItem("y", 1))
            cbo.Items.Add(New ComboBoxIconItem("z", 0))
            ' DropDownList limits the choice to the listed keys, so the text read at save time is
            ' always one of these names.
            cbo.DropDownStyle = ComboBoxStyle.DropDownList
            ' At 45 pixels per item, six rows (270 pixels) fit in the 273-pixel drop-down.
            cbo.DropDownHeight = 273
            Me.Controls.Add(cbo)
            cbo.ItemHeight = 45

        Catch ex As Exception

            RuntimeError("daltavo Error", ex.Message + vbCrLf + "fGPC_LIC" + vbCrLf + "err", , , ex.StackTrace)

        End Try

    End Sub

    ''' <summary>
    ''' Appends the phrase as a new p element under the first L element of the profile's grammar
    ''' file and saves the file.
    ''' </summary>
    Private Sub addCommandToGrammarFile(ByRef voiceCommand As String)

        Try

            Dim xmlDoc As New XmlDocument
            Dim flexnameGrammar As String
            flexnameGrammar = dataFilesLoc & "\" & lGameProfiles.Item(ProfileIndex).cpg
            xmlDoc.Load(flexnameGrammar)
            Dim xmlNodeList As XmlNodeList
            Dim xmlRootNode As XmlElement
            Dim xmlElem As XmlElement
            xmlNodeList = xmlDoc.GetElementsByTagName("L")
            ' If the file has no L element, the indexer returns Nothing and the append throws,
            ' which is reported below without saving.
            xmlRootNode = CType(xmlNodeList(0), XmlElement)

            'Get the new element into the proper format
            xmlElem = xmlDoc.CreateElement("p") 'This is a paraphrase
            xmlElem.InnerText = voiceCommand

            'Append it
            xmlRootNode.AppendChild(xmlElem)
            ' The whole document is written back, replacing the file on disk.
            xmlDoc.Save(flexnameGrammar)

            xmlNodeList = Nothing
            xmlElem = Nothing
            xmlRootNode = Nothing
            xmlDoc = Nothing

        Catch ex As Exception

            RuntimeError("daltavo Error", ex.Message + vbCrLf + "fGPC_ACTGF" + vbCrLf + "err", , , ex.StackTrace)

        End Try

    End Sub


    ''' <summary>
    ''' Appends a new c element under the first cset of the profile's command file and saves the
    ''' file. The element's text and d attribute are the phrase, k is the key string, e is the
    ''' description and t is the type.
    ''' </summary>
    Private Sub addCommandToCommandFile(ByRef skeys As String, ByRef sDescription As String, ByRef sType As String, ByRef voiceCommand As String, Optional ByRef suffix As String = "", Optional ByRef prefix As String = "", Optional ByRef durationInterval As String = "", Optional ByRef durationInterval2 As String = "")

        Try

            Dim xmlDoc As New XmlDocument
            Dim flexnameCommand As String
            flexnameCommand = dataFilesLoc & "\" & lGameProfiles.Item(ProfileIndex).cpc
            xmlDoc.Load(flexnameCommand)
            Dim xmlNodeList As XmlNodeList
            Dim xmlRootNode As XmlElement
            Dim xmlElem As XmlElement
            xmlNodeList = xmlDoc.GetElementsByTagName("cset")
            xmlRootNode = CType(xmlNodeList(0), XmlElement)

            'Get the new element into the proper format
            xmlElem = xmlDoc.CreateElement("c") 'This is a command
            xmlElem.InnerText = voiceCommand
            xmlElem.SetAttribute("d", voiceCommand)
            xmlElem.SetAttribute("k", skeys) 'the on screen keyboard keys to press
            xmlElem.SetAttribute("e", sDescription)
            xmlElem.SetAttribute("t", sType)

            ' Each optional argument defaults to an empty string, not Nothing, so callers that
            ' leave them out still get pf, sf, di and di2 written as empty attributes.
            If Not IsNothing(prefix) Then

                xmlElem.SetAttribute("pf", prefix)

            End If

            If Not IsNothing(suffix) Then

                xmlElem.SetAttribute("sf", suffix)

            End If

            If Not IsNothing(durationInterval) Then

                xmlElem.SetAttribute("di", durationInterval)

            End If

            If Not IsNothing(durationInterval2) Then

                xmlElem.SetAttribute("di2", durationInterval2)

            End If

            'Append it
            xmlRootNode.AppendChild(xmlElem)
            xmlDoc.Save(flexnameCommand)

            xmlNodeList = Nothing
            xmlElem = Nothing
            xmlRootNode = Nothing
            xmlDoc = Nothing

        Catch ex As Exception

            RuntimeError("daltavo Error", ex.Message + vbCrLf + "fGPC_ACTCF" + vbCrLf + "err", , , ex.StackTrace)

        End Try

    End Sub

    ''' <summary>
    ''' Removes the first command element whose text matches the focused row of lstViewGaming and
    ''' saves the command file.
    ''' </summary>
    Private Sub deleteCommandFromCommandFile()

        Try

            Dim xmlDoc As New XmlDocument
            Dim flexnameCommand As String
            flexnameCommand = dataFilesLoc & "\" & lGameProfiles.Item(ProfileIndex).cpc
            xmlDoc.Load(flexnameCommand)
            Dim xmlNodeList As XmlNodeList
            Dim xmlRootNode As XmlElement
            Dim xmlElem As XmlElement
            xmlNodeList = xmlDoc.GetElementsByTagName("cset")
            xmlRootNode = CType(xmlNodeList(0), XmlElement)
            Dim xmlChildNode As XmlNode
            Dim xmlChildNodeParent As XmlNode
            ' The first cset node is kept as the parent used for RemoveChild, the same node as
            ' xmlRootNode.
            xmlChildNodeParent = xmlNodeList(0)

            ' Every child is cast to an element, so a comment or text node under cset would throw
            ' and be reported below.
            For Each Command_Renamed As Object In xmlRootNode.ChildNodes

                xmlElem = CType(Command_Renamed, XmlElement)

                If xmlElem.InnerText = lstViewGaming.FocusedItem.Text Then
                    xmlChildNode = xmlChildNodeParent.RemoveChild(xmlElem)
                    ' Leaving the loop right after the removal avoids going on through ChildNodes
                    ' after it has changed, and removes only one match when phrases repeat.
                    Exit For

                End If

            Next Command_Renamed

            ' The file is saved even when nothing matched, in which case it is written back
            ' unchanged.
            xmlDoc.Save(flexnameCommand)

            xmlNodeList = Nothing
            xmlElem = Nothing
            xmlRootNode = Nothing
            xmlDoc = Nothing

        Catch ex As Exception

            RuntimeError("daltavo Error", ex.Message + vbCrLf + "fGPC_DCFCF" + vbCrLf + "err", , , ex.StackTrace)

        End Try

    End Sub

End Class
