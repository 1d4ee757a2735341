''' <summary>
''' Builds a diagnostic error report and sends it as a form-encoded POST to a fixed error-report
''' endpoint. DiagnoseHttpActivation is the entry point. It reads the application's configuration
''' and grammar files from the roaming ApplicationData folder and from My Documents, and adds system
''' details taken from .NET OperatingSystem, Get_User_Name, the locale APIs and ListSpeechEngines.
''' It also asks the user for an email address and comments. Each helper catches its own exceptions
''' and passes them to RuntimeError, so a failing helper yields Nothing instead of stopping the
''' report.
''' </summary>
Module modDiagnostics

    ''' <summary>
    ''' Holds the email address typed into DiagnoseHttpActivation's first prompt; because it is
    ''' module-level, the last entered value persists after the call returns.
    ''' </summary>
    Private gsDiagnosticEmail As String
    ''' <summary>
    ''' Inside DiagnoseHttpActivation this field is shadowed by the ByRef parameter of the same
    ''' name, so the posted "headers" value comes from that argument rather than from this field.
    ''' </summary>
    Public sResponseHeaders As String


#Region "constants"
    ''' <summary>
    ''' Managed layout passed ByRef to GetVersionExA; szCSDVersion is marshalled as a fixed
    ''' 128-character array so the unmanaged size matches what the API expects, and
    ''' OSVersionInfoSize must be filled in before the call.
    ''' </summary>
    Private Structure OSVERSIONINFO
        Public OSVersionInfoSize As Int32
        Public MajorVersion As Int32
        Public MinorVersion As Int32
        Public BuildNumber As Int32
        Public PlatformId As Int32
        <VBFixedString(128), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=128)> _
        Public szCSDVersion() As Char
    End Structure

    Private Structure OSVERSIONINFOEX
        Public dwOSVersionInfoSize As Integer
        Public dwMajorVersion As Integer
        Public dwMinorVersion As Integer
        Public dwBuildNumber As Integer
        Public dwPlatformId As Integer
        <VBFixedString(128), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=128)> _
        Public szCSDVersion() As Char
        Public wServicePackMajor As Short
        Public wServicePackMinor As Short
        Public wSuiteMask As Short
        Public wProductType As Byte
        Public wReserved As Byte
    End Structure
    Private Const FILE_ATTRIBUTE_NORMAL = 128
    ''' <summary>
    ''' Shell folder identifiers of the kind accepted by SHGetSpecialFolderLocation; Get_User_Name
    ''' reuses the value 25 of CSIDL_COMMON_DESKTOPDIRECTORY as a character count.
    ''' </summary>
    Private Const CSIDL_STARTUP As Int32 = 7
    Private Const CSIDL_COMMON_APPDATA As Int32 = 35
    Private Const CSIDL_COMMON_DESKTOPDIRECTORY As Int32 = 25
    Private Const CSIDL_DESKTOPDIRECTORY As Int16 = 8
    Private Const CSIDL_COMMON_STARTUP As Int32 = 24
    Private Const CSIDL_PROGRAM_FILES As Int32 = 38
    Private Const CSIDL_PROGRAM_FILES_COMMON As Int32 = 43
    Public Const CSIDL_MY_PICTURES As Int32 = 39
    Private Declare Function GetLocaleInfo Lib "kernel32" Alias "GetLocaleInfoA" (ByVal Locale As Int32, ByVal LCType As Int32, ByVal lpLCData As String, ByVal cchData As Int32) As Int32
    Private Declare Function GetSystemDefaultLCID Lib "kernel32" Alias "GetSystemDefaultLCID" () As Int32
    Private Declare Function GetUserDefaultLangID Lib "kernel32" Alias "GetUserDefaultLangID" () As Int16
    ''' <summary>
    ''' SHGetSpecialFolderLocation returns a PIDL through ppidl, SHGetPathFromIDList turns a PIDL
    ''' into a path string, and CoTaskMemFree releases the PIDL memory afterwards.
    ''' </summary>
    Public Declare Function apiSHGetSpecialFolderLocation Lib "shell32" Alias "SHGetSpecialFolderLocation" (ByVal hwndOwner As Int32, ByVal nFolder As Int32, ByRef ppidl As Int32) As Int32
    Public Declare Function apiSHGetPathFromIDList Lib "shell32" Alias "SHGetPathFromIDList" (ByRef pidl As Int32, ByVal pszPath As String) As Int32
    Public Declare Sub sapiCoTaskMemFree Lib "ole32" Alias "CoTaskMemFree" (ByVal pv_Renamed As Integer)
    ''' <summary>
    ''' Both file constants start with a backslash so they can be appended directly to a folder
    ''' path, as DiagnoseHttpActivation does with dataFilesLoc.
    ''' </summary>
    Public Const constCCFILE = "\commands.xml"
    Public Const constIniFILE = "\mouse.ini"
    ''' <summary>
    ''' ANSI GetUserNameA writes a null-terminated name into the caller's preallocated string; nSize
    ''' goes in as the buffer length and comes back as the count written.
    ''' </summary>
    Public Declare Function GetUserName Lib "advapi32.dll" Alias "GetUserNameA" (ByVal lpBuffer As String, ByRef nSize As Integer) As Integer
    Private Declare Function GetVersionEx Lib "kernel32" Alias "GetVersionExA" (ByRef lpVersionInformation As OSVERSIONINFO) As Int32
