' Asks an update server, whose address comes from the INI file, for an update and applies the XML
' reply to local files and settings. runUpdater calls getUpdate, which POSTs a fixed form body and
' returns the response body through its ByRef argument. Only when getUpdate returns True does
' processUpdate run; it parses the body as an <update> document and carries out each <item> action
' in order, writing files under dataFilesLoc, editing commands.xml in memory and changing INI
' values. The module-level bKill and sKillMessage are set by a "kill" item and left for other code
' to read. Progress values 15, 45 and 100 are each followed by DoEvents so the form repaints
' around the blocking network call.
Imports System.Net
Imports System.IO
Imports System.Text
Imports System.Xml
Imports Microsoft.Win32
Imports System.Security.AccessControl

Module Updater
    ''' <summary>
    ''' Set True by a "kill" item in processUpdate; nothing in this module sets it back to False.
    ''' </summary>
    Public bKill As Boolean = False
    Public sKillMessage As String
    ''' <summary>
    ''' The bar reaches 100 only when getUpdate succeeds; on failure it stays at whatever value
    ''' getUpdate last set.
    ''' </summary>
    Public Sub runUpdater()
        Dim sUpdateString As String = ""
        If getUpdate(sUpdateString) Then
            processUpdate(sUpdateString)
            frmProgressBar2.ProgressBar1.Value = 100
            Windows.Forms.Application.DoEvents()
        Else
        End If
    End Sub
    ''' <summary>
    ''' Returns True only for a response with status OK. The body is copied into sUpdateString
    ''' before that status check, so the caller's variable can hold a non-OK body even when False is
    ''' returned.
    ''' </summary>
    Private Function getUpdate(ByRef sUpdateString As String) As Boolean
        Dim myEncoding As ASCIIEncoding 'just conversion utility
        Dim dataStream As Stream ' a stream to pass data to the webserver
        Dim byte1() As Byte ' an array of bytes to pass on the stream
        Dim myHttpWebRequest As HttpWebRequest
        Dim myHttpWebResponse As HttpWebResponse
        Dim reader As StreamReader ' we lack widgets, so to see the response stream we must do:
        Dim i As Integer = Nothing
        Dim sTemp As String = ""

        ' Any runtime error below jumps to L1, and every path from L1 returns False.
        On Error GoTo L1
        frmProgressBar2.ProgressBar1.Value = 15
        Windows.Forms.Application.DoEvents()
        'First you should grab the server to call from the ini file!
        Dim sURL As String = decryptXML(readINI("Etowah", "s", "", 150))
        ' An empty or non-http address ends the check quietly, before any network work.
        If sURL = "" Or Left(sURL, 4) <> "http" Then
            Return False
        End If
        myEncoding = New ASCIIEncoding()
        myHttpWebRequest = CType(WebRequest.Create(sURL), HttpWebRequest)
        ' Only softwareid is appended; concatenating the Integer 2 gives "...&softwareid=2".
        byte1 = myEncoding.GetBytes("edition=1&version=2.0.0&language=en_US&softwareid=" & 2)
        'note here that URLencoded5 is "edition=1&version=2.0.0&softwareid=" & SoftwareID);
        'basically the post body is your more or less ordinary paramenter string
        'Send the method type for the request
        myHttpWebRequest.Method = "POST"
        'Required when using the POST method to indicate the content type
        myHttpWebRequest.ContentType = "application/x-www-form-urlencoded"
        'Get the length of the string
        myHttpWebRequest.ContentLength = byte1.Length
        ' Timeout is in milliseconds, so a server silent for 3.5 seconds raises an error that L1
        ' matches as a timeout.
        myHttpWebRequest.Timeout = 3500
        'We will not use persistent connections here
        myHttpWebRequest.KeepAlive = False
        ' The body must be written and the stream closed before GetResponse, because ContentLength
        ' already promises exactly byte1.Length bytes.
        dataStream = myHttpWebRequest.GetRequestStream()
        dataStream.Write(byte1, 0, byte1.Length)
        dataStream.Close()
        'this code snippet gets the response
        myHttpWebResponse = CType(myHttpWebRequest.GetResponse(), HttpWebResponse)
        sTemp = "Status Code: " & Int(myHttpWebResponse.StatusCode)
        Debug.debuglist(sTemp)
        ' i starts at 0 (Nothing for an Integer), so every header is logged by index.
        While i < myHttpWebResponse.Headers.Count
            sTemp = String.Format("Header Name:{0}, Header value :{1}", myHttpWebResponse.Headers.Keys(i), myHttpWebResponse.Headers(i))
            Debug.debuglist(sTemp)
            i += 1
        End While
        reader = New StreamReader(myHttpWebResponse.GetResponseStream()) ' get response stream 
        sUpdateString = reader.ReadToEnd() ' get response using ReadToEnd
        myHttpWebResponse.Close() ' do not forget to close up both the stream and the received
        sTemp = ("Server Response: " & sUpdateString)
        Debug.debuglist(sTemp)
        sTemp = "updater2:   " & GetTickCount()
        Debug.debuglist(sTemp)
        frmProgressBar2.ProgressBar1.Value = 45
        Windows.Forms.Application.DoEvents()
        ' HttpWebRequest throws for error statuses, and those go to L1; this check catches the
        ' remaining successful but non-OK codes such as 204.
        If myHttpWebResponse.StatusCode <> HttpStatusCode.OK Then
            getUpdate = False
            Exit Function
            'server response (ideally, "OK"). Not very useful for us.}
        End If
        getUpdate = True
        Exit Function
