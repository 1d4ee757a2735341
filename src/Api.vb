' Loads API profiles and their voice commands from XML files in the API data folder, then routes
' each recognized phrase through checkAPI. loadApiProfiles fills two lists, one ordered by name
' for the list box and one ordered by voice command for binary search. When a phrase matches a
' profile, checkAPI copies that profile into curApi, switches to the profile's grammar or to
' dictation, and sets bUsingAPI. Later phrases are then gathered into arApiParameters until the
' command's parameter count is reached, after which they are put into a program line or URL and
' launched. The quit command, or mode "1", restores the grammar saved in sPreApiGrammar through
' RestoreNonApiState.
Option Strict Off
Option Explicit On
Imports SpeechLib
Imports System.Xml
Module Api
    ''' <summary>
    ''' Both profile lists receive the same cAPI objects from loadApiProfiles, so an edit to a
    ''' profile in one list shows in the other. Only their order differs.
    ''' </summary>
    Public lAPIS As New List(Of cAPI)
    Public lAPISsortByVC As New List(Of cAPI)
    ''' <summary>
    ''' Holds the commands of the API now in use. loadApiCommands fills it and checkAPI searches it,
    ''' so it must be loaded before command phrases can be resolved.
    ''' </summary>
    Public lAPICommands As New List(Of cAPICommand)

    ''' <summary>
    ''' Kept apart from lAPICommands, so showing one API's commands in a list view leaves the active
    ''' API's command list unchanged.
    ''' </summary>
    Public lAPICommandsInListBox As New List(Of cAPICommand)

    ''' <summary>
    ''' These module-level variables are reused as loop variables by several routines here, so
    ''' whichever routine ran last leaves its object in them.
    ''' </summary>
    Private oAPI As cAPI
    Private oAPICommand As cAPICommand
    ''' <summary>
    ''' Set from Constants_Renamed.sGrammarFile just before an API grammar replaces it; the value
    ''' "dictation" makes RestoreNonApiState turn dictation back on instead of loading a file.
    ''' </summary>
    Public sPreApiGrammar As String
    ''' <summary>
    ''' iApiParamCounter counts phrases gathered so far, iApiNumParameters is how many the current
    ''' command needs, and arApiParameters holds them in spoken order; all three are reset after
    ''' each launch or quit.
    ''' </summary>
    Public iApiParamCounter As Short
    Public iApiNumParameters As Short
    Public arApiParameters() As String
    Public sForbiddenPatterns As String() = New String() {"window", "document", "and", "exe", "settings", _
                                                          "desktop", "application", "data", "computer", _
                                                          "doc", "txt", "xls", "http", "https", "ftp"}
    ''' <summary>
    ''' Each flag holds "0" or "1". sMode "0" stays in the API after a launch and "1" leaves it.
    ''' sRun "0" uses Shell and "1" opens a URL. sParam "1" fills sPattern and "0" appends. sValue
    ''' "0" looks phrases up as commands and "1" uses the spoken text itself.
    ''' </summary>
    Public Structure ApiDescription
        Dim sMode As String
        Dim sRun As String
        Dim sParam As String
        Dim sValue As String
        Dim sQuit As String
        Dim sPattern As String
        Dim sprogram As String
    End Structure
    ''' <summary>
    ''' Filled from the chosen profile when an API is entered, and read by every later checkAPI call
    ''' until the API is left.
    ''' </summary>
    Public curApi As ApiDescription

    ''' <summary>
    ''' Reads the same &lt;c&gt; command format as loadApiCommands, but only for display: the list
    ''' is sorted by trigger, then the list view is rebuilt with three columns.
    ''' </summary>
    Public Sub loadApiCommandsIntoListBox(ByRef sCommandsFile As String, ByRef lvw As ListView)
        Try
            Dim xmlDoc As New XmlDocument
            Dim xmlCommand As XmlElement
            Dim xmlCommandsNodeList As XmlNodeList
            Dim node As XmlNode
            Dim lviewItem As ListViewItem
            lAPICommandsInListBox.Clear()
            ' If the file is missing, the items are cleared but the columns are kept.
            If (findFile(VersionControl.dataFilesAPI & "\" & sCommandsFile) = True) Then
                xmlDoc = New XmlDocument
                xmlDoc.Load(VersionControl.dataFilesAPI & "\" & sCommandsFile)
                xmlCommandsNodeList = xmlDoc.GetElementsByTagName("c")

                For Each node In xmlCommandsNodeList
                    oAPICommand = New cAPICommand
                    xmlCommand = node
                    ' GetAttribute returns an empty string for a missing attribute, so absent
                    ' attributes become empty fields rather than errors.
                    oAPICommand.urlParameter = xmlCommand.GetAttribute("uparam").ToString
                    oAPICommand.voiceCommand = xmlCommand.InnerText
                    oAPICommand.param = xmlCommand.GetAttribute("param").ToString
                    oAPICommand.description = xmlCommand.GetAttribute("d").ToString.ToLower
                    oAPICommand.programPathFile = xmlCommand.GetAttribute("program").ToString
                    oAPICommand.numParams = xmlCommand.GetAttribute("num-params").ToString
                    lAPICommandsInListBox.Add(oAPICommand)
                Next

                If lAPICommandsInListBox.Count > 0 Then
                    ' The list is sorted before the view is filled, so rows appear in trigger
                    ' order.
                    lAPICommandsInListBox.Sort(New cAPICommand.SortByCommand)
                    lvw.Items.Clear()
                    lvw.Columns.Clear()
                    lvw.Columns.Insert(0, "Trigger", "Trigger", 100)
                    lvw.Columns.Insert(1, "Parameter", "Parameter", 100)
                    lvw.Columns.Insert(2, "Website/Program", "Website/Program", 297)
                    For Each oAPICommand In lAPICommandsInListBox
                        lviewItem = lvw.Items.Add(oAPICommand.voiceCommand)
                        lviewItem.SubItems.Add(oAPICommand.param)
                        lviewItem.SubItems.Add(oAPICommand.programPathFile)
                    Next
                End If
            Else
                lvw.Items.Clear()
            End If
            xmlDoc = Nothing
        Catch err As Exception
            ' Any failure, including malformed XML, is reported through RuntimeError with a short
            ' tag that identifies this routine, and the list view keeps whatever it held at that
            ' moment.
            RuntimeError("daltavo Error", err.Message & vbNewLine & "MAPILAPICILB" & vbNewLine & "err", "", "", err.StackTrace, "", False)
        End Try
    End Sub

    Public Sub loadApiCommands(ByRef sCommandsFile As String)
        Try
            Dim xmlDoc As New XmlDocument
            Dim xmlCommand As XmlElement
            Dim xmlCommandsNodeList As XmlNodeList
            Dim node As XmlNode
            ' The list is cleared first, so a missing command file leaves the active API with no
            ' commands at all.
            lAPICommands.Clear()
            If (findFile(VersionControl.dataFilesAPI & "\" & sCommandsFile) = True) Then
                xmlDoc = New XmlDocument
                xmlDoc.Load(VersionControl.dataFilesAPI & "\" & sCommandsFile)
                xmlCommandsNodeList = xmlDoc.GetElementsByTagName("c")

                For Each node In xmlCommandsNodeList
                    oAPICommand = New cAPICommand
                    xmlCommand = node
                    oAPICommand.urlParameter = xmlCommand.GetAttribute("uparam").ToString
                    oAPICommand.voiceCommand = xmlCommand.InnerText
                    oAPICommand.param = xmlCommand.GetAttribute("param").ToString
                    oAPICommand.description = xmlCommand.GetAttribute("d").ToString.ToLower
                    oAPICommand.programPathFile = xmlCommand.GetAttribute("program").ToString
                    oAPICommand.numParams = xmlCommand.GetAttribute("num-params").ToString
                    lAPICommands.Add(oAPICommand)
                Next
            End If
            xmlDoc = Nothing
        Catch err As Exception
            RuntimeError("daltavo Error", err.Message & vbNewLine & "mAPILAC" & vbNewLine & "err", "", "", err.StackTrace, "", False)
        End Try
    End Sub

    ''' <summary>
    ''' Reads every &lt;api&gt; element of api.xml into both profile lists, sorts them, and shows
    ''' the non-empty names in the list box.
    ''' </summary>
    Public Sub loadApiProfiles()
        Try
            Dim xmlDoc As New XmlDocument
            Dim xmlApi As XmlElement
            Dim xmlProfilesNodeList As XmlNodeList
            Dim node As XmlNode
            Dim iCtr As Short = 0
            lAPIS.Clear()
            lAPISsortByVC.Clear()
            If (findFile(VersionControl.dataFilesAPI & "\api.xml") = True) Then
                Mouse.lboxApis.Items.Clear()
                xmlDoc = New XmlDocument
                xmlDoc.Load(VersionControl.dataFilesAPI & "\api.xml")
                xmlProfilesNodeList = xmlDoc.GetElementsByTagName("api")
                iCtr = 0
                For Each node In xmlProfilesNodeList
                    oAPI = New cAPI
                    xmlApi = node
                    oAPI.voiceCommand = xmlApi.GetAttribute("voice-command")
                    oAPI.name = xmlApi.GetAttribute("name").ToLower
                    oAPI.cpg = xmlApi.GetAttribute("cpg")
                    oAPI.cpc = xmlApi.GetAttribute("cpc")
                    oAPI.quitCommand = xmlApi.GetAttribute("quit-command")
                    oAPI.value = xmlApi.GetAttribute("value")
                    oAPI.mode = xmlApi.GetAttribute("mode")
                    oAPI.param = xmlApi.GetAttribute("param")
                    oAPI.run = xmlApi.GetAttribute("run")
                    oAPI.pattern = xmlApi.GetAttribute("pattern")
                    oAPI.description = xmlApi.GetAttribute("description")
                    oAPI.defaultApplication = xmlApi.GetAttribute("default-application")
                    ' Counts the profiles parsed; the count is used below to select the first list
                    ' box row only when at least one profile was read.
                    iCtr = iCtr + CShort(1)
                    lAPIS.Add(oAPI)
                    lAPISsortByVC.Add(oAPI)
                Next

                If lAPIS.Count > 0 Then
                    lAPIS.Sort(New cAPI.SortByName)
                    lAPISsortByVC.Sort(New cAPI.SortByCommand)
                    Mouse.lboxApis.Items.Clear()
                    For Each oAPI In lAPIS
                        ' Profiles with no name are left out of the list box, so a list box index
                        ' need not match the same index in lAPIS.
                        If oAPI.name <> "" Then
                            Mouse.lboxApis.Items.Add(oAPI.name)
                        End If
                    Next
                End If
            End If
            xmlDoc = Nothing
            ' Runs outside the file check, so with a missing api.xml nothing is selected.
            If iCtr > 0 Then
                Mouse.lboxApis.SelectedIndex = 0
            End If
        Catch err As Exception
            RuntimeError("daltavo Error", err.Message & vbNewLine & "mALAP" & vbNewLine & "err", "", "", err.StackTrace, "", False)
        End Try
    End Sub
    ''' <summary>
    ''' Compares each &lt;c&gt; element's text exactly, case included, with sName, and shows a
    ''' dialog on the first match. On an exception the function returns its default value, False.
    ''' </summary>
    Public Function isDuplicateApiCommand(ByRef xmlDoc As XmlDocument, ByRef sName As String) As Boolean
        Try
            Dim xmlCommandsNodeList As XmlNodeList
            Dim node As XmlNode
            xmlCommandsNodeList = xmlDoc.GetElementsByTagName("c")

            For Each node In xmlCommandsNodeList
                If node.InnerText = sName Then
                    Call callTimedDialog("Speech Command already used", "This API already has that speech command.  Please choose another.", 5000, False)
                    Return True
                End If
            Next
            Return False
        Catch err As Exception
            RuntimeError("daltavo Error", err.Message & vbNewLine & "MAPIIDAPIC" & vbNewLine & "err", "", "", err.StackTrace, "", False)
        End Try
    End Function
    ''' <summary>
    ''' Returns True when the phrase was consumed here. Outside an API it tries to enter one. Inside
    ''' an API it either resolves the phrase to a command or takes it as raw text, then gathers it
    ''' as a parameter.
    ''' </summary>
    Public Function checkAPI(ByRef result As String) As Boolean
        Try
            Dim apiCommand As New cAPICommand
            Dim lIndex As Integer
            Dim curCommand As String = ""
            Dim sFinalCommnd As String = ""
            Dim sProgram As String = ""
            Dim sUrlParam As String = ""
            Dim param As String = ""
            Dim patternPos As Short
            Dim sRunParam As String

            If bUsingAPI = True Then
                If curApi.sValue = "0" Then
                    apiCommand.voiceCommand = result
                    ' BinarySearch needs the list ordered by the same comparer, so it is sorted
                    ' again on every call.
                    lAPICommands.Sort(New cAPICommand.SortByCommand)
                    lIndex = lAPICommands.BinarySearch(apiCommand, New cAPICommand.SortByCommand)
                    If lIndex >= 0 Then
                        apiCommand = lAPICommands(lIndex)
                        iApiNumParameters = apiCommand.numParams
                        param = apiCommand.param
                    Else
                        Call callTimedDialog("Command Not Found", "Could not find the voice command", 5000, True)
                        Mouse.giveFeedback_Renamed(result)
                        ' An unknown phrase still returns True, so it is not handled anywhere else
                        ' and is not counted as a parameter.
                        Return True
                    End If
                ElseIf curApi.sValue = "1" Then
                    param = result
                End If
                Mouse.giveFeedback_Renamed(result)
                ' This test comes after the lookup, so with sValue "0" the quit phrase is reached
                ' only when it is also in the command list.
                If result = curApi.sQuit Then
                    iApiParamCounter = 0
                    arApiParameters = Nothing
                    Call RestoreNonApiState(sPreApiGrammar)
                    checkAPI = True
                    bUsingAPI = False
                    Exit Function
                End If
                ' Parameters build up across calls. With numParams 2, the first phrase sets
                ' counter 1 and slot 0 and leaves early; the second sets counter 2 and slot 1 and
                ' goes on to launch.
                iApiParamCounter = iApiParamCounter + CShort(1)
                If iApiParamCounter = 1 Then
                    ReDim Preserve arApiParameters(0)
                    arApiParameters(0) = param
                Else
                    ReDim Preserve arApiParameters(UBound(arApiParameters) + 1)
                    arApiParameters(UBound(arApiParameters)) = param
                End If
                ' Leaving here returns the default False while more parameters are still awaited.
                If iApiParamCounter < iApiNumParameters Then
                    Exit Function
                End If
                If curApi.sParam = "1" Then
                    If curApi.sValue = "1" Then
                        sProgram = curApi.sprogram
                    Else
                        sProgram = apiCommand.programPathFile
                    End If
                End If
                Dim c As Short
                ' Each parameter replaces the first remaining occurrence of sPattern. For "run {p}
                ' now" with pattern "{p}" and parameter "abc", InStr gives 5, Left keeps "run ",
                ' Right keeps 11-(5+3-1)=4 characters " now", and the result is "run abc now".
                For c = 0 To UBound(arApiParameters)
                    If curApi.sParam = "1" Then
                        patternPos = InStr(sProgram, curApi.sPattern)
                        sProgram = Left(sProgram, patternPos - 1) & arApiParameters(c) & Right(sProgram, sProgram.Length - (patternPos + curApi.sPattern.Length - 1))
                    ElseIf curApi.sParam = "0" Then
                        ' Appending wraps the text in spaces on each pass; with an empty start and
                        ' parameters a and b the result is "   a b", and the program path is put
                        ' in front of it below.
                        sProgram = " " & sProgram & " " & arApiParameters(c)
                    End If
                Next c
                sRunParam = ""
                If curApi.sRun = "0" Then
                    sRunParam = Chr(34)
                End If
                If curApi.sParam = "0" Then
                    If curApi.sValue = "0" Then
                        sProgram = apiCommand.programPathFile & sProgram
                    ElseIf curApi.sValue = "1" Then
                        sProgram = curApi.sprogram & sProgram
                    End If
                End If

                If curApi.sRun = "0" Then
                    Shell(sProgram, AppWinStyle.NormalFocus)
                ElseIf curApi.sRun = "1" Then
                    ' Every space is removed before the URL is opened, so parameters spoken as
                    ' several words are joined together.
                    sProgram = sProgram.Replace(" ", "")
                    ShellExecuteURL(0, Nothing, sProgram, Nothing, Nothing, SW_NORMAL)
                End If

                ' Both modes clear the gathered parameters; only mode "1" also restores the
                ' earlier grammar and leaves the API.
                If curApi.sMode = "0" Then
                    arApiParameters = Nothing
                    iApiParamCounter = 0
                    Return True
                ElseIf curApi.sMode = "1" Then
                    arApiParameters = Nothing
                    iApiParamCounter = 0
                    Call RestoreNonApiState(sPreApiGrammar)
                    checkAPI = True
                    bUsingAPI = False
                End If
            Else
                Dim apiProfile As cAPI
                apiProfile = New cAPI
                apiProfile.voiceCommand = result
                ' lAPISsortByVC was already sorted with this comparer by loadApiProfiles, so it
                ' can be searched without sorting again.
                lIndex = lAPISsortByVC.BinarySearch(apiProfile, New cAPI.SortByCommand)
                If lIndex >= 0 Then
                    ' An unregistered install leaves with False before the use is counted.
                    If Not oManageTrial.isRegistered() Then
                        Exit Function
                    End If
                    oManageTrial.addUse()
                    Dim theApi As New cAPI
                    ' An API whose command file has length 0 is refused, and the phrase still
                    ' counts as handled.
                    If theApi.length(VersionControl.dataFilesAPI & "\" & lAPISsortByVC.Item(lIndex).cpc) = 0 Then
                        Call callTimedDialog("API Needs Commands", "You must add commands to this api before using it", 5000, False)
                        Return True
                    End If
                    apiProfile = lAPISsortByVC.Item(lIndex)
                    Mouse.giveFeedback_Renamed(result)
                    curApi.sMode = apiProfile.mode
                    curApi.sParam = apiProfile.param
                    curApi.sPattern = apiProfile.pattern
                    curApi.sQuit = apiProfile.quitCommand
                    curApi.sRun = apiProfile.run
                    curApi.sValue = apiProfile.value
                    curApi.sprogram = apiProfile.defaultApplication
                    Mouse.sCurrentlyLoadedGrammar = apiProfile.cpg
                    ' The current grammar is saved before any switch, so quit or mode "1" can
                    ' bring it back.
                    sPreApiGrammar = Constants_Renamed.sGrammarFile
                    ' Value "0" loads the API grammar and then its command file, and gives up if
                    ' the grammar fails to load; value "1" switches to dictation, since the raw
                    ' text becomes the parameter.
                    If apiProfile.value = "0" Then
                        If Mouse.LoadAPIGrammar(apiProfile.cpg) Then
                            Call loadApiCommands(apiProfile.cpc)
                        Else
                            bUsingAPI = False
                            checkAPI = False
                            Call callTimedDialog("API Grammar Needs Commands", "You must add commands to this api before using it", 5000, False)
                            Exit Function
                        End If
                    ElseIf apiProfile.value = "1" Then
                        AddToCounter()
                        Mouse.Grammar.DictationLoad()
                        Mouse.Grammar.DictationSetState(SpeechRuleState.SGDSActive)
                    End If
                    bUsingAPI = True
                    checkAPI = True
                    Call Mouse.MakeBeep(500, 200)
                    Exit Function
                End If
            End If
            ' Reached when no profile matches the binary search, or when an active API's mode is
            ' neither "0" nor "1". Both loops are exact linear scans that keep going after a
            ' match, so every matching entry is acted on.
            If bUsingAPI = True Then
                For Each oAPICommand In lAPICommands
                    If result = oAPICommand.voiceCommand Then
                        Mouse.giveFeedback_Renamed(result)
                        Shell((oAPICommand.programPathFile & " " & oAPICommand.param), AppWinStyle.NormalFocus)
                        Mouse.LoadDifferentGrammar(Constants_Renamed.sGrammarFile)
                        bUsingAPI = False
                        checkAPI = True
                    End If
                Next
            Else
                For Each oAPI In lAPIS
                    If result = oAPI.voiceCommand Then
                        Call Mouse.MakeBeep(500, 200)
                        Mouse.giveFeedback_Renamed(result)
                        Mouse.LoadAPIGrammar(oAPI.cpg)
                        bUsingAPI = True
                        checkAPI = True
                    End If
                Next oAPI
            End If
        Catch err As Exception
            RuntimeError("daltavo Error", err.Message & vbNewLine & "mAPICAP" & vbNewLine & "err", "", "", err.StackTrace, "", False)
        End Try
    End Function
    ''' <summary>
    ''' The parameter has the same name as the module field and hides it here. Nothing is assigned
    ''' to the result, so the function returns False, and callers ignore it.
    ''' </summary>
    Public Function RestoreNonApiState(ByRef sPreApiGrammar As String) As Boolean
        Try
            If sPreApiGrammar = "dictation" Then
                DictSettings.bInDictation = True
                Mouse.Grammar.DictationLoad()
                Mouse.Grammar.DictationSetState(SpeechLib.SpeechRuleState.SGDSActive)
            Else
                Mouse.LoadDifferentGrammar(sPreApiGrammar)
            End If
        Catch err As Exception
            RuntimeError("daltavo Error", err.Message & vbNewLine & "mAPIRNAS" & vbNewLine & "err", "", "", err.StackTrace, "", False)
        End Try
    End Function
End Module