#End Region

    ''' <summary>
    ''' Returns a label plus raw numbers in the form "label v. platform.major.minor build N"; for
    ''' example platform 2, major 6, minor 1 and build 7601 gives "Win Seven v. 2.6.1 build 7601".
    ''' After an exception it reports through RuntimeError and returns Nothing.
    ''' </summary>
    Public Function GetWindowsVersion2() As String
        Try
            Dim sOSV As String
            Dim sOSVClean As String
            Const VER_PLATFORM_WIN32s As Int32 = 0
            Const VER_PLATFORM_WIN32_WINDOWS As Int32 = 1
            Const VER_PLATFORM_WIN32_NT As Int32 = 2
            Dim tOSVI As OSVERSIONINFO, bRet As Boolean
            sOSVClean = ""
            ' The API reads this size field to know which structure it was given; Len measures the
            ' VB structure including the 128-character fixed string.
            tOSVI.OSVersionInfoSize = Len(tOSVI)
            ' The success flag is stored, but the fields are formatted whatever it holds; if the
            ' call fails they stay zero, producing "0.0.0", which falls to "Unknown".
            bRet = (GetVersionEx(tOSVI) <> 0)
            Dim sOSVAll As String
            sOSVAll = ""
            sOSVAll = tOSVI.PlatformId & "." & tOSVI.MajorVersion & "." & tOSVI.MinorVersion & " build " & tOSVI.BuildNumber
            sOSV = tOSVI.PlatformId & "." & tOSVI.MajorVersion & "." & tOSVI.MinorVersion
            sOSVClean = ""
            ' Matches only these exact platform.major.minor keys, so any version not listed, such
            ' as 6.2 or 10.0, is labelled "Unknown" while still showing its raw numbers.
            Select Case sOSV
                Case "1.4.0"
                    sOSVClean = "Win 95"
                Case "1.4.10"
                    sOSVClean = "Win 98"
                Case "1.4.90"
                    sOSVClean = "Win ME"
                Case "2.3.51"
                    sOSVClean = "Win NT 3"
                Case "2.4.0"
                    sOSVClean = "Win NT 4"
                Case "2.5.0"
                    sOSVClean = "Win 2000"
                Case "2.5.1"
                    sOSVClean = "Win XP"
                Case "2.6.0"
                    sOSVClean = "Win Vista"
                Case "2.6.1"
                    sOSVClean = "Win Seven"
                Case Else
                    sOSVClean = "Unknown"
            End Select
            GetWindowsVersion2 = sOSVClean & " v. " & sOSVAll
        Catch eR As Exception
            RuntimeError("daltavo Error", eR.Message & vbCrLf & "mD_GWV2" & vbCrLf & "err", "", "", eR.StackTrace, "", False)
        End Try
    End Function
    ''' <summary>
    ''' Gathers the file contents, system details and user input, then posts them in one request;
    ''' the ByRef parameters are only read here, and buginfo is both shown in the email prompt and
    ''' posted.
    ''' </summary>
    Public Sub DiagnoseHttpActivation(ByRef spostparams As String, ByRef sverify As String, ByRef sResponseHeaders As String, Optional ByRef buginfo As String = "", Optional ByRef fxnVars As String = "", Optional ByRef exStackTrace As String = "")
        Try
            Dim sResponse As String
            Dim sfile, sdirectory, sfileloc, sdata As String, waveLen As Long
            Dim sCM As String
            Dim sCSIDL_Personal As String
            Dim lenCustGrammar As Long
            Dim doesCustGrammarfileExist As Boolean
            Dim doesCustGrammarfile2Exist As Boolean
            Dim doesCustGrammarfileExist3 As Boolean
            Dim doesCustGrammarfileExist4 As Boolean
            Dim lenCustGrammar3 As Long
            Dim lenCustGrammar4 As Long
            Dim sLine As String
            Dim sGrammarData As String
            Dim doesCommandsFileExist As Boolean
            Dim lenCommands As Long
            Dim doesIniFileExist As Boolean
            Dim doesIni2FileExist As Boolean
            Dim sAPIData As String
            Dim sProfilesData As String
            Dim sAPIMyDocsData As String
            Dim sAPIProfileMyDocsData As String
            Dim sProfilesMyDocsData As String
            Dim sMyDocsApiData As String
            Dim sDiagnostics As String
            Dim lenIni As Long
            Dim doesProfilesFileExist, doesApiFileExist As Boolean
            Dim doesProfilesMyDocsFileExist, doesApiMyDocsFileExist As Boolean
            Dim objOS As OperatingSystem
            sResponse = ""
            sfile = ""
            sLine = ""
            sCSIDL_Personal = ""
            sMyDocsApiData = ""
            sProfilesMyDocsData = ""
            sProfilesData = ""
            sAPIData = ""
            sDiagnostics = ""
            sdirectory = ""
            sfileloc = ""
            sGrammarData = ""
            sCM = ""
            sdata = ""
            sAPIMyDocsData = ""
            sAPIProfileMyDocsData = ""
            ' Assigns the shared dataFilesLoc, so any other code reading it afterwards sees this
            ' ApplicationData-based folder.
            dataFilesLoc = GetSpecialFolderLocation(System.Environment.SpecialFolder.ApplicationData) & "\daltavo"
            sCSIDL_Personal = GetSpecialFolderLocation(System.Environment.SpecialFolder.Personal)
            ' All existence checks run up front and each flag gates one read below; a missing file
            ' leaves its text empty and its length at the Long default of 0.
            doesCustGrammarfileExist = findFile(dataFilesLoc & "\commands_customfree.xml")
            doesCustGrammarfile2Exist = findFile(dataFilesLoc & "\en_CLICK.XML")
            doesCustGrammarfileExist3 = findFile(sCSIDL_Personal & "\commands_customfree.xml")
            doesCustGrammarfileExist4 = findFile(sCSIDL_Personal & "\daltavo\commands_customfree.xml")
            doesCommandsFileExist = findFile(dataFilesLoc & constCCFILE)
            doesIniFileExist = findFile(dataFilesLoc & constIniFILE)
            doesProfilesFileExist = findFile(dataFilesLoc & "\profiles.xml")
            doesApiFileExist = findFile(dataFilesAPI & "\api.xml")
            doesProfilesMyDocsFileExist = findFile(sCSIDL_Personal & "\daltavo\profiles.xml")
            doesApiMyDocsFileExist = findFile(sCSIDL_Personal & "\daltavo\api.xml")
            doesIni2FileExist = findFile(sCSIDL_Personal & "\daltavo\mouse2.ini")
            Dim sGrammar2D As String
            sGrammar2D = ""
            If VersionControl.isTraceLogging = True Then
                Call tracelog.traceLogControl(False)
            End If
            ' Every read uses file number 1, so each FileClose must run before the next FileOpen.
            ' Input splits on commas and line ends, so delimiters are not kept in the accumulated
            ' text.
            If doesCustGrammarfile2Exist = True Then
                FileOpen(1, dataFilesLoc & "\\" & "en_CLICK.XML", OpenMode.Input)   ' Open file for input.
                Do Until EOF(1)
                    Input(1, sLine)
                    sGrammarData = sGrammarData & sLine
                Loop
                FileClose(1)
                ' The size of en_CLICK.XML goes into waveLen, which the report labels "G Data".
                waveLen = FileLen(dataFilesLoc & "\\" & "en_CLICK.XML")
            End If
            If doesCustGrammarfileExist = True Then
                FileOpen(1, dataFilesLoc & "\\" & "commands_customfree.xml", OpenMode.Input) ' Open file for input.
                Do Until EOF(1)
                    Input(1, sLine)
                    sCM = sCM & sLine
                Loop
                FileClose(1)
                lenCustGrammar = FileLen(dataFilesLoc & "\\" & "commands_customfree.xml")
            End If
            If doesCustGrammarfileExist3 = True Then
                FileOpen(1, sCSIDL_Personal & "\\" & "commands_customfree.xml", OpenMode.Input) ' Open file for input.
                Do Until EOF(1)
                    Input(1, sLine)
                    sAPIMyDocsData = sAPIMyDocsData & sLine
                Loop
                FileClose(1)
                lenCustGrammar3 = FileLen((sCSIDL_Personal & "\" & "commands_customfree.xml"))
            End If
            If doesCustGrammarfileExist4 = True Then
                FileOpen(1, sCSIDL_Personal & "\" & "daltavo\commands_customfree.xml", OpenMode.Input) ' Open file for input.
                Do Until EOF(1)
                    Input(1, sLine)
                    ' From this read onward a space is inserted between fields, unlike the three
                    ' reads above, which join them directly.
                    sAPIProfileMyDocsData = sAPIProfileMyDocsData & " " & sLine
                Loop
                FileClose(1)
                lenCustGrammar4 = FileLen((sCSIDL_Personal & "\daltavo\commands_customfree.xml"))
            End If
            If doesCommandsFileExist = True Then
                FileOpen(1,
                         dataFilesLoc & "\\" & "commands.xml", OpenMode.Input) ' Open file for input.
                Do Until EOF(1)
                    Input(1, sLine)
                    sdata = sdata & sLine
                Loop
                FileClose(1)
                lenCommands = FileLen(dataFilesLoc & "\\" & "commands.xml")
            End If
            If doesIniFileExist = True Then
                FileOpen(1, dataFilesLoc & "\\" & "mouse.ini", OpenMode.Input)   ' Open file for input.
                Do Until EOF(1)
                    Input(1, sLine)
                    ' The mouse.ini text is built into two strings; sdirectory is the one posted
                    ' as "ini".
                    sfile = sfile & " " & sLine
                    sdirectory = sdirectory & " " & sLine
                Loop
                FileClose(1)
                lenIni = FileLen(dataFilesLoc & "\\" & "mouse.ini")
            End If
            ' No length is recorded for mouse2.ini; only its text is posted as "ini2".
            If doesIni2FileExist = True Then
                FileOpen(1, sCSIDL_Personal & "\daltavo\mouse2.ini", OpenMode.Input) ' Open file for input.
                Do Until EOF(1)
                    Input(1, sLine)
                    sfileloc = sfileloc & " " & sLine
                Loop
                FileClose(1)

            End If
            If doesProfilesFileExist = True Then
                FileOpen(1, dataFilesLoc & "\profiles.xml", OpenMode.Input) ' Open file for input.
                Do Until EOF(1)
                    Input(1, sLine)
                    sProfilesData = sProfilesData & " " & sLine
                Loop
                FileClose(1)
            End If
            If doesApiFileExist = True Then
                FileOpen(1, dataFilesLoc & "\api\api.xml", OpenMode.Input) ' Open file for input.
                Do Until EOF(1)
                    Input(1, sLine)
                    sAPIData = sAPIData & " " & sLine
                Loop
                FileClose(1)
            End If
            If doesProfilesMyDocsFileExist = True Then
                FileOpen(1, sCSIDL_Personal & "\daltavo\profiles.xml", OpenMode.Input) ' Open file for input.
                Do Until EOF(1)
                    Input(1, sLine)
                    sProfilesMyDocsData = sProfilesMyDocsData & " " & sLine
                Loop
                FileClose(1)
            End If
            If doesApiMyDocsFileExist = True Then
                FileOpen(1, sCSIDL_Personal & "\daltavo\api.xml", OpenMode.Input) ' Open file for input.
                Do Until EOF(1)
                    Input(1, sLine)
                    sMyDocsApiData = sMyDocsApiData & " " & sLine
                Loop
                FileClose(1)
            End If
            ' The OS description here comes from .NET's OperatingSystem and is separate from the
            ' GetWindowsVersion2 string.
            objOS = System.Environment.OSVersion
            Dim osstring As String
            osstring = ""
            osstring = osstring & " OS Version: " & objOS.Version.ToString
            osstring = osstring & ", OS Platoform: " & objOS.Platform.ToString
            osstring = osstring & ", OS SP: " & objOS.ServicePack.ToString
            osstring = osstring & ", OS Version String: " & objOS.VersionString.ToString
            ' Report lines are separated by vbCr, which is replaced with spaces before the text is
            ' posted as "other".
            sDiagnostics = "Date:             " & Now
            sDiagnostics &= vbCr & "Cur User:       " & Get_User_Name()
            sDiagnostics &= vbCr & "OS:                " & osstring
            sDiagnostics &= vbCr & "Data Path:     " & dataFilesLoc
            sDiagnostics &= vbCr & "MyDocs:        " & sCSIDL_Personal
            ' Each line shows the existence flag as True/False followed by the byte length, which
            ' reads 0 for a missing file.
            sDiagnostics &= vbCr & "Cust Data:     " & (doesCustGrammarfileExist) & "  size=" & lenCustGrammar & " bytes"
            sDiagnostics &= vbCr & "Cust Data:     " & (doesCustGrammarfileExist3) & "  size=" & lenCustGrammar3 & " bytes"
            sDiagnostics &= vbCr & "Cust tData :   " & (doesCustGrammarfileExist4) & "  size=" & lenCustGrammar4 & " bytes"
            sDiagnostics &= vbCr & "G Data :        " & (doesCustGrammarfile2Exist) & "  size=" & waveLen & " bytes"
            sDiagnostics &= vbCr & "CC Data :      " & (doesCommandsFileExist) & "  size=" & lenCommands & " bytes"
            sDiagnostics &= vbCr & "I Data :          " & (doesIniFileExist) & "  size=" & lenIni & " bytes"
            sDiagnostics &= vbCr & "64bit: " & is64bit
            Dim lCurrentLocale As Int32
            Dim sCurrentLocale As String
            lCurrentLocale = GetSystemDefaultLCID()
            ' The posted locale is built from fresh API calls as "LCID / LangID", for example
            ' "1033 / 1033", and is appended to the body without URLEncode.
            sCurrentLocale = GetSystemDefaultLCID() & " / " & CStr(GetUserDefaultLangID)
            Dim sBuildType As String
            ' The condition is constant False, so sBuildType always takes the Else value.
            If (True = False) Then
                sBuildType = "beta"
            Else
                sBuildType = "develpment-voicecmd.example-2.0.2"
            End If
            ' InputBox returns an empty string when the user cancels, and that empty value is
            ' stored and posted unchanged.
            gsDiagnosticEmail = InputBox(buginfo & vbCrLf & vbCrLf & "Please enter your email address so that we can reference diagnostic information from this error as yours.", "AN ERROR OCCURRED")
            Dim sComments As String
            sComments = InputBox("Please enter any comments or additional information about the error that may be helpful, such as how you generated the error.", "AN ERROR OCCURRED")
            'get stacktrace readout
            Dim st As New System.Diagnostics.StackTrace(True)
            Dim sThisMethodStackString As String
            Dim sThisMethodStackString2 As String
            sThisMethodStackString = ""
            sThisMethodStackString2 = ""
            For iStackCount As Int32 = 0 To st.FrameCount - 1
                Dim sf As System.Diagnostics.StackFrame = st.GetFrame(iStackCount)
                ' A frame that throws while its details are formatted is skipped by the empty
                ' Catch, so the remaining frames are still listed.
                Try

                    sThisMethodStackString2 = sThisMethodStackString2 & sThisMethodStackString & " File: {0}" & sf.GetFileName & vbNewLine
                    sThisMethodStackString2 = sThisMethodStackString2 & sThisMethodStackString & " Line Number: {0}" & sf.GetFileLineNumber.ToString & vbNewLine
                    sThisMethodStackString2 = sThisMethodStackString2 & sThisMethodStackString & " Method: {0}" & sf.GetMethod.ToString & vbNewLine
                Catch ex As Exception

                End Try
            Next
            ' The body is application/x-www-form-urlencoded style "name=value" pairs joined by
            ' "&"; every value except langlocale and buildtype passes through URLEncode.
            Dim spostparams2 As String
            spostparams2 = ""
            spostparams2 = spostparams2 & "spostparams=" & URLEncode(spostparams)
            spostparams2 = spostparams2 & "&sverify=" & URLEncode(sverify)
            spostparams2 = spostparams2 & "&ini=" & URLEncode(sdirectory)
            spostparams2 = spostparams2 & "&ini2=" & URLEncode(sfileloc)
            spostparams2 = spostparams2 & "&grammar=" & URLEncode(sGrammarData)
            spostparams2 = spostparams2 & "&ccommands=" & URLEncode(sCM)
            spostparams2 = spostparams2 & "&commands=" & URLEncode(sdata)
            spostparams2 = spostparams2 & "&other=" & URLEncode(Replace((sDiagnostics), vbCr, " "))
            spostparams2 = spostparams2 & "&ccommands_mydocs=" & URLEncode(sAPIMyDocsData)
            spostparams2 = spostparams2 & "&ccommands_mydocstazti=" & URLEncode(sAPIProfileMyDocsData)
            ' If ListSpeechEngines fails it reports its own error and returns Nothing, and the
            ' report is still assembled and sent.
            spostparams2 = spostparams2 & "&engines=" & URLEncode(ListSpeechEngines())
            spostparams2 = spostparams2 & "&langlocale=" & sCurrentLocale
            spostparams2 = spostparams2 & "&email=" & URLEncode(gsDiagnosticEmail)
            spostparams2 = spostparams2 & "&headers=" & URLEncode(sResponseHeaders)
            spostparams2 = spostparams2 & "&buginfo=" & URLEncode(buginfo)
            spostparams2 = spostparams2 & "&buildtype=" & sBuildType
            spostparams2 = spostparams2 & "&comments=" & URLEncode(sComments)
            spostparams2 = spostparams2 & "&gamingprofile=" & URLEncode(sProfilesData)
            spostparams2 = spostparams2 & "&apiprofile=" & URLEncode(sAPIData)
            spostparams2 = spostparams2 & "&gamingprofilemydocs=" & URLEncode(sProfilesMyDocsData)
            spostparams2 = spostparams2 & "&apiprofilemydocs=" & URLEncode(sMyDocsApiData)
            ' The caller's exception stack and the stack captured here are joined with a "   ::::
            ' " separator in a single field.
            spostparams2 = spostparams2 & "&stacktrace=" & URLEncode(exStackTrace & "   ::::   " & sThisMethodStackString2)
            spostparams2 = spostparams2 & "&fxn_vars=" & URLEncode(fxnVars)
            Dim sServerFolder As String
            sServerFolder = "https://www.voicecmd.example/2.0_errorreports/error.php"
            ' The server response is stored in sResponse and not examined further in this method.
            sResponse = postToWeb(sServerFolder, spostparams2)
        Catch eR As Exception
            ' Any exception before the post ends the method here, so no report is sent for that
            ' attempt.
            RuntimeError("daltavo Error", eR.Message & vbCrLf & "mD_DHA" & vbCrLf & "err", "", "", eR.StackTrace, "", False)
        End Try
    End Sub
    ''' <summary>
    ''' Reserves 25 spaces, lets GetUserNameA fill them, and returns the text before the first
    ''' Chr(0). If no null is found, InStr gives 0 and Left receives -1; the resulting exception is
    ''' reported and the function returns Nothing.
    ''' </summary>
    Public Function Get_User_Name() As String
        Try
            Dim lpBuff As String
            Dim lSize As Integer
            Dim sName As String
            lpBuff = Space(CSIDL_COMMON_DESKTOPDIRECTORY)
            lSize = GetUserName(lpBuff, CSIDL_COMMON_DESKTOPDIRECTORY)
            sName = Left(lpBuff, InStr(lpBuff, Chr(0)) - 1)
            Get_User_Name = sName
        Catch eR As Exception
            RuntimeError("daltavo Error", eR.Message & vbCrLf & "mD_GUN" & vbCrLf & "err", "", "", eR.StackTrace, "", False)
        End Try
    End Function

    ''' <summary>
    ''' Creates an in-process SAPI recognizer, enumerates the installed recognizer tokens and joins
    ''' their descriptions, each prefixed with "/", so two engines A and B give "/A/B". The result
    ''' is empty when there are none, and Nothing after an exception.
    ''' </summary>
    Private Function ListSpeechEngines() As String
        Try
            Dim acValue As Int16
            Dim sResult As String
            sResult = ""
            Dim srMyGrammarRecognizer As SpeechLib.ISpeechRecognizer
            Dim sobtAvailableRecognizers As SpeechLib.ISpeechObjectTokens
            Dim oAvailableToken As SpeechLib.SpObjectToken
            srMyGrammarRecognizer = New SpeechLib.SpInprocRecognizerClass
            sobtAvailableRecognizers = srMyGrammarRecognizer.GetRecognizers("", "")
            acValue = 0
            For Each oAvailableToken In sobtAvailableRecognizers
                ' The description is fetched by index acValue, which advances once per loop pass,
                ' so pass k reads the k-th token; GetDescription(0) asks for the default-locale
                ' description.
                sResult = sResult & "/" & sobtAvailableRecognizers.Item(acValue).GetDescription(0)

                acValue = acValue + 1
            Next
            ListSpeechEngines = sResult
        Catch eR As Exception
            RuntimeError("daltavo Error", eR.Message & vbCrLf & "mD_LSE" & vbCrLf & "err", "", "", eR.StackTrace, "", False)
        End Try
    End Function


End Module