L1:
        ' Error 5 with one of these message prefixes means the server was unreachable, refused,
        ' timed out or aborted, and returns False without telling the user. The match depends on
        ' the English exception text.
        If Err.Number = 5 And Left(Err.Description, 39) = "The remote name could not be resolved: " Then
            Return False
            'When the user is not connected, this error occurs.
        ElseIf Err.Number = 5 And Left(Err.Description, 36) = "The remote server returned an error:" Then
            Return False
        ElseIf Err.Number = 5 And Left(Err.Description, 27) = "The operation has timed out" Then
            Return False
        ElseIf Err.Number = 5 And Left(Err.Description, 23) = "The request was aborted" Then
            Return False
        ElseIf Err.Number = 5 And Left(Err.Description, 38) = "Unable to connect to the remote server" Then
            Return False
        Else
            ' Any other error is reported to the user through Utilities.RuntimeError, then logged
            ' below.
            Dim sTitle As String = "daltavo Error"
            Dim sMessage As String = CStr(Err.Number) & ": " & Err.Description & vbCrLf & "FmouPT" & vbCrLf & "mUpd"
            Utilities.RuntimeError(sTitle, sMessage)
        End If
        sTemp = ("Error#=" & Err.Number)
        Debug.debuglist(sTemp)
        sTemp = ("Error=" & Err.Description)
        Debug.debuglist(sTemp)
        Return False
    End Function
    ''' <summary>
    ''' commands.xml is loaded before the loop so that command items can edit it in memory. The
    ''' edited copy is saved once at the end, and the message window opens last.
    ''' </summary>
    Private Sub processUpdate(ByRef sUpdateString As String)
        If sUpdateString = "" Then
            'server response (ideally, "OK"). Not very useful for us.}
            Exit Sub
        End If
        Dim Xmldocupdate As New XmlDocument
        Dim bSendMessage As Boolean = False
        Dim sSendMessage As String = ""
        Dim sFile As String = ""
        Dim sDir As String = dataFilesLoc & "\"
        Dim sMesage As String = ""
        Dim sType As String = ""
        Dim sData As String = ""
        Dim bCommandsXMLNeedsUpdate As Boolean = False
        Dim bCommandsXMLReplaced As Boolean = False
        Dim sCommandsFileName As String = dataFilesLoc & "\commands.xml"
        Dim docCommands As New XmlDocument
        ' Load throws if commands.xml is absent, and neither this routine nor runUpdater handles
        ' it.
        docCommands.Load(sCommandsFileName)
        Xmldocupdate.LoadXml(sUpdateString)
        Dim updateRoot As XmlElement = Xmldocupdate.SelectSingleNode("//update")
        If Not updateRoot Is Nothing Then
            Dim sDay As String = updateRoot.GetAttribute("day")
            Dim sMonth As String = updateRoot.GetAttribute("month")
            Dim sYear As String = updateRoot.GetAttribute("year")
            ' CInt throws on a missing attribute. DateSerial rolls invalid days over, so day 31
            ' with month 2 becomes a date in early March.
            Dim dd As Date = DateSerial(CInt(sYear), CInt(sMonth), CInt(sDay))
            If Not IsDBNull(dd) Then
                ' The raw attribute strings are saved, not the rolled-over date in dd.
                oManageTrial.saveCheckAgainstDate(sDay, sMonth, sYear)
                oManageTrial.getCheckAgainstDate()
            End If
        End If
        Dim bIsRegistered As Boolean = oManageTrial.isRegistered()
        ' The date block is skipped rather than exited when there is no <update> element, so
        ' registration is read before this exit either way.
        If updateRoot Is Nothing Then Exit Sub
        Dim iItemCount As Integer = CInt(updateRoot.GetAttribute("count"))
        Dim itemNodes As XmlNodeList = Xmldocupdate.SelectNodes("//item")
        ' count acts as a completeness check. If it says 3 but the reply holds 2 <item> nodes
        ' anywhere in the document, no item is applied.
        If iItemCount <> itemNodes.Count Then
            Exit Sub
            'server response (ideally, "OK"). Not very useful for us.}
        End If
        For Each itemRoot As XmlElement In itemNodes
            ' Every action reads its payload from the item's first child node, so the payload must
            ' come first.
            Dim itemChild As XmlElement = itemRoot.FirstChild
            Dim sAction As String = itemRoot.GetAttribute("action")
            If sAction = "kill" Then
                bKill = True
                sKillMessage = itemChild.InnerText
                ' The values written under Kalamazoo through oManageTrial are what keep the kill
                ' in effect beyond this run.
                oManageTrial.writeINI("Kalamazoo", "Kiwalik", "100")
                oManageTrial.writeINI("Kalamazoo", "Luckiamute", EncryptXML("1.0/kill.html"))
            ElseIf sAction = "sendmessage" Then
                ' Only the last sendmessage item's text survives, and it is shown once after the
                ' loop.
                bSendMessage = True
                sSendMessage = itemChild.InnerText
            ElseIf sAction = "updatefile" Or sAction = "newfile" Then
                sFile = itemChild.GetAttribute("name")
                ' Names that resolve outside dataFilesLoc, such as "..\x.dll" or an absolute path,
                ' are skipped without notice.
                If isUnderFolder(sDir, sDir & sFile) Then
                    If findFile(sDir & sFile) Then
                        ' The existing file goes first because FileMode.CreateNew throws when the
                        ' file is present.
                        Kill(sDir & sFile)
                    End If
                    ' Subfolders named in the relative path are created as needed.
                    If Not findDirectory(IO.Path.GetDirectoryName(sDir & sFile)) Then
                        System.IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(sDir & sFile))
                    End If
                    sType = itemChild.GetAttribute("type")
                    ' The comparison ignores case, so "Commands.XML" also triggers
                    ' disambiguateCustomCommands after the loop.
                    If LCase(sFile) = "commands.xml" Then bCommandsXMLReplaced = True
                    ' The payload is base64; text that is not valid base64 throws here, uncaught.
                    Dim b() As Byte = Convert.FromBase64String(itemChild.InnerText)
                    Dim fs As New FileStream(sDir & sFile, FileMode.CreateNew)
                    Dim br As New BinaryWriter(fs)
                    Try
                        br.Write(b)
                        br.Close()
                        fs.Close()
                    Finally
                        ' The Finally block disposes the writer, and with it the file stream, even
                        ' if Write throws.
                        If Not br Is Nothing Then
                            CType(br, IDisposable).Dispose()
                        End If
                    End Try
                End If
            ElseIf sAction = "updatecommandurl" Or sAction = "updatecommandsearchurl" Then
                'update commands.xml file
                'item node looks like this:-
                '            <item action="updatecommand" vc="b" tp="n">[url]</item>
                Dim voiceCommand As String = itemChild.GetAttribute("vc")
                Dim commandURL As String = itemChild.InnerText
                ' Each <c> node's text is decrypted and compared exactly with vc. Exit For limits
                ' the change to the first match, and with no match nothing is marked for saving.
                Dim commandnodes As XmlNodeList = docCommands.SelectNodes("//c")
                For Each commandNode As XmlElement In commandnodes
                    If decryptXML(commandNode.InnerText) = voiceCommand Then
                        commandNode.SetAttribute("u", EncryptXML(commandURL))
                        'gets called for command web search and web search apps
                        'so check if item is for web search card
                        If itemRoot.GetAttribute("action") = "updatecommandsearchurl" Then
                            commandNode.SetAttribute("ct", EncryptXML(itemChild.GetAttribute("concatenator")))
                            commandNode.SetAttribute("p", EncryptXML(itemChild.GetAttribute("pattern")))
                            commandNode.SetAttribute("p2", EncryptXML(itemChild.GetAttribute("pattern2")))
                            commandNode.SetAttribute("p3", EncryptXML(itemChild.GetAttribute("pattern3")))
                            commandNode.SetAttribute("p4", EncryptXML(itemChild.GetAttribute("pattern4")))
                            commandNode.SetAttribute("co1", EncryptXML(itemChild.GetAttribute("co1")))
                            commandNode.SetAttribute("co2", EncryptXML(itemChild.GetAttribute("co2")))
                            commandNode.SetAttribute("lng", EncryptXML(itemChild.GetAttribute("language")))
                            commandNode.SetAttribute("c2", EncryptXML(itemChild.GetAttribute("webcommandtype")))
                        End If
                        bCommandsXMLNeedsUpdate = True
                        Exit For
                    End If
                Next
            ElseIf sAction = "deletefile" Then
                sFile = itemChild.GetAttribute("name")
                ' deletefile uses the same folder check as updatefile, and a file that does not
                ' exist is skipped.
                If isUnderFolder(sDir, sDir & sFile) AndAlso findFile(sDir & sFile) Then
                    Kill(sDir & sFile)
                End If
            ElseIf sAction = "changeserver" Then
                ' getUpdate reads and decrypts this value on every call, so the new server is used
                ' from the next runUpdater onward.
                writeINI("Etowah", "s", EncryptXML(itemChild.InnerText))
            ElseIf sAction = "updatedelicioususrl" Then
                writeINI("Etowah", "delaware", EncryptXML(itemChild.InnerText))
            ElseIf sAction = "durationbetweenupdates" Then
                'this change applies the next time an auto-update is checked.
                writeINI("Etowah", "Days", itemChild.InnerText)
            ElseIf sAction = "controlad" Then
                Dim sCase As String = itemChild.GetAttribute("id")
                ' Only ids "1" to "4" map to keys a1 to a4; any other id is ignored.
                Select Case sCase
                    Case "1"
                        writeINI("Etowah", "a1", EncryptXML(itemChild.GetAttribute("show")))
                    Case "2"
                        writeINI("Etowah", "a2", EncryptXML(itemChild.GetAttribute("show")))
                    Case "3"
                        writeINI("Etowah", "a3", EncryptXML(itemChild.GetAttribute("show")))
                    Case "4"
                        writeINI("Etowah", "a4", EncryptXML(itemChild.GetAttribute("show")))
                    Case Else
                End Select

            End If
        Next
        ' One save covers any number of command updates. Kill runs first and throws if the file
        ' has meanwhile disappeared.
        If bCommandsXMLNeedsUpdate Then
            Kill(sCommandsFileName)
            Dim sw As StreamWriter
            sw = New StreamWriter(sCommandsFileName)
            Try
                docCommands.Save(sw)
                sw.Close()
            Finally
                If Not sw Is Nothing Then
                    CType(sw, IDisposable).Dispose()
                End If
            End Try
        End If
        docCommands = Nothing
        Xmldocupdate = Nothing
        ' This runs after both the save and any file writes, so it sees the final commands.xml.
        If bCommandsXMLReplaced Then disambiguateCustomCommands()
        If bSendMessage Then
            ' The progress form is closed first so it is not left open behind the message.
            If frmProgressBar2.Visible Then
                frmProgressBar2.Close()
            End If
            Windows.Forms.Application.DoEvents()
            frmBrowserMessage.Tag = ""
            frmBrowserMessage.WebBrowser1.DocumentText = sSendMessage
            ' On a first run the main window shows only after the profile wizard. Under Mono, closing
            ' the message before then leaves the main window's browser without a web engine, and the
            ' error that follows leaves the main window disabled; so the message waits for it.
            If readINI("Ohio", "First", "abc", 3) = "x" Then
                AddHandler Mouse.Shown, Sub() frmBrowserMessage.Show()
            Else
                frmBrowserMessage.Show()
            End If
            Windows.Forms.Application.DoEvents()
        End If
    End Sub
    ''' <summary>
    ''' Checks that sPath lies strictly inside sBase. With base "C:\data", "C:\data\sub\a.txt"
    ''' passes, while "C:\data\..\a.txt" resolves to "C:\a.txt" and fails. The added separator makes
    ''' "C:\database\x" fail, and the length test rejects the base itself. Case is ignored.
    ''' </summary>
    Private Function isUnderFolder(ByVal sBase As String, ByVal sPath As String) As Boolean
        Dim sFullBase As String = IO.Path.GetFullPath(sBase)
        If Not sFullBase.EndsWith(IO.Path.DirectorySeparatorChar.ToString()) Then
            sFullBase &= IO.Path.DirectorySeparatorChar
        End If
        Dim sFullPath As String = IO.Path.GetFullPath(sPath)
        Return sFullPath.StartsWith(sFullBase, StringComparison.OrdinalIgnoreCase) AndAlso sFullPath.Length > sFullBase.Length
    End Function
End Module
