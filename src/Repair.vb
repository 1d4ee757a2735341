Imports System.Runtime.InteropServices
Imports System.Xml

''' <summary>
''' Repairs the data files in a fixed order, starting from repairDaltavo. The shared arrays and folder
''' paths below are filled by one step and read by the next. Every routine reports its own
''' exceptions through Utilities.RuntimeError and does not rethrow them.
''' </summary>
Module Repair

    'declaration for moving a folder in visual basic.
    Public Structure SHFILEOPSTRUCT
        Dim hwnd As Integer
        Dim wFunc As Integer
        Dim pFrom As String
        Dim pTo As String
        Dim fFlags As Short
        Dim fAborted As Boolean
        Dim hNameMaps As Integer
        Dim sProgress As String
    End Structure
    ''' <summary>
    ''' With Declare and no charset keyword, strings are passed as ANSI, which matches the "A" entry
    ''' point named in the alias.
    ''' </summary>
    Public Declare Function SHFileOperation Lib "shell32.dll" Alias "SHFileOperationA" (ByRef lpFileOp As SHFILEOPSTRUCT) As Integer

    Public Const FO_COPY As Integer = &H2
    Public Const FO_DELETE As Integer = &H3
    Public Const FOF_ALLOWUNDO As Integer = &H40

    Public Const FOF_SILENT As Integer = &H4
    Public Const FOF_SIMPLEPROGRESS As Integer = &H100
    Public Const FOF_NOCONFIRMATION As Integer = &H10

    'for the folder dialog box.
    Private Const BIF_RETURNONLYFSDIRS As Integer = &H1

    Private Declare Function apiSHGetSpecialFolderLocation Lib "shell32" Alias "SHGetSpecialFolderLocation" (ByVal hwndOwner As Integer, ByVal nFolder As Integer, ByRef ppidl As Integer) As Integer
    Private Declare Function apiSHGetPathFromIDList Lib "shell32" Alias "SHGetPathFromIDList" (ByRef pidl As Integer, ByVal pszPath As String) As Integer

    'this is necessary because sapi (as an unmanaged dll) puts data on the stack that must be released
    Private Declare Sub sapiCoTaskMemFree Lib "ole32" Alias "CoTaskMemFree" (ByVal pv_Renamed As Integer)

    Private Declare Function SHGetPathFromIDListA Lib "shell32.dll" (ByVal pidl As Integer, ByVal pszBuffer As String) As Integer
    Private Declare Function SHBrowseForFolderA Lib "shell32.dll" (ByRef lpBrowseInfo As BrowseInfo) As Integer

    Private Structure BrowseInfo
        Dim hOwner As Integer
        Dim pidlRoot As Integer
        Dim pszDisplayName As String
        Dim lpszINSTRUCTIONS As String
        Dim ulFlags As Integer
        Dim lpfn As Integer
        Dim lParam As Integer
        Dim iImage As Integer
    End Structure
    ''' <summary>
    ''' One &lt;c&gt; element of the custom commands file. Its inner text goes to text, attribute
    ''' "u" to url_Renamed, and attribute "d" to display.
    ''' </summary>
    Public Structure custCommand
        Dim url_Renamed As String
        Dim display As String
        Dim text As String
    End Structure

    ''' <summary>
    ''' One command read back from the grammar. action is set to "tbd" when the text has no match
    ''' among the merged custom commands.
    ''' </summary>
    Public Structure gramCommand
        Dim text As String
        Dim action As String
        Dim url_Renamed As String
    End Structure

    'global variables for the repair function
    Public arAggCC() As custCommand
    Public arGramC() As gramCommand

    Public dataFilesDir As String
    Public myDocsDir As String
    Public installVersion As String

    Public customData As Boolean 'flag to determine if "commands_customfree"exists in the data directory
    Public customMyDocs As Boolean 'flag to determine if "commands_customfree" exists in the user's directory
    Public grammarData  As Boolean 'flag to hold whether grammar data exists in the data directory

    'final text strings for each control file
    Public Const cCust As String = "commands_customfree.xml"
    Private Const sGrammarLeft As String = "<?xml version=""1.0"" encoding=""utf-8""?>"
    Private Const sGrammarRight As String = "</Grammar>"
    Public Const cGram As String = "en_CLICK.XML"
    Private Const sCommandsLeft As String = "<?xml version=""1.0"" encoding=""utf-8""?>"
    Private Const sCommandsRight As String = "</cset>"
    Public Const cComm As String = "commands.xml"
    ''' <summary>
    ''' The custom commands file is written by XmlDocument.Save from a document built without an XML
    ''' declaration. So it starts at &lt;cset&gt;, not at the declaration used for the other two
    ''' files.
    ''' </summary>
    Private Const sCustomCommandsLeft As String = "<cset>"
    Private Const sCustomCommandsRight As String = "</cset>"

    Private sDate As String 'global variable holding a timestamp

    Private Sub initialize()
        Try
            'directories where data and custom myDocs live
            dataFilesDir = Utilities.GetSpecialFolderLocation(Environment.SpecialFolder.ApplicationData) & "\daltavo"
            ' Reads the grammar from dataFilesDir, so dataFilesDir has to be set first. If this
            ' returns "", neither branch below runs and myDocsDir keeps its earlier value.
            installVersion = getInstalledVersion()
            If installVersion = "beta" Then
                myDocsDir = Utilities.GetSpecialFolderLocation(Environment.SpecialFolder.MyDocuments) & "\daltavo"
            ElseIf installVersion = "classic" Then
                myDocsDir = Utilities.GetSpecialFolderLocation(Environment.SpecialFolder.MyDocuments)
            End If

            'condition flags
            customData = False
            customMyDocs = False
            grammarData = False

            'check to see if there is myDocs data
            If Dir$(dataFilesDir & "\" & cCust) <> "" Then
                customData = True
            End If

            If Dir$(myDocsDir & "\" & cCust) <> "" Then
                customMyDocs = True
            End If

            If Dir$(dataFilesDir & "\" & cGram) <> "" Then
                grammarData = True
            End If


            ' Runs last, so a failure in the checks above is reported before the timestamp is
            ' taken.
            sDate = getTimeStamp()

        Catch ex As Exception
            Utilities.RuntimeError("daltavo Error", ex.Message & vbNewLine & "mRepIni" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
        End Try

    End Sub

    Private Function getTimeStamp() As String
        Try
            Dim ndNow As Date
            ndNow = Now

            ' The fields are not zero-padded, so the string length depends on the values.
            getTimeStamp = Month(ndNow) & "_" & DateAndTime.Day(ndNow) & "_" & Year(ndNow) & "_" & Hour(ndNow) & "_" & Minute(ndNow) & "_" & Second(ndNow)
        Catch ex As Exception
            Utilities.RuntimeError("daltavo Error", ex.Message & vbNewLine & "mRepGts" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
            getTimeStamp = ""
        End Try

    End Function

    ''' <summary>
    ''' Returns "beta" when any RULE has NAME "x6" (ignoring case), "classic" otherwise, and "" when
    ''' the grammar cannot be loaded.
    ''' </summary>
    Private Function getInstalledVersion() As String
        Try
            'determine if we're in a classic install or a beta install
            Dim xmlDoc As XmlDocument
            Dim xmlNode As XmlNode
            Dim xmlElement As XmlElement
            Dim xmlNodeList As XmlNodeList
            Dim sName As String
            Dim bx6 As Boolean

            'open the grammar file
            xmlDoc = New XmlDocument
            xmlDoc.Load(dataFilesDir & "\" & cGram)

            xmlNodeList = xmlDoc.GetElementsByTagName("Grammar")
            xmlElement = xmlNodeList(0)

            'search for the "x6" Rule element
            xmlNodeList = xmlDoc.GetElementsByTagName("RULE")

            bx6 = False

            For Each xmlNode In xmlNodeList
                'search parent element for text attribute
                xmlElement = xmlNode
                sName = LCase(xmlElement.GetAttribute("NAME"))

                'ignore controlled commands right now
                If sName = "x6" Then
                    bx6 = True
                    Exit For
                End If
            Next

            If bx6 = True Then
                getInstalledVersion = "beta"
            Else
                getInstalledVersion = "classic"
            End If
        Catch ex As Exception
            Utilities.RuntimeError("daltavo Error", ex.Message & vbNewLine & "mRepGIV" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
            getInstalledVersion = ""
        End Try
    End Function
    ''' <summary>
    ''' The order matters. initialize sets the paths and the install type. repairFiles cleans the
    ''' files before they are parsed. aggregateCustomCommands fills arAggCC, which
    ''' synchronizeCustomCommands then reads; when it could not, neither that nor the copy runs. An
    ''' exception stops every later step.
    ''' </summary>
    Public Sub repairDaltavo()
        Try
            Cursor.Current = Cursors.WaitCursor

            initialize()

            repairFiles()

            If aggregateCustomCommands() Then
                synchronizeCustomCommands()

                ' Copies the merged data-directory file over the one in myDocs, so both hold the
                ' same commands.
                FileCopy(dataFilesDir & "\" & cCust, myDocsDir & "\" & cCust)
            End If
        Catch ex As Exception
            Utilities.RuntimeError("daltavo Error", ex.Message & vbNewLine & "mRepRt" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Sub

    ''' <summary>
    ''' The result is True when the shell call returns 0. After an exception it
    ''' keeps the default False.
    ''' </summary>
    Public Function CopyFolder(ByVal sFrom As String, ByVal sTo As String) As Boolean
        Try

            Dim lRet As Boolean
            Dim tSHFO As SHFILEOPSTRUCT

            lRet = False

            ' Only wFunc, pFrom and pTo are set, so fFlags is 0 and hwnd is 0.
            tSHFO.wFunc = FO_COPY
            tSHFO.pFrom = sFrom & vbNullChar & vbNullChar
            tSHFO.pTo = sTo & vbNullChar & vbNullChar
            lRet = (SHFileOperation(tSHFO) = 0)
            CopyFolder = lRet
        Catch ex As Exception
            Utilities.RuntimeError("daltavo Error", ex.Message & vbNewLine & "mRepCF" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Function


    Public Sub repairFiles()
        'this function will fix errors in the data files
        Try
            Dim sInput As String
            Dim sLine As String
            Dim iPos As Long
            Dim bWrite As Boolean

            sInput = ""
            sLine = ""
            iPos = 0
            bWrite = False

            'en_click.xml
            FileOpen(1, dataFilesDir & "\" & cGram, OpenMode.Input)

            sLine = ""

            Do Until EOF(1)
                sInput = LineInput(1)
                sLine = sLine & sInput
                If Not EOF(1) Then sLine = sLine & vbCrLf
            Loop

            FileClose(1)

            'remove carriage return line feeds
            If InStr(sLine, vbCr) <> 0 Then
                bWrite = True
                sLine = Replace(sLine, vbCr, "")
            End If
            If InStr(sLine, vbLf) <> 0 Then
                bWrite = True
                sLine = Replace(sLine, vbLf, "")
            End If
            If InStr(sLine, vbCrLf) <> 0 Then
                bWrite = True
                sLine = Replace(sLine, vbCrLf, "")
            End If

            'get rid of everything before the start of the file
            If stringCompare(sLine, sGrammarLeft, "left") = 0 Then
                iPos = stringCompare(sLine, sGrammarLeft, "in")
                If iPos <> 0 Then
                    ' Keeps everything from the marker to the end. Example: length 50 with the
                    ' marker at 6 gives Right$(s, 45), which is characters 6 to 50.
                    sLine = Right$(sLine, Len(sLine) + 1 - iPos)
                End If
                bWrite = True
            End If

            'get rid of everything after the end of the file
            If stringCompare(sLine, sGrammarRight, "right") = 0 Then
                iPos = stringCompare(sLine, sGrammarRight, "in")
                If iPos <> 0 Then
                    ' Cuts just after the closing tag. Example: "</Grammar>" is 10 characters;
                    ' found at 91, Left$(s, 100) ends on its ">".
                    sLine = Left$(sLine, iPos + Len(sGrammarRight) - 1)
                End If
                bWrite = True
            End If

            'if any changes have been made write the file back out
            If bWrite = True Then
                ' Output mode replaces the whole file with the cleaned text.
                FileOpen(1, dataFilesDir & "\" & cGram, OpenMode.Output)
                Print(1, sLine)
                FileClose(1)
            End If

            'commands.xml
            FileOpen(1, dataFilesDir & "\" & cComm, OpenMode.Input)

            sLine = ""
            bWrite = False
            Do Until EOF(1)
                sInput = LineInput(1)
                sLine = sLine & sInput
                If Not EOF(1) Then sLine = sLine & vbCrLf
            Loop

            FileClose(1)

            'remove carriage return line feeds
            If InStr(sLine, vbCr) <> 0 Then
                bWrite = True
                sLine = Replace(sLine, vbCr, "")
            End If
            If InStr(sLine, vbLf) <> 0 Then
                bWrite = True
                sLine = Replace(sLine, vbLf, "")
            End If
            If InStr(sLine, vbCrLf) <> 0 Then
                bWrite = True
                sLine = Replace(sLine, vbCrLf, "")
            End If

            'get rid of everything before the start of the commands file
            If stringCompare(sLine, sCommandsLeft, "left") = 0 Then
                iPos = stringCompare(sLine, sCommandsLeft, "in")

                If iPos <> 0 Then
                    sLine = Right$(sLine, Len(sLine) + 1 - iPos)
                End If
                bWrite = True
            End If

            'get rid of everything in the commands.xml file that occurs after the end of the structure
            If stringCompare(sLine, sCommandsRight, "right") = 0 Then
                iPos = stringCompare(sLine, sCommandsRight, "in")
                If iPos <> 0 Then
                    sLine = Left$(sLine, iPos + Len(sCommandsRight) - 1)
                End If

                bWrite = True
            End If


            'if any changes have been made write the file back out
            If bWrite = True Then
                FileOpen(1, dataFilesDir & "\" & cComm, OpenMode.Output)
                Print(1, sLine)
                FileClose(1)
            End If

            'commands_customfree.xml
            FileOpen(1, dataFilesDir & "\" & cCust, OpenMode.Input)

            sLine = ""
            bWrite = False
            Do Until EOF(1)
                sInput = LineInput(1)
                sLine = sLine & sInput
                If Not EOF(1) Then sLine = sLine & vbCrLf
            Loop

            FileClose(1)

            'remove carriage return line feeds
            If InStr(sLine, vbCr) <> 0 Then
                bWrite = True
                sLine = Replace(sLine, vbCr, "")
            End If
            If InStr(sLine, vbLf) <> 0 Then
                bWrite = True
                sLine = Replace(sLine, vbLf, "")
            End If
            If InStr(sLine, vbCrLf) <> 0 Then
                bWrite = True
                sLine = Replace(sLine, vbCrLf, "")
            End If

            'get rid of everything before the start of the custom commands file
            If stringCompare(sLine, sCustomCommandsLeft, "left") = 0 Then
                iPos = stringCompare(sLine, sCustomCommandsLeft, "in")

                If iPos <> 0 Then
                    sLine = Right$(sLine, Len(sLine) + 1 - iPos)
                End If

                bWrite = True
            End If

            'get rid of everything in the custom commands file that occurs after the end of the structure
            If stringCompare(sLine, sCustomCommandsRight, "right") = 0 Then
                iPos = stringCompare(sLine, sCustomCommandsRight, "in")

                If iPos <> 0 Then
                    sLine = Left$(sLine, iPos + Len(sCustomCommandsRight) - 1)
                End If

                bWrite = True
            End If


            'if any changes have been made write the file back out
            If bWrite = True Then
                FileOpen(1, dataFilesDir & "\" & cCust, OpenMode.Output)
                Print(1, sLine)
                FileClose(1)
            End If
        Catch ex As Exception
            Utilities.RuntimeError("daltavo Error", ex.Message & vbNewLine & "mRepRepF" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Sub
    ''' <summary>
    ''' True once arAggCC is built and saved to the data folder's custom commands file.
    ''' </summary>
    Private Function aggregateCustomCommands() As Boolean
        Try
            'step 1
            'read/load the custom data file in the data directory
            Dim ind As Short
            Dim xmlDoc As XmlDocument
            Dim xmlElement As XmlElement
            Dim xmlNode As XmlNode
            Dim xmlNodeList As XmlNodeList
            Dim xmlElementChild As XmlElement


            xmlDoc = New XmlDocument

            ' Starts with slots 0 to 2. ind starts at 0, and each entry read fills slot ind and
            ' then adds one slot. Example: 4 commands leave ind = 4, UBound = 6 and slots 4 to 6
            ' empty.
            ReDim arAggCC(2)

            xmlDoc.Load(dataFilesDir & "\" & cCust)
            xmlNodeList = xmlDoc.GetElementsByTagName("c")

            ' Every <c> in the data-directory file is taken, including any duplicates within that
            ' file.
            For Each xmlNode In xmlNodeList
                xmlElementChild = xmlNode
                arAggCC(ind).text = xmlElementChild.InnerText
                arAggCC(ind).display = xmlElementChild.GetAttribute("d")
                arAggCC(ind).url_Renamed = xmlElementChild.GetAttribute("u")

                ind = ind + 1
                ReDim Preserve arAggCC(UBound(arAggCC) + 1)
            Next

            'step 2
            If customMyDocs = True Then
                'load the custom data file in myDocs and compare its elements with the elements read so far.
                'add every element that isn't in the array yet

                xmlDoc = New XmlDocument

                xmlDoc.Load(myDocsDir & "\" & cCust)
                xmlNodeList = xmlDoc.GetElementsByTagName("c")

                For Each xmlNode In xmlNodeList
                    'search for same element in the array
                    Dim sText As String
                    Dim bInArray As Boolean
                    sText = xmlNode.InnerText
                    ' Matching is by text only. When both files hold the same text, the
                    ' data-directory entry keeps its "u" and "d" values.
                    bInArray = inArray(sText, arAggCC)
                    xmlNode.InnerText = sText
                    If bInArray = False Then
                        xmlElementChild = xmlNode
                        arAggCC(ind).text = xmlElementChild.InnerText
                        arAggCC(ind).url_Renamed = xmlElementChild.GetAttribute("u")
                        arAggCC(ind).display = xmlElementChild.GetAttribute("d")

                        ind = ind + 1
                        ReDim Preserve arAggCC(UBound(arAggCC) + 1)
                    End If
                Next

            End If

            'write the array out to the custom commands file
            xmlDoc = New XmlDocument
            ' The document is built without an XML declaration. That is why the custom file's
            ' leading marker is <cset>.
            xmlDoc.LoadXml("<cset></cset>")

            xmlElement = xmlDoc.ChildNodes(0)

            ' Stops at UBound - 1 because the last slot is always an unused spare.
            For ind = 0 To UBound(arAggCC) - 1
                ' Entries with no text, such as spare slots or <c/> elements, are dropped from
                ' both saved files.
                If arAggCC(ind).text <> "" Then
                    xmlElementChild = xmlDoc.CreateElement("c")
                    xmlElementChild.InnerText = arAggCC(ind).text
                    xmlElementChild.SetAttribute("u", arAggCC(ind).url_Renamed)
                    xmlElementChild.SetAttribute("d", arAggCC(ind).display)
                    xmlElement.AppendChild(xmlElementChild)
                End If
            Next
            xmlDoc.Save(dataFilesDir & "\" & cCust)
            aggregateCustomCommands = True

            'write custom commands to myDocs
            If installVersion = "beta" And Dir$(myDocsDir, FileAttribute.Directory) = "" Then
                MkDir(myDocsDir)
            End If

            ' The same merged document is saved to both locations.
            xmlDoc.Save(myDocsDir & "\" & cCust)
        Catch ex As Exception
            Utilities.RuntimeError("daltavo Error", ex.Message & vbNewLine & "mRepAgg" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Function

    Private Sub synchronizeCustomCommands()
        Try
            'at this point arAggCC contains all the commands in both of the custom command files.  job here is to synchronize the grammar file with the commands
            'since there may have been commands added to the custom commands file by the user
            Dim xmlDoc As XmlDocument
            Dim xmlNode As XmlNode
            Dim xmlChild As XmlNode
            Dim xmlElement As XmlElement
            Dim xmlElementChild As XmlElement
            Dim xmlNodeList As XmlNodeList
            Dim xmlGrammar As XmlElement
            Dim found As Boolean
            Dim sName As String

            xmlDoc = New XmlDocument
            xmlDoc.Load(dataFilesDir & "\" & cGram)

            xmlNodeList = xmlDoc.GetElementsByTagName("Grammar")
            xmlGrammar = xmlNodeList(0)

            ' Covers every filled slot of arAggCC. The spare slot at UBound is left out.
            For i As Long = 0 To UBound(arAggCC) - 1
                If arAggCC(CInt(i)).text <> "" Then
                    'search for the respective data area for the command and see if it exists
                    If installVersion = "classic" Then
                        xmlNodeList = xmlDoc.GetElementsByTagName("RULE")
                        found = False
                        For Each xmlNode In xmlNodeList
                            xmlElement = xmlNode
                            sName = LCase(xmlElement.GetAttribute("NAME"))
                            'this code skips the beta rules x1 to x5 (as happens in a beta to classic transition)
                            If sName <> "x1" And sName <> "x2" And sName <> "x3" And sName <> "x4" And sName <> "x5" Then
                                If xmlElement.ChildNodes(0).ChildNodes.Count > 0 Then
                                    ' Compares against the text of the first child of the rule's
                                    ' first child. For a rule built below, that is the text inside
                                    ' its <P>.
                                    If xmlElement.ChildNodes(0).ChildNodes(0).InnerText = arAggCC(CInt(i)).text Then
                                        found = True
                                        Exit For
                                    End If
                                End If
                            End If
                        Next

                        'eliminated and controlled commands right now
                        If found = False Then
                            'the custom command isn't in the grammar file.  add a rule element for it
                            xmlElement = xmlDoc.CreateElement("RULE")
                            ' The rule NAME is the command text itself. Its single <P> child is
                            ' what the check above reads, so a command added here is found on the
                            ' next repair and is not added twice.
                            xmlElement.SetAttribute("NAME", arAggCC(CInt(i)).text)
                            xmlElement.SetAttribute("TOPLEVEL", "ACTIVE")

                            xmlElementChild = xmlDoc.CreateElement("P")
                            xmlElementChild.InnerText = arAggCC(CInt(i)).text

                            xmlElement.AppendChild(xmlElementChild)
                            xmlGrammar.AppendChild(xmlElement)
                        End If
                    ElseIf installVersion = "beta" Then
                        xmlNodeList = xmlDoc.GetElementsByTagName("RULE")

                        For Each xmlNode In xmlNodeList
                            xmlElement = xmlNode
                            ' In a beta grammar all custom commands sit as children of the first
                            ' child of rule x6.
                            If LCase(xmlElement.GetAttribute("NAME")) = "x6" Then
                                Exit For
                            End If
                        Next
                        found = False

                        If xmlElement.ChildNodes(0).ChildNodes.Count > 0 Then
                            For Each xmlChild In xmlElement.ChildNodes(0).ChildNodes
                                If xmlChild.InnerText = arAggCC(CInt(i)).text Then
                                    found = True
                                    Exit For
                                End If
                            Next
                        End If

                        If found = False Then
                            xmlElementChild = xmlDoc.CreateElement("P")
                            xmlElementChild.InnerText = arAggCC(CInt(i)).text

                            ' Appending to the same container that the loop above searches keeps
                            ' later repairs from adding it again.
                            xmlElement.ChildNodes(0).AppendChild(xmlElementChild)
                        End If
                    End If
                End If


            Next


            ' Saved before the re-read below, so arGramC includes the commands just added.
            xmlDoc.Save(dataFilesDir & "\" & cGram)
            'at this juncture the grammar file and the custom commands file in the datafiles directory are synchronized.  in the next step
            'go through the grammar file and for each element see whether there is a corresponding entry in the aggregate commands list
            'if not then list that element for the "Do you want to remove the custom command?" dialog that will follow.

            'first reread the newly synchronized grammar file data into the array
            ReDim arGramC(2)

            xmlDoc.Load(dataFilesDir & "\" & cGram)

            If installVersion = "beta" Then
                xmlNodeList = xmlDoc.GetElementsByTagName("RULE")

                For Each xmlNode In xmlNodeList
                    xmlElement = xmlNode
                    If LCase(xmlElement.GetAttribute("NAME")) = "x6" Then
                        If xmlNode.ChildNodes(0).ChildNodes.Count > 0 Then
                            Dim i As Long

                            i = 0
                            For Each xmlChild In xmlNode.ChildNodes(0).ChildNodes
                                ReDim Preserve arGramC(UBound(arGramC) + 1)
                                arGramC(i).text = xmlChild.InnerText
                                i = i + 1
                            Next

                        End If

                    End If
                Next
            ElseIf installVersion = "classic" Then
                Dim i As Long
                xmlNodeList = xmlDoc.GetElementsByTagName("RULE")
                i = 0
                For Each xmlNode In xmlNodeList
                    xmlElement = xmlNode
                    sName = LCase(xmlElement.GetAttribute("NAME"))
                    If sName <> "x1" And sName <> "x2" And sName <> "x3" And sName <> "x4" And sName <> "x5" Then
                        'arGram now contains an array of all the commands in the top level grammar file.
                        ReDim Preserve arGramC(UBound(arGramC) + 1)
                        ' InnerText of a whole RULE joins the text of all its descendants. For a
                        ' rule with one <P>, that is the command text.
                        arGramC(i).text = xmlNode.InnerText
                        i = i + 1
                    End If
                Next
            End If



            'at this point the arGram array is populated with the grammar file commands.  now to synchronize it with the aggregate commands
            'array.  then whereever elements differ set the "action" element to tbd
            Dim found2 As Boolean
            Dim action_To_Be_Determined As Boolean

            action_To_Be_Determined = False

            ' Runs through UBound itself. The empty trailing slots are skipped by the text check.
            For i As Long = 0 To UBound(arGramC)
                If arGramC(i).text <> "" Then
                    found2 = False
                    ' Includes the spare slot at UBound. Its empty text never equals a non-empty
                    ' grammar command.
                    For j As Long = 0 To UBound(arAggCC)
                        If arGramC(i).text = arAggCC(j).text Then
                            found2 = True
                            Exit For
                        End If
                    Next
                    If found2 = False Then
                        ' Marks grammar commands that no custom commands file contains.
                        arGramC(i).action = "tbd"
                        action_To_Be_Determined = True
                    End If
                End If
            Next

            ' The wait cursor set in repairDaltavo is cleared before the modal dialog opens. The
            ' dialog opens only when at least one command is marked.
            Cursor.Current = Cursors.Default
            If action_To_Be_Determined = True Then
                'throw up the dialog box allowing the user to delete any commands that will be taken out of the grammar
                frmRepairResolution.ShowDialog()

            End If
        Catch ex As Exception
            Utilities.RuntimeError("daltavo Error", ex.Message & vbNewLine & "mRepSynchC" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Sub

    Private Function isInGrammar(ByRef Command_Renamed As String) As String
        Try
            'description:  this function determines if a custom command is in the grammar file
            Dim xmlDoc As XmlDocument
            Dim xmlNode As XmlNode
            Dim xmlNodeList As XmlNodeList

            Dim sParent As String

            xmlDoc = New XmlDocument
            xmlDoc.Load(dataFilesDir & "\" & cGram)

            xmlNodeList = xmlDoc.GetElementsByTagName("p")

            For Each xmlNode In xmlNodeList
                If xmlNode.InnerText = Command_Renamed Then
                    If installVersion = "beta" Then
                        'determine the parent twice removed
                        If xmlNode.ParentNode.ParentNode.Name = "x5" Then
                            isInGrammar = "custom"
                        Else
                            isInGrammar = "not custom"
                        End If
                        Exit Function

                    ElseIf installVersion = "classic" Then
                        sParent = xmlNode.ParentNode.ParentNode.Name
                        If sParent = "x1" Or sParent = "x2" Or sParent = "x3" Or sParent = "x4" Then
                            isInGrammar = "not custom"
                            Exit Function
                        ElseIf sParent = "<Grammar>" Then
                            isInGrammar = "custom"
                            Exit Function
                        End If
                    End If
                End If
            Next

            isInGrammar = ""

        Catch ex As Exception
            Utilities.RuntimeError("daltavo Error", ex.Message & vbNewLine & "mRepIIG" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
            isInGrammar = ""
        End Try
    End Function

    Private Function isInCustomCommands(ByRef Command_Renamed As String) As Boolean
        'description:  this function determines if a command is in the custom commands array
        Try
            Dim ind As Short

            For ind = 0 To UBound(arAggCC)
                If arAggCC(ind).text = Command_Renamed Then
                    isInCustomCommands = True
                    Exit Function
                End If
            Next

            isInCustomCommands = False
        Catch ex As Exception
            Utilities.RuntimeError("daltavo Error", ex.Message & vbNewLine & "mRepIIC" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Function

    ''' <summary>
    ''' Case-insensitive, because both strings are lowercased. "left" and "right" return 1 on a
    ''' match and 0 otherwise. "in" returns the 1-based position or 0. Example: ("ab&lt;CSET&gt;",
    ''' "&lt;cset&gt;", "in") returns 3. Any other location returns 0.
    ''' </summary>
    Private Function stringCompare(ByVal haystack As String, ByVal needle As String, ByVal location As String) As Long
        Try
            'case insensitive string compare.  "left" is from the text
            'beginning to the length of needle.  "right" is from the end of the haystack forward to the length of the needle
            'other string to match against, and the "in" is anywhere in the target string
            haystack = LCase(haystack)
            needle = LCase(needle)

            Select Case location
                Case "left"
                    If Microsoft.VisualBasic.Left$(haystack, Len(needle)) = needle Then
                        stringCompare = 1
                    End If
                Case "right"
                    If Microsoft.VisualBasic.Right$(haystack, Len(needle)) = needle Then
                        stringCompare = 1
                    End If
                Case "in"
                    stringCompare = InStr(haystack, needle)
                Case Else
                    stringCompare = 0
            End Select
        Catch ex As Exception
            Utilities.RuntimeError("daltavo Error", ex.Message & vbNewLine & "mRepSC" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Function

    ''' <summary>
    ''' Compares only the text field. It stops before the last slot because arAggCC always ends with
    ''' an unused spare.
    ''' </summary>
    Private Function inArray(ByRef needle As String, ByRef haystack() As custCommand) As Boolean
        'iteratively search a 1xnumElements array (haystack) for a string
        Try
            Dim ind As Short

            For ind = 0 To UBound(haystack) - 1
                If needle = haystack(ind).text Then
                    inArray = True
                    Exit Function
                End If
            Next

            inArray = False
        Catch ex As Exception
            Utilities.RuntimeError("daltavo Error", ex.Message & vbNewLine & "mRepIA" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Function
End Module
