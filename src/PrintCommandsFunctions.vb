' Builds HTML help pages that list voice commands. Each public routine first deletes its old
' output page and copies a fresh template from the application folder into the data folder. It
' then reads command entries from an XML data file and sorts them. Next it loads the copied
' template into the same XmlDocument, appends rows to named tables and cells, saves over the copy
' and hands the path to Utilities.ShellExecuteURL. printCommands spreads its commands over several
' named tables through the private helper webCmdColumn. Any exception is caught and passed to
' RuntimeError with a short per-routine tag, so callers never see it.
Option Strict Off
Option Explicit On

Imports System.Collections.Generic
Imports System.IO
Imports System.Xml

Module PrintCommandsFunctions

    ''' <summary>
    ''' Template file names, looked up in the application's install folder. Each one is copied into
    ''' VersionControl.dataFilesLoc under the same name without the _template part before rows are
    ''' added to it.
    ''' </summary>
    Public Const constBasicCommandsName As String = "vc_basic_template.html"
    Public Const constWebCommandsName As String = "vc_web_template.html"
    Public Const constCustomCommandsName As String = "vc_custom_template.html"
    Public Const constMusicCommandsName As String = "vc_music_template.html"
    Public Const constBookmarkCommandsName As String = "vc_bookmark_template.html"
    Public Const constSearchCommandsName As String = "vc_search_template.html"
    Public Const constSocialCommandsName As String = "vc_social_template.html"
    Public Const constGamingProfileCommandsName As String = "vc_gaming_profile_template.html"
    Public Const constAPIProfileCommandsName As String = "vc_api_profile_template.html"

    Private sPath As String

    ''' <summary>
    ''' Writes vc_api_profile.html for one API profile. The page holds a summary of the profile's
    ''' settings, the start command, the quit command when one is given, and a six-column table of
    ''' every c entry in the profile's command file. selectedApi supplies the command file name
    ''' (cpc), the mode codes and the title text. The string arguments are passed ByRef but are
    ''' never reassigned here.
    ''' </summary>
    Public Sub printApiProfile(ByRef selectedApi As cAPI, ByRef sStartVoiceCommand As String, ByRef sQuitVoiceCommand As String)
        Dim list As New List(Of cPrintApiCommand)
        Dim listNode As XmlNode
        Dim listCustom As XmlElement = Nothing
        Dim tempElem As XmlElement = Nothing
        Dim tempElem2 As XmlElement = Nothing
        Dim html As XmlElement = Nothing
        Dim tempRow As XmlElement
        Dim tempCol1 As XmlElement
        Dim tempCol2 As XmlElement
        Dim tempCol3 As XmlElement
        Dim tempCol4 As XmlElement
        Dim tempCol5 As XmlElement
        Dim tempCol6 As XmlElement

        Dim command As cPrintApiCommand

        Try

            list.Clear()

            ' Templates are read from the program's own folder and outputs are written to the data
            ' folder. Both path strings end in a backslash, so file names can be appended
            ' directly.
            Dim pathTemp As String = My.Application.Info.DirectoryPath & "\"
            Dim pathData As String = VersionControl.dataFilesLoc & "\"
            ' Dir returns an empty string when no matching file exists, so Kill runs only when an
            ' earlier page is present. The copy that follows then starts from the unmodified
            ' template.
            If Not (Dir(pathData & "vc_api_profile.html", FileAttribute.Normal) = "") Then
                Kill(pathData & "vc_api_profile.html")
            End If
            FileCopy(pathTemp & constAPIProfileCommandsName, pathData & "vc_api_profile.html")

            Dim doc As New XmlDocument

            ' One XmlDocument is reused for both files. This Load reads the API command file, and
            ' the later Load replaces its contents with the copied template, so every command must
            ' be copied into list before that second Load.
            doc.Load(VersionControl.dataFilesAPI & "\" & selectedApi.cpc)
            Dim apiRoutines As XmlNodeList = doc.GetElementsByTagName("c")

            Dim node As XmlNode
            ' Each c element becomes one cPrintApiCommand. The d attribute gives the title, the
            ' uparam, program, param and num-params attributes fill the matching fields, and the
            ' element's text is the voice command. GetAttribute returns an empty string for a
            ' missing attribute, which later prints as an empty cell.
            For Each node In apiRoutines
                ' Assigning the XmlNode to an XmlElement variable without a cast is a narrowing
                ' conversion that Option Strict Off allows at compile time; the conversion is
                ' checked at run time.
                listCustom = node
                command = New cPrintApiCommand
                command.title = listCustom.GetAttribute("d")
                command.urlparam = listCustom.GetAttribute("uparam")
                command.program = listCustom.GetAttribute("program")
                command.param = listCustom.GetAttribute("param")
                command.numberparams = listCustom.GetAttribute("num-params")
                command.value = listCustom.InnerText
                list.Add(command)
            Next
            ' The SortByName comparer sets the order of the table rows built further down; rows
            ' are appended in list order.
            list.Sort(New cPrintApiCommand.SortByName)


            ' The copied template must be well-formed XML to load. A parse error jumps to the
            ' Catch, and no page is saved or opened.
            doc.Load(VersionControl.dataFilesLoc & "\vc_api_profile.html")
            Dim tables As XmlNodeList = doc.GetElementsByTagName("table")

            ' Looks for the table whose name attribute is templ; every summary and command row is
            ' appended to it. If no table matches, html is left on the last table in the page.
            ' With no tables at all html stays Nothing and the first AppendChild throws into the
            ' Catch.
            For Each listNode In tables
                html = CType(listNode, XmlElement)
                ' Debug.Print is compiled only into debug builds, so the table names are traced
                ' only there.
                System.Diagnostics.Debug.Print(html.GetAttribute("name"))
                If html.GetAttribute("name") = "templ" Then Exit For
            Next

            ' Blank spacer row spanning all six columns.
            tempRow = doc.CreateElement("tr")
            tempRow.SetAttribute("VALIGN", "Top")
            tempCol1 = doc.CreateElement("td")
            tempCol1.InnerXml = "&nbsp;"
            tempCol1.SetAttribute("WIDTH", "100%")
            tempCol1.SetAttribute("colspan", "6")
            tempRow.AppendChild(tempCol1)
            html.AppendChild(tempRow)

            ' Copies the profile's settings into locals. Each mode field is compared with the
            ' strings "0" and "1", and any other value adds no sentence to the summary.
            Dim sRun As String = selectedApi.run
            Dim sValue As String = selectedApi.value
            Dim sMode As String = selectedApi.mode
            Dim sParam As String = selectedApi.param
            Dim tux As String = ""
            Dim sPattern As String = selectedApi.pattern
            Dim sApp As String = selectedApi.defaultApplication

            ' tux collects the summary as markup, one sentence per setting, each ending in <br/>.
            ' Example: run "1", value "0", mode "1" and param "1" give, in order, the website,
            ' pre-set value, single command, default application and pattern sentences.
            Select Case sRun
                Case "0"
                    tux = "This API triggers a program<br/>"
                Case "1"
                    tux = "This API triggers a website<br/>"
            End Select

            Select Case sValue
                Case "0"
                    tux = tux & "The API passes in a pre-set value for each command<br/>"
                Case "1"
                    tux = tux & "The API passes in a dictated value<br/>"
            End Select

            Select Case sMode
                Case "0"
                    tux = tux & "You call the API and then daltavo continues to listen for further API commands<br/>"
                Case "1"
                    tux = tux & "You call the API and then daltavo listens for one API command<br/>"
            End Select

            ' The default-application sentence is chosen by sParam, not by sApp. Any non-empty
            ' param value adds it, and the text shown comes from defaultApplication.
            Select Case sParam
                Case ""
                    tux = tux & ""
                Case Else
                    tux = tux & "The Default Application Used To Populate API Commands For This Profile is '" & System.Security.SecurityElement.Escape(selectedApi.defaultApplication) & "'<br/>"
            End Select

            ' Only param values "0" and "1" add a sentence here. An empty param adds nothing in
            ' either Select.
            Select Case sParam
                Case "0"
                    tux = tux & "The value for the API command is appended to the end of the program path or website URL<br/>"
                Case "1"
                    tux = tux & "The value for the API command replaces the pattern '" & System.Security.SecurityElement.Escape(sPattern) & "' embedded in the program path or website URL<br/>"
            End Select

            tempRow = doc.CreateElement("tr")
            tempRow.SetAttribute("VALIGN", "Top")
            tempCol1 = doc.CreateElement("td")
            tempCol1.SetAttribute("WIDTH", "100%")
            tempCol1.SetAttribute("colspan", "6")
            ' tux is set as markup so its <br/> tags become line breaks. The pattern and
            ' default-application text are escaped before they go into that markup.
            tempCol1.InnerXml = tux
            tempRow.AppendChild(tempCol1)
            html.AppendChild(tempRow)

            tempRow = doc.CreateElement("tr")
            tempRow.SetAttribute("VALIGN", "Top")
            tempCol1 = doc.CreateElement("td")
            tempCol1.InnerXml = "&nbsp;"
            tempCol1.SetAttribute("WIDTH", "100%")
            tempCol1.SetAttribute("colspan", "6")
            tempRow.AppendChild(tempCol1)
            html.AppendChild(tempRow)

            ' Empty six-column row with no content, placed just before the start command row.
            tempRow = doc.CreateElement("tr")
            tempRow.SetAttribute("VALIGN", "Top")
            tempCol1 = doc.CreateElement("td")
            tempCol1.SetAttribute("WIDTH", "100%")
            tempCol1.SetAttribute("colspan", "6")
            tempRow.AppendChild(tempCol1)
            html.AppendChild(tempRow)

            ' The start row keeps the six-cell layout of the command table. It holds the command
            ' in green bold, a fixed caption and four empty cells, so the widths still add to 100
            ' percent (five cells at 15 plus one at 25).
            tempRow = doc.CreateElement("tr")
            tempRow.SetAttribute("VALIGN", "Top")

            tempCol1 = doc.CreateElement("td")
            tempCol1.SetAttribute("WIDTH", "15%")
            tempCol1.SetAttribute("style", "color:Green;font-weight:bold;")
            ' InnerText escapes the start command, as the gaming page does for the same value.
            tempCol1.InnerText = sStartVoiceCommand

            tempCol2 = doc.CreateElement("td")
            tempCol2.SetAttribute("WIDTH", "15%")
            tempCol2.SetAttribute("style", "color:Green;font-weight:bold;")
            tempCol2.InnerXml = "triggers the API profile"

            tempCol3 = doc.CreateElement("td")
            tempCol3.SetAttribute("WIDTH", "15%")
            tempCol3.InnerXml = ""

            tempCol4 = doc.CreateElement("td")
            tempCol4.SetAttribute("WIDTH", "15%")
            tempCol4.InnerXml = ""

            tempCol5 = doc.CreateElement("td")
            tempCol5.SetAttribute("WIDTH", "15%")
            tempCol5.InnerXml = ""

            tempCol6 = doc.CreateElement("td")
            tempCol6.SetAttribute("WIDTH", "25%")
            tempCol6.InnerXml = ""

            tempRow.AppendChild(tempCol1)
            tempRow.AppendChild(tempCol2)
            tempRow.AppendChild(tempCol3)
            tempRow.AppendChild(tempCol4)
            tempRow.AppendChild(tempCol5)
            tempRow.AppendChild(tempCol6)
            html.AppendChild(tempRow)

            ' The quit section is built only when the caller passes a non-empty quit command. It
            ' repeats the start row's layout in red, after an empty separator row.
            If Not (sQuitVoiceCommand = "") Then

                tempRow = doc.CreateElement("tr")
                tempRow.SetAttribute("VALIGN", "Top")
                tempCol1 = doc.CreateElement("td")
                tempCol1.SetAttribute("WIDTH", "100%")
                tempCol1.SetAttribute("colspan", "6")
                tempRow.AppendChild(tempCol1)
                html.AppendChild(tempRow)

                tempRow = doc.CreateElement("tr")
                tempRow.SetAttribute("VALIGN", "Top")

                tempCol1 = doc.CreateElement("td")
                tempCol1.SetAttribute("WIDTH", "15%")
                tempCol1.SetAttribute("style", "color:Red;font-weight:bold;")
                tempCol1.InnerText = sQuitVoiceCommand

                tempCol2 = doc.CreateElement("td")
                tempCol2.SetAttribute("WIDTH", "15%")
                tempCol2.SetAttribute("style", "color:Red;font-weight:bold;")
                tempCol2.InnerXml = "exits the API profile"

                tempCol3 = doc.CreateElement("td")
                tempCol3.SetAttribute("WIDTH", "15%")
                tempCol3.InnerXml = ""

                tempCol4 = doc.CreateElement("td")
                tempCol4.SetAttribute("WIDTH", "15%")
                tempCol4.InnerXml = ""

                tempCol5 = doc.CreateElement("td")
                tempCol5.SetAttribute("WIDTH", "15%")
                tempCol5.InnerXml = ""

                tempCol6 = doc.CreateElement("td")
                tempCol6.SetAttribute("WIDTH", "25%")
                tempCol6.InnerXml = ""

                tempRow.AppendChild(tempCol1)
                tempRow.AppendChild(tempCol2)
                tempRow.AppendChild(tempCol3)
                tempRow.AppendChild(tempCol4)
                tempRow.AppendChild(tempCol5)
                tempRow.AppendChild(tempCol6)
                html.AppendChild(tempRow)

            End If

            ' Row holding a single line break, separating the summary block from the command table
            ' heading.
            tempRow = doc.CreateElement("tr")
            tempRow.SetAttribute("VALIGN", "Top")
            tempCol1 = doc.CreateElement("td")
            tempCol1.SetAttribute("WIDTH", "100%")
            tempCol1.SetAttribute("WIDTH", "100%")
            tempCol1.SetAttribute("colspan", "6")
            tempCol1.InnerXml = "<br/>"
            tempRow.AppendChild(tempCol1)
            html.AppendChild(tempRow)

            ' Heading row with underlined labels, in the same column order that the command loop
            ' below fills.
            tempRow = doc.CreateElement("tr")
            tempRow.SetAttribute("VALIGN", "Top")

            tempCol1 = doc.CreateElement("td")
            tempCol1.SetAttribute("WIDTH", "15%")
            tempCol1.InnerXml = "<u>Name</u>"

            tempCol2 = doc.CreateElement("td")
            tempCol2.SetAttribute("WIDTH", "15%")
            tempCol2.InnerXml = "<u>Voice Command</u>"

            tempCol3 = doc.CreateElement("td")
            tempCol3.SetAttribute("WIDTH", "15%")
            tempCol3.InnerXml = "<u># Params</u>"

            tempCol4 = doc.CreateElement("td")
            tempCol4.SetAttribute("WIDTH", "15%")
            tempCol4.InnerXml = "<u>Param (if applicable)</u>"

            tempCol5 = doc.CreateElement("td")
            tempCol5.SetAttribute("WIDTH", "15%")
            tempCol5.InnerXml = "<u>URL Param (if applicable)</u>"

            tempCol6 = doc.CreateElement("td")
            tempCol6.SetAttribute("WIDTH", "25%")
            tempCol6.InnerXml = "<u>Triggered Program Path</u>"

            tempRow.AppendChild(tempCol1)
            tempRow.AppendChild(tempCol2)
            tempRow.AppendChild(tempCol3)
            tempRow.AppendChild(tempCol4)
            tempRow.AppendChild(tempCol5)
            tempRow.AppendChild(tempCol6)
            html.AppendChild(tempRow)

            ' One row per sorted command, in this column order: title, voice command, parameter
            ' count, param, URL param and program. InnerText escapes each field, so characters
            ' such as < or & in the data appear as text instead of being parsed as markup.
            For Each command In list

                tempRow = doc.CreateElement("tr")
                tempRow.SetAttribute("VALIGN", "Top")
                tempCol1 = doc.CreateElement("td")
                tempCol1.SetAttribute("WIDTH", "15%")
                tempCol1.InnerText = command.title

                tempCol2 = doc.CreateElement("td")
                tempCol2.SetAttribute("WIDTH", "15%")
                tempCol2.InnerText = command.value

                tempCol3 = doc.CreateElement("td")
                tempCol3.SetAttribute("WIDTH", "15%")
                tempCol3.InnerText = command.numberparams

                tempCol4 = doc.CreateElement("td")
                tempCol4.SetAttribute("WIDTH", "15%")
                tempCol4.InnerText = command.param

                tempCol5 = doc.CreateElement("td")
                tempCol5.SetAttribute("WIDTH", "15%")
                tempCol5.InnerText = command.urlparam

                tempCol6 = doc.CreateElement("td")
                tempCol6.SetAttribute("WIDTH", "25%")
                tempCol6.InnerText = command.program

                tempRow.AppendChild(tempCol1)
                tempRow.AppendChild(tempCol2)
                tempRow.AppendChild(tempCol3)
                tempRow.AppendChild(tempCol4)
                tempRow.AppendChild(tempCol5)
                tempRow.AppendChild(tempCol6)
                html.AppendChild(tempRow)

            Next

            ' Searches the whole page for the td named profile_title and overwrites its text with
            ' the profile name plus " Profile". The rows added above are scanned too, but none of
            ' them has a name attribute.
            tables = doc.GetElementsByTagName("td")

            For Each listNode In tables
                html = CType(listNode, XmlElement)
                If html.GetAttribute("name") = "profile_title" Then Exit For
            Next

            html.InnerText = selectedApi.name & " Profile"

            ' Same search for the td named profile_title_sub, which receives the profile
            ' description as plain text.
            tables = doc.GetElementsByTagName("td")

            For Each listNode In tables
                html = CType(listNode, XmlElement)
                If html.GetAttribute("name") = "profile_title_sub" Then Exit For
            Next

            html.InnerText = selectedApi.description

            tables = doc.GetElementsByTagName("table")

            For Each listNode In tables
                html = CType(listNode, XmlElement)
                System.Diagnostics.Debug.Print(html.GetAttribute("name"))
                If html.GetAttribute("name") = "about1" Then Exit For
            Next

            ' Writes the modified XML back over the copied template in the data folder.
            doc.Save(VersionControl.dataFilesLoc & "\vc_api_profile.html")

            ' Runs only after Save succeeds, because any earlier exception jumps straight to the
            ' Catch.
            Utilities.ShellExecuteURL(0, Nothing, VersionControl.dataFilesLoc & "\vc_api_profile.html", Nothing, Nothing, 1)

        Catch ex As Exception
            ' Missing files, malformed XML and any other exception end up here, and the routine
            ' returns normally. Save runs only near the end, so the page on disk is left as it was
            ' at the failing step.
            RuntimeError("daltavo Error", ex.Message & vbCrLf & "mPCF+PAP" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try

    End Sub

    ''' <summary>
    ''' Writes vc_gaming_profile.html for one gaming profile. The page shows the start command, the
    ''' quit command if the profile defines one, and a two-column table of each command's name and
    ''' description. profileCommandsFile is a file name inside the data folder, and nameOfProfile
    ''' fills both title spots on the page.
    ''' </summary>
    Public Sub printGamingProfile(ByRef profileCommandsFile As String, ByRef nameOfProfile As String, ByRef sStartVoiceCommand As String)

        Dim list As New List(Of cPrintCommandSimple)
        Dim listNode As XmlNode
        Dim listCustom As XmlElement = Nothing
        Dim tempElem As XmlElement = Nothing
        Dim tempElem2 As XmlElement = Nothing
        Dim html As XmlElement = Nothing
        Dim tempRow As XmlElement
        Dim tempCol1 As XmlElement
        Dim tempCol2 As XmlElement
        Dim quitVoiceCommand As String
        Dim command As cPrintCommandSimple

        Try

            list.Clear()
            ' The quit command is not passed in. It is found while reading the commands, from the
            ' entry whose k attribute is [[quit]]; if no entry has it, the red row is left out.
            quitVoiceCommand = ""

            Dim pathTemp As String = My.Application.Info.DirectoryPath & "\"
            Dim pathData As String = VersionControl.dataFilesLoc & "\"
            If Not (Dir(pathData & "vc_gaming_profile.html", FileAttribute.Normal) = "") Then
                Kill(pathData & "vc_gaming_profile.html")
            End If
            FileCopy(pathTemp & constGamingProfileCommandsName, pathData & "vc_gaming_profile.html")

            Dim doc As New XmlDocument

            doc.Load(VersionControl.dataFilesLoc & "\" & profileCommandsFile)
            Dim commands As XmlNodeList = doc.GetElementsByTagName("c")

            ' The d attribute gives the spoken name and e the description. If several entries are
            ' marked [[quit]], the last one read wins. The quit entry also stays in the main list,
            ' so it appears both in the red row and among the sorted commands.
            For Each listNode In commands
                listCustom = CType(listNode, XmlElement)
                command = New cPrintCommandSimple
                command.displayName = listCustom.GetAttribute("d")
                command.description = listCustom.GetAttribute("e")
                list.Add(command)
                If (listCustom.GetAttribute("k") = "[[quit]]") Then
                    quitVoiceCommand = command.displayName
                End If
            Next
            list.Sort(New cPrintCommandSimple.SortByName)


            ' Reloading replaces the command file in the shared document with the copied template,
            ' so list must already hold every command.
            doc.Load(VersionControl.dataFilesLoc & "\vc_gaming_profile.html")
            Dim tables As XmlNodeList = doc.GetElementsByTagName("table")

            For Each listNode In tables
                html = CType(listNode, XmlElement)
                System.Diagnostics.Debug.Print(html.GetAttribute("name"))
                If html.GetAttribute("name") = "templ" Then Exit For
            Next

            ' Start row in green bold; the 16 and 84 percent cells span the template's two
            ' columns.
            tempRow = doc.CreateElement("tr")
            tempRow.SetAttribute("VALIGN", "Top")
            tempCol1 = doc.CreateElement("td")
            tempCol1.SetAttribute("WIDTH", "16%")
            tempCol1.SetAttribute("style", "color:Green;font-weight:bold;")
            tempCol1.InnerText = sStartVoiceCommand
            tempCol2 = doc.CreateElement("td")
            tempCol2.SetAttribute("WIDTH", "84%")
            tempCol2.SetAttribute("style", "color:Green;font-weight:bold;")
            tempCol2.InnerText = "triggers this gaming profile"
            tempRow.AppendChild(tempCol1)
            tempRow.AppendChild(tempCol2)
            html.AppendChild(tempRow)

            If Not quitVoiceCommand = "" Then
                tempRow = doc.CreateElement("tr")
                tempRow.SetAttribute("VALIGN", "Top")
                tempCol1 = doc.CreateElement("td")
                tempCol1.SetAttribute("WIDTH", "16%")
                tempCol1.SetAttribute("style", "color:Red;font-weight:bold;")
                tempCol1.InnerText = quitVoiceCommand
                tempCol2 = doc.CreateElement("td")
                tempCol2.SetAttribute("WIDTH", "84%")
                tempCol2.SetAttribute("style", "color:Red;font-weight:bold;")
                tempCol2.InnerText = "exits this gaming profile"
                tempRow.AppendChild(tempCol1)
                tempRow.AppendChild(tempCol2)
                html.AppendChild(tempRow)
            End If

            ' One plain row per sorted command, with the name in the narrow column and the
            ' description in the wide one. Both are set as escaped text.
            For Each command In list

                tempRow = doc.CreateElement("tr")
                tempRow.SetAttribute("VALIGN", "Top")
                tempCol1 = doc.CreateElement("td")
                tempCol1.SetAttribute("WIDTH", "16%")
                tempCol1.InnerText = command.displayName
                tempCol2 = doc.CreateElement("td")
                tempCol2.SetAttribute("WIDTH", "84%")
                tempCol2.InnerText = command.description
                tempRow.AppendChild(tempCol1)
                tempRow.AppendChild(tempCol2)
                html.AppendChild(tempRow)

            Next

            tables = doc.GetElementsByTagName("td")

            For Each listNode In tables
                html = CType(listNode, XmlElement)
                If html.GetAttribute("name") = "profile_title" Then Exit For
            Next

            html.InnerText = nameOfProfile & " Profile"

            ' Unlike the API page, this subtitle is looked up among u elements. The gaming
            ' template must therefore carry name="profile_title_sub" on a u tag, and it gets the
            ' same text as the main title.
            tables = doc.GetElementsByTagName("u")

            For Each listNode In tables
                html = CType(listNode, XmlElement)
                If html.GetAttribute("name") = "profile_title_sub" Then Exit For
            Next

            html.InnerText = nameOfProfile & " Profile"

            doc.Save(VersionControl.dataFilesLoc & "\vc_gaming_profile.html")

            Utilities.ShellExecuteURL(0, Nothing, VersionControl.dataFilesLoc & "\vc_gaming_profile.html", Nothing, Nothing, 1)

        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message & vbCrLf & "mPCF+PGP" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try

    End Sub

    ''' <summary>
    ''' Refreshes the general command pages. It deletes seven earlier output pages and copies seven
    ''' fresh templates. It then fills vc_web.html and vc_search.html from commands.xml, fills
    ''' vc_custom.html from commands_customfree.xml, and opens vc_basic.html. The basic, music,
    ''' bookmark and social copies are left as they came from their templates here.
    ''' </summary>
    Public Sub printCommands()

        ' One list per target table. Each command goes into at most one list, chosen by its
        ' command type and, for type 3, by its search type.
        Dim basicCommands As New List(Of cPrintCommandSimple)
        Dim webCommands1 As New List(Of cPrintCommandSimple)
        Dim webCommands2 As New List(Of cPrintCommandSimple)
        Dim searchCommands1 As New List(Of cPrintCommandSimple)
        Dim searchCommands2 As New List(Of cPrintCommandSimple)
        Dim searchCommands3 As New List(Of cPrintCommandSimple)
        Dim searchCommands4 As New List(Of cPrintCommandSimple)
        Dim customCommands As New List(Of cPrintCommandSimple)
        Dim listNode As XmlNode
        Dim listCustom As XmlElement = Nothing
        Dim tempElem As XmlElement = Nothing
        Dim tempElem2 As XmlElement = Nothing
        Dim html As XmlElement = Nothing
        Dim tempRow As XmlElement
        Dim tempCol1 As XmlElement
        Dim tempCol2 As XmlElement
        Dim command As cPrintCommandSimple

        Try
            Dim pathTemp As String = My.Application.Info.DirectoryPath & "\"
            Dim pathData As String = VersionControl.dataFilesLoc & "\"

            ' Each Dir check lets Kill run only when that page already exists, so a first run with
            ' no output pages does not fail here.
            If Not (Dir(pathData & "vc_basic.html", FileAttribute.Normal) = "") Then
                Kill(pathData & "vc_basic.html")
            End If
            If Not (Dir(pathData & "vc_web.html", FileAttribute.Normal) = "") Then
                Kill(pathData & "vc_web.html")
            End If
            If Not (Dir(pathData & "vc_custom.html", FileAttribute.Normal) = "") Then
                Kill(pathData & "vc_custom.html")
            End If
            If Not (Dir(pathData & "vc_music.html", FileAttribute.Normal) = "") Then
                Kill(pathData & "vc_music.html")
            End If
            If Not (Dir(pathData & "vc_bookmark.html", FileAttribute.Normal) = "") Then
                Kill(pathData & "vc_bookmark.html")
            End If
            If Not (Dir(pathData & "vc_search.html", FileAttribute.Normal) = "") Then
                Kill(pathData & "vc_search.html")
            End If
            If Not (Dir(pathData & "vc_social.html", FileAttribute.Normal) = "") Then
                Kill(pathData & "vc_social.html")
            End If

            FileCopy(pathTemp & constBasicCommandsName, pathData & "vc_basic.html")
            FileCopy(pathTemp & constWebCommandsName, pathData & "vc_web.html")
            FileCopy(pathTemp & constCustomCommandsName, pathData & "vc_custom.html")
            FileCopy(pathTemp & constMusicCommandsName, pathData & "vc_music.html")
            FileCopy(pathTemp & constSearchCommandsName, pathData & "vc_search.html")
            FileCopy(pathTemp & constBookmarkCommandsName, pathData & "vc_bookmark.html")
            FileCopy(pathTemp & constSocialCommandsName, pathData & "vc_social.html")


            '<!-- start template -->
            tempElem = Nothing


            Dim doc As New XmlDocument

            ' Every value read from commands.xml is passed through decryptXML before use. The
            ' element text gives the display name, and the c2 and styp attributes give the command
            ' and search types.
            doc.Load(VersionControl.dataFilesLoc & "\commands.xml")
            Dim commands As XmlNodeList = doc.GetElementsByTagName("c")

            For Each listNode In commands
                tempElem = CType(listNode, XmlElement)
                command = New cPrintCommandSimple
                command.displayName = decryptXML(listNode.InnerText)
                command.commandType = decryptXML(tempElem.GetAttribute("c2"))
                command.searchType = decryptXML(tempElem.GetAttribute("styp"))
                ' Type 1 goes to the stuff table, 2 to places and 4 to purefun. Type 3 is split by
                ' search type 1 to 4 into regular, local, spell and spell local. Any other value
                ' matches no Case and the command is never printed. Example: c2 decrypting to "3"
                ' and styp to "2" puts the command in searchCommands2 and then in the local table.
                Select Case command.commandType
                    Case "1"
                        basicCommands.Add(command)
                    Case "2"
                        webCommands1.Add(command)
                    Case "3"
                        Select Case command.searchType
                            Case 1
                                searchCommands1.Add(command)
                            Case 2
                                searchCommands2.Add(command)
                            Case 3
                                searchCommands3.Add(command)
                            Case 4
                                searchCommands4.Add(command)
                        End Select
                    Case "4"
                        webCommands2.Add(command)
                End Select
            Next
            basicCommands.Sort(New cPrintCommandSimple.SortByName)
            webCommands1.Sort(New cPrintCommandSimple.SortByName)
            webCommands2.Sort(New cPrintCommandSimple.SortByName)

            ' Reloading the shared document with the web page discards commands.xml, which is why
            ' every list is filled before this point. The basic list is printed on this web page,
            ' in the stuff table.
            doc.Load(VersionControl.dataFilesLoc & "\vc_web.html")

            ' tableTag is passed ByRef and reused for each call. webCmdColumn does not change it,
            ' so each new assignment is what picks the target table.
            Dim tableTag As String = "stuff"
            webCmdColumn(basicCommands, tableTag, doc)

            tableTag = "places"
            webCmdColumn(webCommands1, tableTag, doc)

            tableTag = "purefun"
            webCmdColumn(webCommands2, tableTag, doc)

            doc.Save(VersionControl.dataFilesLoc & "\vc_web.html")

            searchCommands1.Sort(New cPrintCommandSimple.SortByName)
            searchCommands2.Sort(New cPrintCommandSimple.SortByName)
            searchCommands3.Sort(New cPrintCommandSimple.SortByName)
            searchCommands4.Sort(New cPrintCommandSimple.SortByName)

            ' The same document now holds the search page. Its four tables are filled from the
            ' four search lists and then saved.
            doc.Load(VersionControl.dataFilesLoc & "\vc_search.html")

            tableTag = "regular"
            webCmdColumn(searchCommands1, tableTag, doc)

            tableTag = "local"
            webCmdColumn(searchCommands2, tableTag, doc)

            tableTag = "spell"
            webCmdColumn(searchCommands3, tableTag, doc)

            tableTag = "spell local"
            webCmdColumn(searchCommands4, tableTag, doc)

            doc.Save(VersionControl.dataFilesLoc & "\vc_search.html")


            ' Custom commands come from a separate file that is read without decryptXML. The d
            ' attribute is the display name, and u is stored in commandType and shown as the
            ' second column. This list is not sorted, so its rows follow file order.
            doc.Load(VersionControl.dataFilesLoc & "\commands_customfree.xml")
            commands = doc.GetElementsByTagName("c")
            If commands.Count > 0 Then
                For Each listNode In commands
                    listCustom = CType(listNode, XmlElement)
                    command = New cPrintCommandSimple
                    command.displayName = listCustom.GetAttribute("d")
                    command.commandType = listCustom.GetAttribute("u")
                    customCommands.Add(command)
                Next
            End If

            ' Loads the custom page and finds its templ table; the custom rows or the placeholder
            ' row are appended to it.
            doc.Load(VersionControl.dataFilesLoc & "\vc_custom.html")
            Dim tables As XmlNodeList = doc.GetElementsByTagName("table")

            For Each listNode In tables
                html = CType(listNode, XmlElement)
                If html.GetAttribute("name") = "templ" Then Exit For
            Next

            ' When the file has no c entries at all, a single placeholder row is written instead
            ' of a table of commands.
            If customCommands.Count = 0 Then
                tempRow = doc.CreateElement("tr")
                tempRow.SetAttribute("VALIGN", "Top")
                tempCol1 = doc.CreateElement("td")
                tempCol1.SetAttribute("WIDTH", "25%")
                tempCol1.InnerText = "There are no custom commands"
                tempCol2 = doc.CreateElement("td")
                tempCol2.SetAttribute("WIDTH", "75%")
                tempCol2.InnerText = ""
                tempRow.AppendChild(tempCol1)
                tempRow.AppendChild(tempCol2)
                html.AppendChild(tempRow)
            Else
                ' Entries missing either d or u are skipped. A file whose entries are all
                ' incomplete therefore gives an empty table and no placeholder row.
                Dim iTemp As Integer
                For Each command In customCommands
                    If (command.displayName = "" OrElse command.commandType = "") Then
                        iTemp = 0
                    Else
                        iTemp = 1
                    End If
                    ' iTemp is an Integer used as a condition, which Option Strict Off allows. 0
                    ' converts to False and 1 to True.
                    If iTemp Then
                        tempRow = doc.CreateElement("tr")
                        tempRow.SetAttribute("VALIGN", "Top")
                        tempCol1 = doc.CreateElement("td")
                        tempCol1.SetAttribute("WIDTH", "25%")
                        tempCol1.InnerText = command.displayName
                        tempCol2 = doc.CreateElement("td")
                        tempCol2.SetAttribute("WIDTH", "75%")
                        tempCol2.InnerText = command.commandType
                        tempRow.AppendChild(tempCol1)
                        tempRow.AppendChild(tempCol2)
                        html.AppendChild(tempRow)
                    End If
                Next
            End If

            doc.Save(VersionControl.dataFilesLoc & "\vc_custom.html")

            ' Only the basic page is opened; the web, search and custom pages are saved but not
            ' opened by this routine.
            Utilities.ShellExecuteURL(0, Nothing, VersionControl.dataFilesLoc & "\vc_basic.html", Nothing, Nothing, 1)

        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message & vbCrLf & "mPCF_PC" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try

    End Sub


    ''' <summary>
    ''' Appends one single-cell row for each non-empty display name to the table in xmlDoc whose
    ''' name attribute equals sTag. It changes only the in-memory document, so the caller must Save
    ''' afterwards. Errors are reported here, so a failure in one table does not stop the caller
    ''' from filling the next.
    ''' </summary>
    Private Sub webCmdColumn(ByRef lst As List(Of cPrintCommandSimple), ByRef sTag As String, ByRef xmlDoc As XmlDocument)
        Try
            Dim tempRow As XmlElement
            Dim tempCol1 As XmlElement
            Dim html As XmlElement = Nothing
            Dim listNode As XmlNode
            Dim tables As XmlNodeList = xmlDoc.GetElementsByTagName("table")

            ' If no table matches sTag, html ends on the last table in the page. With no tables it
            ' stays Nothing, and the first AppendChild throws into the Catch.
            For Each listNode In tables
                html = CType(listNode, XmlElement)
                If html.GetAttribute("name") = sTag Then Exit For
            Next

            ' Entries with an empty display name are skipped, so lst can be empty or partly blank
            ' without adding empty rows.
            For Each command As cPrintCommandSimple In lst
                If Not (command.displayName = "") Then
                    tempRow = xmlDoc.CreateElement("tr")
                    tempRow.SetAttribute("VALIGN", "Top")
                    tempCol1 = xmlDoc.CreateElement("td")
                    ' InnerText escapes the name so markup characters in it show as text.
                    tempCol1.InnerText = command.displayName
                    tempRow.AppendChild(tempCol1)
                    html.AppendChild(tempRow)
                End If
            Next

        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message & vbCrLf & "mPCF_WCC" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
    End Sub


End Module
