' Startup and shared helpers for a speech-driven desktop app. Main prepares the data and Documents
' folders, reads settings from mouse.ini, works out the registration state, may run the updater,
' merges user files from Documents into the data folder, starts the speech engine, and then enters
' the message loop. Settings go through readINI and writeINI, which call the Windows
' profile-string API on dataFilesLoc\mouse.ini, so dataFilesLoc must be set before either runs.
' The module also holds the global state that forms and other modules read directly, the Win32
' declarations, the XML merge routines for custom commands, profiles and API entries, the dialog
' helpers, and RuntimeError, which sends diagnostics and guards against reporting its own
' failures.
Imports System.Runtime.InteropServices
Imports System.Xml
Imports System.IO
Imports System.Net
Imports System.Text

''' <summary>
''' Members of a Module are shared for the life of the process. Forms and other modules read and
''' write these fields directly, so a value set in Main stays visible everywhere until the process
''' ends.
''' </summary>
Module Utilities

    'Contains all program constants
    Public oManageTrial As ManageTrial
    ''' <summary>
    ''' Holds four numbered ad slots with the same layout. Each slot has five string fields, and
    ''' there are three groups of DateTime stamps with one stamp per slot.
    ''' </summary>
    Public Structure adInformation
        Dim Ad1 As String
        Dim showAd1 As String
        Dim AdUrl1 As String
        Dim AdCoupon1 As String
        Dim swfAdAlt1 As String

        Dim Ad2 As String
        Dim showAd2 As String
        Dim AdUrl2 As String
        Dim AdCoupon2 As String
        Dim swfAdAlt2 As String

        Dim Ad3 As String
        Dim showAd3 As String
        Dim AdUrl3 As String
        Dim AdCoupon3 As String
        Dim swfAdAlt3 As String

        Dim Ad4 As String
        Dim showAd4 As String
        Dim AdUrl4 As String
        Dim AdCoupon4 As String
        Dim swfAdAlt4 As String

        Dim LastModAd1 As DateTime
        Dim LastModAd2 As DateTime
        Dim LastModAd3 As DateTime
        Dim LastModAd4 As DateTime

        Dim LastModAd1_alt As DateTime
        Dim LastModAd2_alt As DateTime
        Dim LastModAd3_alt As DateTime
        Dim LastModAd4_alt As DateTime

        Dim LastModCoupon1 As DateTime
        Dim LastModCoupon2 As DateTime
        Dim LastModCoupon3 As DateTime
        Dim LastModCoupon4 As DateTime
    End Structure
    ''' <summary>
    ''' adInfo and curAd are two separate values of a Structure type. Assigning one to the other
    ''' copies every field, so a later change to curAd does not alter adInfo.
    ''' </summary>
    Public adInfo As adInformation
    Public curAd As adInformation

    ''' <summary>
    ''' Every field is a String, so numeric details such as age are kept as text and must be
    ''' converted by whoever reads them.
    ''' </summary>
    Public Structure pingVariables
        Dim zip As String
        Dim email As String
        Dim age As String
        Dim sex As String
        Dim country As String
        Dim state As String
        Dim language As String
        Dim version As String
        Dim edition As String
        Dim ID As String
        Dim productid As String
        Dim type As String
        Dim client As String
        Dim operatingsystem As String
        Dim oem As String
        Dim city As String
    End Structure

    ''' <summary>
    ''' Main fills rsp by splitting a '|'-separated reply and taking fields by fixed index: 5 for
    ''' daysBwUpdate, 2 to 4 for the new-version title, message and link, 14 for newExeVersion, and
    ''' so on. The DateTime members are assigned from strings, so those fields must hold text that
    ''' the current culture can parse as a date, or the assignment throws.
    ''' </summary>
    Public Structure serverResponse
        Dim surveyComplDate As String
        Dim surveysCompl As String
        Dim daysBwUpdate As String
        Dim newVersTitle As String
        Dim newVersMsg As String
        Dim newVersLink As String
        Dim newVersCommands As String
        Dim newSplashSWF As String
        Dim newControlWindowSWF As String
        Dim newExeVersion As String
        Dim sLastModifiedVc As String
        Dim sLastModifiedVcClient As String

        Dim sLastModifiedDll As DateTime
        Dim sLastModifiedSplash As DateTime
        Dim sLastModifiedSplash_alt As DateTime
        Dim sLastModifiedLogo As DateTime
        Dim sLastModifiedLogo_alt As DateTime
        Dim sLastModifiedClientLogo As DateTime
        Dim sLastModifiedClientXmlPackage As DateTime

        ''' <summary>
        ''' These string members come from reply fields 36 and 38 to 41. Field 37 is skipped.
        ''' </summary>
        Dim sFoundClient As String
        Dim sServerUpdate1 As String
        Dim sLoginMySpace As String
        Dim sLoginFacebook As String
        Dim sDeliciousUrl As String
    End Structure
    Public rsp As serverResponse

    ''' <summary>
    ''' Pairs a voice command with a tab name. arTabConflicts stays Nothing until something
    ''' allocates it, so readers must check for Nothing before taking its bounds.
    ''' </summary>
    Public Structure TabConflict
        Dim voiceCommand As String
        Dim tab_Renamed As String
    End Structure
    Public arTabConflicts() As TabConflict

    'TYPES
    Public Structure SpeechCommandGroup
        ''' <summary>
        ''' There is one flag per command tab. Main loads each flag from a key in the Talladega
        ''' section of mouse.ini through parseIni, so a missing key (default "x") becomes "0" and
        ''' converts to False.
        ''' </summary>
        Dim basic As Boolean
        Dim dictation As Boolean
        Dim stuff As Boolean
        Dim places As Boolean
        Dim fun As Boolean
        Dim music As Boolean
        Dim bookmark As Boolean
        Dim search As Boolean
        Dim social As Boolean
    End Structure
    ''' <summary>
    ''' Main fills this before it calls Mouse.showHideTabs.
    ''' </summary>
    Public cUsingTabs As SpeechCommandGroup

    Public Structure ImportType
        Dim ff As Boolean
        Dim dl As Boolean
        Dim ie As Boolean
        Dim chrome As Boolean
    End Structure
    Public objImport As ImportType

    ''' <summary>
    ''' Mirrors the shell folder-browser structure field by field. SHBrowseForFolderA receives it
    ''' ByRef, so the field order and the 32-bit Integer sizes must match what the API expects.
    ''' </summary>
    Public Structure BrowseInfo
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
    ''' A 64-bit file time split into two 32-bit halves. The registry enumeration and query calls
    ''' write the key's last-write time into it.
    ''' </summary>
    Public Structure FILETIME
        Dim dwLowDateTime As Integer
        Dim dwHighDateTime As Integer
    End Structure

    ''' <summary>
    ''' GlobalMemoryStatus fills this structure. ShellExecuteURL reads only dwMemoryLoad and shows
    ''' it as a percentage.
    ''' </summary>
    Public Structure MEMORYSTATUS
        Dim dwLength As Integer
        Dim dwMemoryLoad As Integer
        Dim dwTotalPhys As Integer
        Dim dwAvailPhys As Integer
        Dim dwTotalPageFile As Integer
        Dim dwAvailPageFile As Integer
        Dim dwTotalVirtual As Integer
        Dim dwAvailVirtual As Integer
    End Structure

    ''' <summary>
    ''' Used only by junk_GetAllRegKeyValues, which fills nLength and bInheritHandle but never
    ''' passes it to an API.
    ''' </summary>
    Private Structure SECURITY_ATTRIBUTES
        Dim nLength As Integer
        Dim lpSecurityDescriptor As Integer
        Dim bInheritHandle As Integer
    End Structure

    ''' <summary>
    ''' FindFirstFile fills this structure through its ANSI alias, so the layout must match the
    ''' native record exactly.
    ''' </summary>
    Public Structure WIN32_FIND_DATA
        Dim dwFileAttributes As Integer
        Dim ftCreationTime As FILETIME
        Dim ftLastAccessTime As FILETIME
        Dim ftLastWriteTime As FILETIME
        Dim nFileSizeHigh As Integer
        Dim nFileSizeLow As Integer
        Dim dwReserved0 As Integer
        Dim dwReserved1 As Integer
        ''' <summary>
        ''' The two name fields are marshaled as fixed inline character arrays of 260 and 14
        ''' entries. Without SizeConst, the marshaler could not lay them out inside the structure.
        ''' </summary>
        <VBFixedString(260), MarshalAs(UnmanagedType.ByValArray, SizeConst:=260)> Public cFileName() As Char
        <VBFixedString(14), MarshalAs(UnmanagedType.ByValArray, SizeConst:=14)> Public cAlternate() As Char
    End Structure

    'total number of commands that can be used
    Public Const BIF_RETURNONLYFSDIRS = 1
    ''' <summary>
    ''' AddToCounter increments this field. As a Short it tops out at 32767.
    ''' </summary>
    Public commandCounter As Short
    Private Const ICC_USEREX_CLASSES = &H200
    Private Const READ_CONTROL = &H20000
    Private Const STANDARD_RIGHTS_READ = (READ_CONTROL)
    Private Const KEY_QUERY_VALUE = &H1
    Private Const KEY_SET_VALUE = &H2
    Private Const KEY_CREATE_SUB_KEY = &H4
    Private Const KEY_ENUMERATE_SUB_KEYS = &H8
    Private Const KEY_NOTIFY = &H10
    Private Const KEY_CREATE_LINK = &H20
    Private Const SYNCHRONIZE = &H100000
    ''' <summary>
    ''' The value works out to &amp;H20000 Or &amp;H3F = &amp;H2003F. SYNCHRONIZE (&amp;H100000) is
    ''' not among the OR'd bits, so the And Not leaves the value unchanged. The constant is typed
    ''' Double and narrows to Integer where SetKeyValue passes it.
    ''' </summary>
    Private Const KEY_ALL_ACCESS As Double = ((STANDARD_RIGHTS_READ Or KEY_QUERY_VALUE Or KEY_SET_VALUE Or KEY_CREATE_SUB_KEY Or _
    KEY_ENUMERATE_SUB_KEYS Or KEY_NOTIFY Or KEY_CREATE_LINK) And (Not SYNCHRONIZE))
    ''' <summary>
    ''' The value works out to &amp;H20000 Or 1 Or 8 Or &amp;H10 = &amp;H20019, which gives query,
    ''' enumerate and notify rights. RegOpenKeyEx in both enumeration functions uses it.
    ''' </summary>
    Private Const KEY_READ As Integer = ((STANDARD_RIGHTS_READ Or KEY_QUERY_VALUE Or _
    KEY_ENUMERATE_SUB_KEYS Or KEY_NOTIFY) And (Not SYNCHRONIZE))
    'registry key handles
    Public Const HKEY_LOCAL_MACHINE = &H80000002
    ''' <summary>
    ''' Hex literals without a type suffix are Integer in Visual Basic, so these roots hold negative
    ''' values; &amp;H80000000, for example, is -2147483648. GetKeyValue's Select Case matches on
    ''' these same values.
    ''' </summary>
    Public Const HKEY_CLASSES_ROOT = &H80000000
    Public Const HKEY_CURRENT_USER = &H80000001
    Public Const HKEY_USERS = &H80000003
    'max path length for base file
    Public Const MAX_PATH As Short = 260
    Public bShowBalloons As Boolean
    Public bRDebug As Boolean

    ''' <summary>
    ''' GetSystemMetrics returns nonzero for this index when the primary and secondary mouse buttons
    ''' are swapped. SetApplyChangeButton reads it.
    ''' </summary>
    Public Const SM_SWAPBUTTON As Short = 23
    Public Const SW_NORMAL As Short = 1

    ''' <summary>
    ''' Main fills these path fields during startup. They are empty until then.
    ''' </summary>
    Public strWinDir As String
    Public strSysDir As String
    Public strAccessDir As String
    Public strCommonFilesDir As String
    Public strProgramFilesDir As String
    Public strAccessories As String
    Public strLocStartUpDir As String
    '*********************************************************************
    '                 Global Variables
    '*********************************************************************
    Private Const ERROR_SUCCESS As Short = 0
    Private Const REG_SZ As Short = 1
    ''' <summary>
    ''' GetAllRegKeyValues passes REG_DWORD as the type argument of RegEnumValue. Because the
    ''' parameter is ByRef, the constant itself is not changed.
    ''' </summary>
    Private Const REG_DWORD As Short = 4
    Public Const gREGKEYSYSINFOLOC As String = "SOFTWARE\Microsoft\Shared Tools Location"
    Public Const gREGVALSYSINFOLOC As String = "MSINFO"
    Public Const gREGKEYSYSINFO As String = "SOFTWARE\Microsoft\Shared Tools\MSINFO"
    Public Const gREGVALSYSINFO As String = "PATH"
    Public Const FILE_ATTRIBUTE_DIRECTORY As Integer = &H10
    Public sSetLocation As String
    Public sZypLocation As String
    ''' <summary>
    ''' When this is set, Main skips loading the minimal grammar on first run.
    ''' </summary>
    Public bMuteStatus As Boolean
    ''' <summary>
    ''' Main sets "FirstTime" before it opens the profile wizard. It also checks whether the value
    ''' contains "MissingDefault" to decide between the main form and the profile picker.
    ''' </summary>
    Public paramProfile As String
    Public bSurvey As Boolean
    Public strIDGenerated As String
    Public strSurveyType As String
    ''' <summary>
    ''' Main sets this to the start time of the session.
    ''' </summary>
    Public dtSessionStart As Date
    Public Const gEnglish61EngineName As String = "Microsoft English (U.S.) v6.1 Recognizer"
    Public Const gEnglish51EngineName As String = "Microsoft English Recognizer v5.1"
    Public Const gChineseEngineName As String = "Microsoft Simplified Chinese Recognizer v5.1"
    Public Const gJapaneseEngineName As String = "Microsoft Japanese Recognizer v5.1"

    Public objWindow As Object
    Public itunesSearch As String
    Public bCleanUpTemplates As Boolean

    ''' <summary>
    ''' Main builds this log path from the start time, with '/', ':' and spaces replaced by '_' so
    ''' the text is usable as a file name.
    ''' </summary>
    Public dbgfile As String
    ''' <summary>
    ''' openCustomMsgbox clears this before it shows the popup and reads it back afterwards as a
    ''' Short. An empty value means 0.
    ''' </summary>
    Public gsCustMsgBoxReturn As String
    Public arCList() As String
    Public strLang As String
    ''' <summary>
    ''' SetApplyChangeButton sets 1 when the mouse buttons are in normal order and 2 when they are
    ''' swapped.
    ''' </summary>
    Public gMouseClick As Integer
    Public iYesNo As Short
    Public iGeneric As Short
    Public bFirstPremiumUseDateSet As Boolean = False
    Public bUseCustomizedDictation As Boolean = False
    Public bUseCustomizedBasic As Boolean = False
    Public displayText As String

    Public Const FILE_ATTRIBUTE_NORMAL As Integer = &H80
    'const getting special folder types
    Public Const CSIDL_PERSONAL As Integer = &H5 'My Documents
    Public Const CSIDL_STARTUP As Integer = &H7 'Startmenu\programs\startup
    Public Const CSIDL_APPDATA As Integer = &H1A
    Public Const CSIDL_COMMON_APPDATA As Integer = &H23
    Public Const CSIDL_COMMON_DESKTOPDIRECTORY As Integer = &H19
    Public Const CSIDL_DESKTOPDIRECTORY As Short = &H8
    Public Const CSIDL_DESKTOP As Integer = &H0
    Public Const CSIDL_COMMON_STARTUP As Integer = &H18
    Public Const CSIDL_PROGRAM_FILES As Integer = &H26
    Public Const CSIDL_PROGRAM_FILES_COMMON As Integer = &H2B
    Public Const CSIDL_STARTMENU As Integer = &HB
    Public Const CSIDL_COMMON_STARTMENU As Integer = &H16
    Public Const CSIDL_FAVORITES As Integer = &H6
    Public Const CSIDL_LOCAL_APPDATA As Integer = &H1C

    Public iTraining As Short
    Public Const NOERROR As Short = 0

    '************************************************************************************************************************
    Public strMyDocsDir As String
    Private strMyDocsDirOld As String
    Public strQuitCommand As String
    Public bDemoExpired As Boolean
    Public bActivated As Boolean

    Public Const HH_DISPLAY_TOPIC As Integer = 0
    Public Const HH_HELP_CONTEXT As Integer = 15

    ''' <summary>
    ''' This becomes True only when Main accepts a reply that is non-empty, not HTML and does not
    ''' start with "-11111".
    ''' </summary>
    Public bPingResult As Boolean
    Public bQuestMenuHit As Boolean
    Public bTmpMouse As Boolean
    Public errorcode As String
    Public gMute As Boolean
    Public bStartTraining As Boolean

    Public Const SHTDN_REASON_MAJOR_OTHER As Short = 0
    Public Const EWX_POWEROFF As Short = 8

    ''' <summary>
    ''' The declarations ending in A, or aliased to an A entry point, use ANSI strings. A ByVal
    ''' String passed to them acts as an output buffer, so callers preallocate it to a known length
    ''' with Space or Chr(0) and pass that length.
    ''' </summary>
    Public Declare Function FindFirstFile Lib "kernel32" Alias "FindFirstFileA" (ByVal lpFileName As String, ByRef lpFindFileData As WIN32_FIND_DATA) As Integer
    Public Declare Function FindClose Lib "kernel32" (ByVal hFindFile As Integer) As Integer
    Public Declare Function SHGetPathFromIDListA Lib "shell32.dll" (ByVal pidl As Integer, ByVal pszBuffer As String) As Integer
    Public Declare Function SHBrowseForFolderA Lib "shell32.dll" (ByRef lpBrowseInfo As BrowseInfo) As Integer
    Public Declare Sub GlobalMemoryStatus Lib "kernel32" (ByRef lpBuffer As MEMORYSTATUS)
    Public Declare Function GetSystemMetrics Lib "user32" (ByVal nIndex As Integer) As Integer
    Public Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (<MarshalAs(UnmanagedType.LPStr)> ByVal lpApplicationName As String, <MarshalAs(UnmanagedType.LPStr)> ByVal lpKeyName As String, <MarshalAs(UnmanagedType.LPStr)> ByVal lpString As String, <MarshalAs(UnmanagedType.LPStr)> ByVal lpFileName As String) As Integer
    ''' <summary>
    ''' Copies the value, or lpDefault when the key is absent, into lpReturnedString. At most
    ''' nSize-1 characters are copied, followed by a terminating null. readINI ignores the returned
    ''' count.
    ''' </summary>
    Public Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    Public Declare Function WinExec Lib "kernel32" (ByVal lpCmdLine As String, ByVal nCmdShow As Integer) As Integer
    Private Declare Function GetWindowsDirectory Lib "kernel32" Alias "GetWindowsDirectoryA" (ByVal lpBuffer As String, ByVal nSize As Integer) As Integer
    Private Declare Function GetSystemDirectory Lib "kernel32" Alias "GetSystemDirectoryA" (ByVal lpBuffer As String, ByVal nSize As Integer) As Integer
    ''' <summary>
    ''' On success the opened handle comes back through phkResult. Callers must close it with
    ''' RegCloseKey.
    ''' </summary>
    Private Declare Function RegOpenKeyEx Lib "advapi32" Alias "RegOpenKeyExA" (ByVal hKey As Integer, ByVal lpSubKey As String, ByVal ulOptions As Integer, ByVal samDesired As Integer, ByRef phkResult As Integer) As Integer
    Private Declare Function RegQueryValueEx Lib "advapi32" Alias "RegQueryValueExA" (ByVal hKey As Integer, ByVal lpValueName As String, ByVal lpReserved As Integer, ByRef lpType As Integer, ByVal lpData As String, ByRef lpcbData As Integer) As Integer
    Private Declare Function RegCloseKey Lib "advapi32" (ByVal hKey As Integer) As Integer
    Private Declare Function RegEnumKeyEx Lib "advapi32.dll" Alias "RegEnumKeyExA" (ByVal hKey As Integer, ByVal dwIndex As Integer, ByVal lpName As String, ByRef lpcbName As Integer, ByVal lpReserved As Integer, ByVal lpClass As String, ByRef lpcbClass As Integer, ByRef lpftLastWriteTime As FILETIME) As Integer
    Private Declare Function RegQueryInfoKey Lib "advapi32.dll" Alias "RegQueryInfoKeyA" (ByVal hKey As Integer, ByVal lpClass As String, ByRef lpcbClass As Integer, ByVal lpReserved As Integer, ByRef lpcSubKeys As Integer, ByRef lpcbMaxSubKeyLen As Integer, ByRef lpcbMaxClassLen As Integer, ByRef lpcValues As Integer, ByRef lpcbMaxValueNameLen As Integer, ByRef lpcbMaxValueLen As Integer, ByRef lpcbSecurityDescriptor As Integer, ByRef lpftLastWriteTime As FILETIME) As Integer
    ''' <summary>
    ''' lpData is declared ByRef Byte, so passing the first element of an array hands the API the
    ''' address of the whole buffer.
    ''' </summary>
    Private Declare Function RegEnumValue Lib "advapi32.dll" Alias "RegEnumValueA" (ByVal hKey As Integer, ByVal dwIndex As Integer, ByVal lpValueName As String, ByRef lpcbValueName As Integer, ByVal lpReserved As Integer, ByRef lpType As Integer, ByRef lpData As Byte, ByRef lpcbData As Integer) As Integer
    Private Declare Function RegSetValueEx Lib "advapi32.dll" Alias "RegSetValueExA" (ByVal hKey As Integer, ByVal lpValueName As String, ByVal Reserved As Integer, ByVal dwType As Integer, ByRef lpData As String, ByVal cbData As Integer) As Integer
    ''' <summary>
    ''' Milliseconds since system start. The debuglist timing marks in Main and checkIfBetaExpired
    ''' use it.
    ''' </summary>
    Public Declare Function GetTickCount Lib "kernel32" () As Integer
    Private Declare Function GetComputerName Lib "kernel32" Alias "GetComputerNameA" (ByVal lpBuffer As String, ByRef nSize As Integer) As Integer
    Public Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hwnd As Integer, <MarshalAs(UnmanagedType.LPStr)> ByVal lpOperation As String, <MarshalAs(UnmanagedType.LPStr)> ByVal lpFile As String, <MarshalAs(UnmanagedType.LPStr)> ByVal lpParameters As String, <MarshalAs(UnmanagedType.LPStr)> ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer
    Private Declare Function apiSHGetSpecialFolderLocation Lib "shell32" Alias "SHGetSpecialFolderLocation" (ByVal hwndOwner As Integer, ByVal nFolder As Integer, ByRef ppidl As Integer) As Integer
    Private Declare Function apiSHGetPathFromIDList Lib "shell32" Alias "SHGetPathFromIDList" (ByRef pidl As Integer, ByVal pszPath As String) As Integer
    Private Declare Sub sapiCoTaskMemFree Lib "ole32" Alias "CoTaskMemFree" (ByVal pv_Renamed As Integer)
    Public Declare Function HtmlHelp Lib "hhctrl.ocx" Alias "HtmlHelpA" (ByVal hwndCaller As Integer, ByVal pszFile As String, ByVal uCommand As Integer, ByVal dwData As Integer) As Integer

    Function getDefaultProfile() As String
        Dim sDefaultProfile As String
        Try
            sDefaultProfile = readINI("Parallax", "visual", "", 150)
            ' Both "x" and an empty result mean no default profile and give "". Any other text is
            ' taken as encrypted and passed through decryptXML. On an exception the report is sent
            ' and the function returns Nothing.
            If sDefaultProfile <> "x" And sDefaultProfile <> "" Then
                sDefaultProfile = decryptXML(sDefaultProfile)
            Else
                sDefaultProfile = ""
            End If

            Return sDefaultProfile

        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message + vbCrLf + "mGDP" + vbCrLf + "err", "", "", ex.StackTrace)
        End Try
    End Function

    ''' <summary>
    ''' Posts an empty form to a server, reads back a date as text, and reports True when that date
    ''' falls after a fixed cutoff. Network failures end the process after a timed notice. Other
    ''' errors are reported, and the function returns False.
    ''' </summary>
    Private Function checkIfBetaExpired() As Boolean
        On Error GoTo onerror_betaExpiredDate
        ' The cutoff is a DateTime built from a fixed tick count, and only Date.Compare against it
        ' matters.
        Dim expiredDate As New DateTime(634214016000000000)
        Dim i As Integer

        Dim postBytes() As Byte
        Dim postStream As Stream

        Dim encoding As New ASCIIEncoding()

        debuglist("ptw2:   " & Utilities.GetTickCount())
        Dim request As System.Net.HttpWebRequest
        debuglist("ptw3:   " & Utilities.GetTickCount())
        debuglist("ptw4:   " & Utilities.GetTickCount())

        debuglist("ptw5:   " & Utilities.GetTickCount())

        request = CType(HttpWebRequest.Create("http://profiles.example/beta.php"), HttpWebRequest)
        debuglist("ptw6:   " & Utilities.GetTickCount())

        ' The body is empty, so ContentLength is set to 0. The header must still be set before
        ' GetRequestStream is called.
        postBytes = encoding.GetBytes("")
        debuglist("ptw7:   " & Utilities.GetTickCount())
        request.Method = "POST"
        debuglist("ptw8:   " & Utilities.GetTickCount())
        request.ContentType = "application/x-www-form-urlencoded"
        debuglist("ptw9:   " & Utilities.GetTickCount())
        request.ContentLength = postBytes.Length
        debuglist("ptw10:   " & Utilities.GetTickCount())
        ' The timeout is in milliseconds, so a server that does not answer within 3.5 seconds
        ' raises an error. KeepAlive False closes the connection after this single exchange.
        request.Timeout = 3500
        request.KeepAlive = False

        postStream = request.GetRequestStream()
        debuglist("ptw11:   " & Utilities.GetTickCount())
        postStream.Write(postBytes, 0, postBytes.Length)
        debuglist("ptw12:   " & Utilities.GetTickCount())
        postStream.Close()
        debuglist("send to server:   " & Utilities.GetTickCount())

        Dim actualResponse = CType(request.GetResponse(), HttpWebResponse)
        debuglist("Status Code: " & actualResponse.StatusCode)

        ' Logs every response header by index. i starts at the Integer default of 0.
        While (i < actualResponse.Headers.Count)
            debuglist(String.Format("Header Name:{0}, Header value :{1}", _
            actualResponse.Headers.Keys(i), actualResponse.Headers(i)))
            i = i + 1
        End While

        Dim trCont As StreamReader

        debuglist("receive from server:   " & Utilities.GetTickCount())
        trCont = New StreamReader(actualResponse.GetResponseStream())
        debuglist("ptw14:   " & Utilities.GetTickCount())
        Dim strReturn As String = trCont.ReadToEnd()
        debuglist("ptw15:   " & Utilities.GetTickCount())
        debuglist("Server Response: " & strReturn)
        actualResponse.Close()

        Dim sMMonth As String
        Dim sDDay As String
        Dim sYYear As String
        Dim dtBetaExpireAtServer As DateTime

        ' The reply is read by fixed positions: characters 0–1 give the month, 3–4 the day and 6–9
        ' the year, so the separator characters are never checked. A non-empty reply shorter than
        ' 10 characters makes Substring throw, which sends control to the handler.
        If strReturn <> "" Then
            sMMonth = strReturn.Substring(0, 2)
            sDDay = strReturn.Substring(3, 2)
            sYYear = strReturn.Substring(6, 4)
            ' DateSerial converts the three substrings to numbers. Text that is not numeric raises
            ' an error and goes to the handler.
            dtBetaExpireAtServer = DateSerial(sYYear, sMMonth, sDDay)

            ' The result is True only when the server date is strictly later than the cutoff. An
            ' equal date returns False.
            If Date.Compare(dtBetaExpireAtServer, expiredDate) > 0 Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If

        Exit Function

onerror_betaExpiredDate:
        ' Each of the five network-failure messages checked here, all under error number 5, shows
        ' the same modal notice for 10 seconds. End then stops the process, so the caller never
        ' gets a result.
        If Err.Number = 5 And Left(Err.Description, 39) = "The remote name could not be resolved: " Then
            callTimedDialog("Beta Cannot Open", "You must be connected to the internet to use this Beta.  Please connect and run daltavo again", 10000, True)
            End
        ElseIf Err.Number = 5 And Left(Err.Description, 36) = "The remote server returned an error:" Then
            callTimedDialog("Beta Cannot Open", "You must be connected to the internet to use this Beta.  Please connect and run daltavo again", 10000, True)
            End
        ElseIf Err.Number = 5 And Left(Err.Description, 27) = "The operation has timed out" Then
            callTimedDialog("Beta Cannot Open", "You must be connected to the internet to use this Beta.  Please connect and run daltavo again", 10000, True)
            End
        ElseIf Err.Number = 5 And Left(Err.Description, 23) = "The request was aborted" Then
            callTimedDialog("Beta Cannot Open", "You must be connected to the internet to use this Beta.  Please connect and run daltavo again", 10000, True)
            End
        ElseIf Err.Number = 5 And Left(Err.Description, 38) = "Unable to connect to the remote server" Then
            callTimedDialog("Beta Cannot Open", "You must be connected to the internet to use this Beta.  Please connect and run daltavo again", 10000, True)
            End
        Else
            ' Any other error is reported without ending the process. Execution then falls through
            ' to the logging lines and returns False.
            RuntimeError("daltavo Error", Err.Number & ": " & Err.Description + vbCrLf + "FmouPT" + vbCrLf + "mMCIB", "", "", "", "", False)
        End If
        debuglist("Error#=" & Err.Number)
        debuglist("Error=" & Err.Description)
        Return False
        Resume Next
    End Function

    Function getOSversion() As String
        Try
            If False Then
                Return "Vista"
            Else
                Return "XP"
            End If
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message + vbCrLf + "mMGOSV" + vbCrLf + "err", "", "", ex.StackTrace)
        End Try
    End Function


    Function GetSpecialFolderLocation(ByVal folder_type As System.Environment.SpecialFolder) As String
        Try
            ' Mono has no Favorites or Startup folder; Windows keeps them in the user's profile,
            ' where the Startup folder always exists.
            If folder_type = Environment.SpecialFolder.Favorites And Environment.GetFolderPath(folder_type) = "" Then Return Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) & "\Favorites"
            If folder_type = Environment.SpecialFolder.Startup And Environment.GetFolderPath(folder_type) = "" Then Return System.IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Microsoft\Windows\Start Menu\Programs\Startup").FullName
            ' Folders other than the two handled above are returned as the platform gives them,
            ' which can be "". On an exception the function returns Nothing.
            Return Environment.GetFolderPath(folder_type)
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message + vbCrLf + "mMGSFL" + vbCrLf + "err", "", "", ex.StackTrace)
        End Try
    End Function

    Public is64bit As Boolean

    ''' <summary>
    ''' Startup entry point. After the setup steps it calls Application.Run with no main form, so
    ''' the message loop keeps running until something ends the process.
    ''' </summary>
    Sub Main()
        Dim lrtn As Integer
        Dim uBound_arList As Integer
        Dim bTmpMouse As Boolean
        Dim iEngineState As Short

        Try
            useServerSetting()
            ' readINI, writeINI and most file copies below build their paths from dataFilesLoc. It
            ' has to be assigned here, before the first settings read.
            dataFilesLoc = GetSpecialFolderLocation(Environment.SpecialFolder.ApplicationData) & "\daltavo"
            ' Resets the shared dictation state to the Init state with empty last results before
            ' any speech work starts.
            gaming.DictSettings.bInDictation = False
            gaming.DictSettings.bLowerCaseDictation = False
            gaming.DictSettings.sLastDictatedResult = ""
            gaming.DictSettings.sLastDictatedWord = ""
            gaming.DictSettings.iState = gaming.DictSettings.DictState.Init

            ' The progress form is shown first, and DoEvents lets it paint before the long steps
            ' that follow.
            frmProgressBar2.Show()
            frmProgressBar2.Label1.Text = "Initializing daltavo"
            frmProgressBar2.ProgressBar1.Step = 5
            Application.DoEvents()

            ' strMyDocsDirOld keeps the bare Documents path. reSynchCustomGrammar looks there for
            ' a commands_customfree.xml to move into the daltavo subfolder.
            strMyDocsDirOld = Utilities.GetSpecialFolderLocation(Environment.SpecialFolder.Personal)

            strMyDocsDir = Utilities.GetSpecialFolderLocation(Environment.SpecialFolder.Personal)

            ' The default commands file is copied only when the daltavo folder itself is created. A
            ' folder that exists without the file gets no copy.
            If Dir(strMyDocsDir & "\daltavo", vbDirectory) = "" Then
                MkDir(strMyDocsDir & "\daltavo")
                FileCopy(VersionControl.dataFilesLoc & "\commands_customfree.xml", strMyDocsDir & "\daltavo\commands_customfree.xml")
            End If

            Dim thePath As String = strMyDocsDir & "\daltavo\profiles.xml"
            ' profiles.xml is copied from the data folder only when the Documents copy is missing.
            ' An existing file is never overwritten here.
            If Not findFile(thePath) Then
                FileCopy(VersionControl.dataFilesLoc & "\profiles.xml", strMyDocsDir & "\daltavo\profiles.xml")
            End If

            Dim sValidate As String
            ' The default is "abc", so a new validation string is generated only when the stored
            ' value itself begins with "x" after trimming.
            sValidate = Utilities.readINI("Yazoo", "Random", "abc", 50)
            If Left(Trim(sValidate), 1) = "x" Then
                ' The seed is the sum of the current second, month and day of year, so runs in the
                ' same second of the same day start the same sequence.
                Randomize(DatePart(DateInterval.Second, Now) + DatePart(DateInterval.Month, Now) + DatePart(DateInterval.DayOfYear, Now))
                Dim arValidate(8) As String
                arValidate(0) = "a"
                ' Rnd with a positive argument returns the next value in [0, 1). Multiplying by
                ' 100000 and applying Int gives a whole number from 0 to 99999.
                arValidate(1) = Int(Rnd(50000) * 100000)
                arValidate(2) = DatePart(DateInterval.Month, Today).ToString
                arValidate(3) = DatePart(DateInterval.Day, Today).ToString
                arValidate(4) = Right(DatePart(DateInterval.Year, Today), 2).ToString
                arValidate(5) = DatePart(DateInterval.Hour, Now).ToString
                arValidate(6) = DatePart(DateInterval.Minute, Now).ToString
                arValidate(7) = DatePart(DateInterval.Second, Now).ToString
                arValidate(8) = "a"
                ' The parts are joined with no separators or padding. For example, a random value
                ' of 123 gives "a123" followed by the month, day, two-digit year, hour, minute and
                ' second, then "a". A one-digit minute adds one character, so the length varies.
                sValidate = String.Concat(arValidate)
                ' Writing the value back means later starts reuse it instead of generating
                ' another, because it no longer begins with "x".
                Utilities.writeINI("Yazoo", "Random", sValidate)
            End If


            If True Then
                Dim objCReg As New cRegistration()
                Dim sRegCode As String

                ' The buffer is 5000 characters, so a longer stored value comes back truncated.
                sRegCode = Utilities.readINI("Willamette", "Tillamook", "x", 5000)
                oManageTrial = New ManageTrial()

                ' A code is decrypted only when it is present, not "x", and longer than 500
                ' characters. Anything else leaves the state FREE.
                If (sRegCode <> "") And (sRegCode <> "x") And (sRegCode.Length > 500) Then
                    sRegCode = oCrypt.DecryptMessage(sRegCode)
                    getRegistrationInfo(objCReg, sRegCode)

                    ' REGISTERED_FREE requires the uniqueid in the decrypted record to equal the
                    ' validation string stored in the Yazoo section. Any mismatch gives FREE.
                    If sValidate = objCReg.uniqueid Then
                        oManageTrial.eRegistrationState = RegStatusCode.REGISTERED_FREE
                    Else
                        oManageTrial.eRegistrationState = RegStatusCode.FREE
                    End If
                    objCReg = Nothing
                Else
                    oManageTrial.eRegistrationState = RegStatusCode.FREE

                End If


                ' The About label and the activation menus are set only after the state is
                ' decided, so both reflect the result above.
                If oManageTrial.eRegistrationState = RegStatusCode.REGISTERED_FREE Then
                    frmAbout.lblEdition.Text = "Premium Edition"
                Else
                    frmAbout.lblEdition.Text = "Standard Edition"
                End If
                manageActivationMenus()

            End If

            ' This read goes through oManageTrial.readINI rather than this module's readINI. Any
            ' value other than "" or "x" sets the updater's kill flag.
            Dim sKillUpdater = oManageTrial.readINI("Kalamazoo", "Kiwalik", "", 100)
            If (sKillUpdater <> "") And (sKillUpdater <> "x") Then
                Updater.bKill = True
            End If

            frmSplash.Hide()

            debuglist("load main routine:   " & Utilities.GetTickCount())

            ' A pointer size of 8 bytes means the process runs as 64-bit.
            is64bit = (System.IntPtr.Size = 8)
            System.Diagnostics.Debug.Print("is 64 bit = " & is64bit)
            dtSessionStart = Now

            Dim step_id As String
            Dim V As String

            step_id = "m1"

            strLocStartUpDir = Utilities.GetSpecialFolderLocation(System.Environment.SpecialFolder.Startup)

            ' The API data folder sits under dataFilesLoc. reSynchApiXML and saveApiFile both use
            ' it.
            dataFilesAPI = dataFilesLoc & "\api"
            strProgramFilesDir = Utilities.GetSpecialFolderLocation(System.Environment.SpecialFolder.ProgramFiles)
            ' From here on strMyDocsDir points at the daltavo subfolder, while strMyDocsDirOld stays
            ' at the Documents root. The reSynch calls and the save helpers rely on this. Keep
            ' this line before them.
            strMyDocsDir = strMyDocsDir & "\daltavo"

            debuglist("start repair:   " & Utilities.GetTickCount())
            ' repairDaltavo runs after strMyDocsDir has gained the subfolder, so any Documents
            ' paths it builds point inside that subfolder.
            repairDaltavo()


            debuglist("begin initialization:   " & Utilities.GetTickCount())
            step_id = "m2"

            With cUsingTabs
                .basic = Utilities.parseIni(Utilities.readINI("Talladega", "baker", "x", 300))
                .dictation = Utilities.parseIni(Utilities.readINI("Talladega", "jobs", "x", 300))
                .stuff = Utilities.parseIni(Utilities.readINI("Talladega", "straw", "x", 300))
                .places = Utilities.parseIni(Utilities.readINI("Talladega", "pine", "x", 300))
                .fun = Utilities.parseIni(Utilities.readINI("Talladega", "frazier", "x", 300))
                .music = Utilities.parseIni(Utilities.readINI("Talladega", "mammoth", "x", 300))
                .bookmark = Utilities.parseIni(Utilities.readINI("Talladega", "brasstown", "x", 300))
                .search = Utilities.parseIni(Utilities.readINI("Talladega", "segula", "x", 300))
                .social = Utilities.parseIni(Utilities.readINI("Talladega", "sovereign", "x", 300))
            End With

            debuglist("set tabs:   " & Utilities.GetTickCount())

            step_id = "m31"

            ' When a server value is stored, it replaces serverLoc after decryption. With the
            ' default "x", serverLoc keeps whatever it held before.
            Dim sDaltavo As String = Utilities.readINI("Etowah", "s", "x", 600)
            If sDaltavo <> "x" Then
                serverLoc = decryptXML(sDaltavo)
            End If

            step_id = "m4"

            V = decryptXML(Utilities.readINI("Danbury", "V", "abc", 250))

            ' A missing or empty value turns balloons on. Any other text is converted to Boolean,
            ' so "True" or "False" work, while other text throws and ends Main through its Catch.
            Dim bBalloon As String = Utilities.readINI("Balloons", "Display", "abc", 250)
            If (bBalloon = "abc") Or (bBalloon = "") Then
                bShowBalloons = True
            Else
                bShowBalloons = bBalloon
            End If

            ' bRDebug follows the same rule from the Huron section: a missing or empty value gives
            ' True, otherwise the text is converted to Boolean.
            bBalloon = Utilities.readINI("Huron", "Display", "abc", 250)
            If (bBalloon = "abc") Or (bBalloon = "") Then
                bRDebug = True
            Else
                bRDebug = bBalloon
            End If


            step_id = "m5"

            Dim ddd As Date
            ddd = Now
            ' The date's default string form depends on the current culture. The replacements only
            ' remove '/', ':' and spaces, so other separators a culture uses stay in the log file
            ' name.
            Dim sd As String = ddd
            sd = Replace(sd, "/", "_")
            sd = Replace(sd, ":", "_")
            sd = Replace(sd, " ", "_")
            dbgfile = dataFilesLoc & "\" & sd & ".log"


            Dim Buffer As String
            Buffer = New String(Chr(0), MAX_PATH + 1)

            ' The Windows folder comes from the SystemRoot environment variable, and the system
            ' folder comes from Environment.SystemDirectory.
            strWinDir = System.Environment.GetEnvironmentVariable("SystemRoot")
            strSysDir = System.Environment.SystemDirectory

            step_id = "m6"

            strCommonFilesDir = Utilities.GetSpecialFolderLocation(Environment.SpecialFolder.CommonProgramFiles)
            strProgramFilesDir = Utilities.GetSpecialFolderLocation(Environment.SpecialFolder.ProgramFiles)
            ' appFilesLoc is the folder the executable runs from.
            appFilesLoc = My.Application.Info.DirectoryPath

            step_id = "m7"

            debuglist("initialization phase 2:   " & Utilities.GetTickCount())
            traceLogControl(True)

            '*********************************************************************
            '                 Ping Section
            '*********************************************************************

            Dim Result As String = ""

            debuglist("ping initialization:   " & Utilities.GetTickCount())
            step_id = "m11"


            step_id = "m12"

            If True Then
                Mouse.mnuBetaContact.Visible = False

                Dim iDaysBwUpdate As Integer = 0
                Dim sReadIniDays As String
                ' A missing value ("0"), "x" or "" leaves the interval at 0. Other text is
                ' converted to Integer, so a non-numeric value throws.
                sReadIniDays = Utilities.readINI("Etowah", "Days", "0", 100)
                If (sReadIniDays <> "x") And (sReadIniDays <> "") Then
                    iDaysBwUpdate = sReadIniDays
                End If

                oManageTrial.getCheckAgainstDate()
                Dim bVersionFile As Boolean

                bVersionFile = False

                ' The updater runs when any one of three conditions holds: the interval is 0, no
                ' check date is stored, or the current time is past the check date plus the
                ' interval. For example, with an interval of 7 days and a check date 8 days ago,
                ' the third condition is true.
                If iDaysBwUpdate = 0 Then
                    bVersionFile = True
                End If
                If oManageTrial.dtCheckAgainstDate = Nothing Then
                    bVersionFile = True
                End If
                If Now > DateAdd(DateInterval.Day, iDaysBwUpdate, oManageTrial.dtCheckAgainstDate) Then
                    bVersionFile = True
                End If

                If bVersionFile Then
                    'load up version file

                    frmProgressBar2.Label1.Text = "Looking For Updates"
                    Application.DoEvents()

                    Updater.runUpdater()

                End If

                ' The dates and counters are reloaded after the possible update run so they
                ' reflect anything the updater changed. addUse then records this start.
                oManageTrial.getCheckAgainstDate()
                oManageTrial.getPremiumUseDate()
                oManageTrial.getUseCounter()
                oManageTrial.addUse()
            Else
                VersionControl.isBetaExpired = checkIfBetaExpired()
                If VersionControl.isBetaExpired Then
                    frmBetaExpired.Show()
                    Exit Sub
                End If
            End If

            step_id = "m18"

            errorcode = Result

            ' A reply is used only when it is non-empty and starts with neither "<html>" nor
            ' "-11111".
            If (Result <> "") And (Not IsDBNull(Result)) And (Left(Result, 6) <> "<html>") And (Left(Result, 6) <> "-11111") Then
                debuglist("ping:   " & Utilities.GetTickCount())

                step_id = "m19"
                bPingResult = True

                Application.DoEvents()
                Dim ar() As String

                ' The code reads indices up to 41, so a reply with fewer than 42 fields throws an
                ' IndexOutOfRangeException and Main stops through its Catch.
                ar = Split(Result, "|")

                step_id = "m20"

                step_id = "m21"

                rsp.daysBwUpdate = ar(5)
                ' The server's interval is saved at once, so the next start uses it in the update
                ' check above.
                writeINI("Etowah", "Days", rsp.daysBwUpdate)

                step_id = "m22"

                rsp.newVersTitle = ar(2)
                rsp.newVersMsg = ar(3)
                rsp.newVersLink = ar(4)
                rsp.newExeVersion = ar(14)

                rsp.sLastModifiedVc = ar(15)
                rsp.sLastModifiedVcClient = ar(16)

                rsp.sLastModifiedDll = ar(17)

                rsp.sLastModifiedSplash = ar(30)
                rsp.sLastModifiedSplash_alt = ar(31)

                rsp.sLastModifiedLogo = ar(32)
                rsp.sLastModifiedLogo_alt = ar(33)


                rsp.sFoundClient = ar(36)
                rsp.sServerUpdate1 = ar(38)
                rsp.sLoginFacebook = ar(39)
                rsp.sLoginMySpace = ar(40)
                rsp.sDeliciousUrl = ar(41)

                step_id = "m23"

                ' Fields 34 and 35 are assigned only when they are non-empty. An empty field
                ' leaves the DateTime at its default value.
                If ar(34) <> "" Then
                    rsp.sLastModifiedClientLogo = ar(34)
                End If

                If ar(35) <> "" Then
                    rsp.sLastModifiedClientXmlPackage = ar(35)
                End If
            End If

            debuglist("decrypt mouse.ini:   " & Utilities.GetTickCount())
            Cursor.Current = Cursors.WaitCursor

            step_id = "m47"
            ' reSynchCustomGrammar and deleteCommand both open dataFilesLoc & sGrammarFile, so the
            ' grammar file name must be set before the resync calls below.
            sGrammarFile = "\en_CLICK.XML"

            step_id = "m47a"
            debuglist("resynch custom grammer:   " & Utilities.GetTickCount())
            ' The custom-command merge runs first and brings the data copy of
            ' commands_customfree.xml up to date before the grammar side is touched. The profile
            ' and API merges follow, each followed by its grammar refresh.
            reSynchCustomGrammar()
            reSynchProfilesXML()
            gaming.reSynchProfilesGrammar()
            reSynchApiXML()
            gaming.reSynchApiGrammar()
            gaming.reSynchCustomDefaultCommands()

            V = Space(7)
            lrtn = Len(V)
            step_id = "m49"

            With Mouse.ckBalloons
                debuglist(.CheckState)
            End With

            ' The checkbox mirrors the balloon setting read earlier, either checked or unchecked.
            If bShowBalloons = True Then
                Mouse.ckBalloons.CheckState = CheckState.Checked
            Else
                Mouse.ckBalloons.CheckState = CheckState.Unchecked
            End If

            debuglist("manage tabs:   " & Utilities.GetTickCount())
            ' Tabs are shown or hidden after cUsingTabs has been filled from the INI file.
            Call Mouse.showHideTabs()

            debuglist("load flash ads:   " & Utilities.GetTickCount())

            Dim str_Renamed As String

            If False Then
                Mouse.pctCoverUpFlashForBeta.Visible = True
                Mouse.LinkLabel3.Visible = True
            Else
                Mouse.pctCoverUpFlashForBeta.Visible = False
                Mouse.LinkLabel3.Visible = False

            End If


            str_Renamed = ""

            ' Each ad slot is shown only when its decrypted INI flag is exactly "1". The slot
            ' navigates to the matching adN.html file in dataFilesLoc.
            str_Renamed = Utilities.readINI("Etowah", "a1", "abc", 100)

            If decryptXML(str_Renamed) = "1" Then

                step_id = "m50"

                Mouse.WebBrowser2.Navigate(New Uri(dataFilesLoc & "\ad1.html"))

                Mouse.WebBrowser2.Visible = True
            Else
                step_id = "m51"
                Mouse.WebBrowser2.Visible = False
            End If

            str_Renamed = Utilities.readINI("Etowah", "a2", "abc", 100)

            step_id = "m52"

            ' When slot 2 is on, slots 3 and 4 are hidden and their flags are not read. Slots 3
            ' and 4 are checked on their own only when slot 2 is off.
            If decryptXML(str_Renamed) = "1" Then

                Mouse.WebBrowser5.Navigate(New Uri(dataFilesLoc & "\ad2.html"))
                Mouse.WebBrowser5.Visible = True

                Mouse.WebBrowser3.Visible = False
                Mouse.WebBrowser4.Visible = False
            Else
                step_id = "m51"
                Mouse.WebBrowser5.Visible = False

                str_Renamed = readINI("Etowah", "a3", "abc", 100)

                If decryptXML(str_Renamed) = "1" Then

                    step_id = "m54"
                    Mouse.WebBrowser3.Navigate(New Uri(dataFilesLoc & "\ad3.html"))
                    Mouse.WebBrowser3.Visible = True
                Else
                    step_id = "m55"
                    Mouse.WebBrowser3.Visible = False
                End If

                str_Renamed = readINI("Etowah", "a4", "abc", 100)

                If decryptXML(str_Renamed) = "1" Then

                    step_id = "m56"
                    Mouse.WebBrowser4.Navigate(New Uri(dataFilesLoc & "\ad4.html"))
                    Mouse.WebBrowser4.Visible = True
                Else
                    step_id = "m5"
                    Mouse.WebBrowser4.Visible = False
                End If

            End If

            'build itunes playlist
            Mouse.LoadMusicList()

            debuglist("load music list:   " & Utilities.GetTickCount())

            step_id = "m61"

            debuglist("mouse visual aid:   " & Utilities.GetTickCount())

            ' Sets the handedness button text and image from the current mouse-button state.
            bTmpMouse = SetApplyChangeButton()

            step_id = "m62"


            debuglist("build key converter:   " & Utilities.GetTickCount())

            gaming.BuildConverter()

            debuglist("other setttings:   " & Utilities.GetTickCount())

            ' The default profile is read here so that crankUpEngine can start with it.
            Dim defaultProfile2 = getDefaultProfile()

            debuglist("begin speech engine initialization:   " & Utilities.GetTickCount())

            debuglist("#########################################################" & Utilities.GetTickCount())
            debuglist("App's Default Profile:" & defaultProfile2)

            Application.DoEvents()

            frmProgressBar2.Label1.Text = "Initializing daltavo"
            Application.DoEvents()

            frmProgressBar2.ProgressBar1.Value = 0
            frmProgressBar2.ProgressBar1.Step = 5

            ' The engine is driven in a fixed order: crankUpEngine with the profile, then
            ' getaudioinput, then startListening. Each result is converted with CShort, so a
            ' non-numeric return throws.
            iEngineState = CShort(Mouse.controlEngine("crankUpEngine", defaultProfile2))
            frmProgressBar2.ProgressBar1.PerformStep()

            step_id = "m66"

            iEngineState = CShort(Mouse.controlEngine("getaudioinput", ""))
            Application.DoEvents()
            frmProgressBar2.ProgressBar1.PerformStep()
            Application.DoEvents()

            step_id = "m67"
            iEngineState = CShort(Mouse.controlEngine("startListening", ""))

            step_id = "m68"
            step_id = "681"

            If False Then
                Mouse.MainMenu1.Items("mnuRegistration").Visible = False
            End If

            debuglist("#####################################" & Utilities.GetTickCount())

            '*********************************************************
            '*if this is the first run then open the profile wizard
            '*********************************************************

            If Utilities.readINI("Ohio", "First", "abc", 3) = "x" Then

                ' First run is detected by the Ohio/First value being "x". The read uses a
                ' 3-character buffer.
                debuglist("first run:   " & Utilities.GetTickCount())

                step_id = "m69"
                Cursor.Current = Cursors.Default

                debuglist("first time form :   " & Utilities.GetTickCount())

                paramProfile = "FirstTime"
                ' Setting TopMost on and then off raises the wizard above other windows without
                ' keeping it pinned there.
                frmProfileCreateNewProfile.Show()

                debuglist("first time form displayed:   " & Utilities.GetTickCount())

                foreGroundWindow.SetTopMostWindow(frmProfileCreateNewProfile, True)
                foreGroundWindow.SetTopMostWindow(frmProfileCreateNewProfile, False)

                step_id = "m70"

                debuglist("load min grammar:   " & Utilities.GetTickCount())
                If Not bMuteStatus Then
                    Mouse.LoadDifferentGrammar("\min.xml")
                End If

                debuglist("min grammar loaded:   " & Utilities.GetTickCount())
                step_id = "m71"

            Else 'if there is a default profile to load do the following

                debuglist("no default profile:   " & Utilities.GetTickCount())

                ' With an existing setup, the first-time frame on the main form is hidden.
                Mouse.fmFirstTime.Visible = False

                step_id = "m711"
                V = Space(7)
                lrtn = Len(V)
                ' This reads mouse.ini directly through the API with a 7-character buffer. That is
                ' enough for "True" but cuts the default "NotSet" to six characters plus the null.
                lrtn = Utilities.GetPrivateProfileString("Main", "DisplayOnStart", "NotSet", V, lrtn, dataFilesLoc & "\mouse.ini")
                step_id = "m72"

                ' Only the first four characters are compared after trimming, so any value that
                ' starts with "True" shows a form.
                If Left(Trim(V), 4) = "True" Then
                    step_id = "m73"
                    ' When paramProfile names a missing default, the profile picker is shown
                    ' instead of the main form.
                    If InStr(paramProfile, "MissingDefault") = 0 Then
                        Mouse.Show()
                    Else
                        frmProfileSelectProfile.Show()
                        Application.DoEvents()
                    End If
                End If
                Cursor.Current = Cursors.Default
            End If
            Application.DoEvents()
            frmProgressBar2.ProgressBar1.PerformStep()
            frmProgressBar2.Close()

            ' Any state other than registered sets bDemoExpired.
            If oManageTrial.isRegistered() = False Then bDemoExpired = True

            ' Application.Run starts the message loop with no main form, so closing forms does not
            ' end it. CloseApp ends the process with End.
            Application.Run()


        Catch ex As Exception
            ' Any exception during startup is reported, and Main returns without entering the
            ' message loop.
            RuntimeError("daltavo Error", ex.Message + vbCrLf + "mU_M" + vbCrLf + "err", "", "", ex.StackTrace)
        End Try

    End Sub

    ''' <summary>
    ''' "x", the default callers pass to readINI, becomes "0". Other text is returned unchanged.
    ''' Callers assign the result to Booleans, where "0" converts to False.
    ''' </summary>
    Function parseIni(ByRef sinput As String) As String
        Try
            If sinput = "x" Then
                Return 0
            Else
                Return sinput
            End If
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message + vbCrLf + "mU_PI" + vbCrLf + "err", "", "", ex.StackTrace)
        End Try
    End Function

    Function URLEncode(ByVal text As String) As String
        Try

            Dim i As Short
            Dim lLen As Long
            Dim ascVal As Short

            URLEncode = text

            lLen = Len(URLEncode)

            ' The loop walks from the last character to the first. A replacement longer than one
            ' character then shifts only positions already handled, and lLen stays valid for the
            ' characters still to do.
            Do While lLen > 0
                ascVal = Asc(Mid(URLEncode, lLen, 1))

                Select Case ascVal
                    ' Only ASCII digits and letters pass through unchanged. Everything else except
                    ' space is escaped.
                    Case 48 To 57, 65 To 90, 97 To 122
                        ' Leave them as is.

                    Case 32
                        ' Change space to plus.
                        Mid(URLEncode, lLen, 1) = "+"

                    ' For example, "a b!" becomes "a b%21" at position 4, since code 33 is hex 21.
                    ' At position 2 the space becomes "+", giving "a+b%21".
                    Case Else
                        ' Change to %xx hex representation.
                        URLEncode = Left(URLEncode, lLen - 1) & "%" &
                            Right("0" & Hex(ascVal), 2) & Mid(URLEncode, lLen + 1)
                End Select

                lLen = lLen - 1
            Loop

            Exit Function
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message + vbCrLf + "mU_URLE" + vbCrLf + "err", "", "", ex.StackTrace)
        End Try
    End Function

    ''' <summary>
    ''' Turns the encrypted session log into one summary string. Each line decrypts to a
    ''' tab-separated name and a number. Consecutive lines with the same name form one group, which
    ''' reports its name, the summed number and the line count.
    ''' </summary>
    Private Function processSessions() As Object
        Try
            Dim sValue, sValue2, sSessions As String

            Dim iCtr, iEls As Integer
            Dim aMatch As String
            Dim arVal() As String
            Dim dTotal As Double
            aMatch = ""
            sValue = ""
            sValue2 = ""
            sSessions = ""

            ' Opening and closing the file in Append mode creates an empty file, so the Input open
            ' below does not fail on a first run.
            If Dir(dataFilesLoc & "\sl.txt", vbNormal) = "" Then
                FileOpen(1, dataFilesLoc & "\sl.txt", OpenMode.Append)
                FileClose(1)
            End If


            FileOpen(1, dataFilesLoc & "\sl.txt", OpenMode.Input)

            Do Until EOF(1)
                Input(1, sValue)
                ' Each record must decrypt to at least two tab-separated fields. Otherwise
                ' arVal(1) throws and the whole summary ends in the Catch.
                arVal = Split(MoreUtilities.oCrypt.DecryptMessage(sValue), vbTab)
                ' A change of name closes the previous group. Only adjacent lines are grouped, so
                ' a name that appears again later starts a new group.
                If arVal(0) <> aMatch Then
                    If aMatch <> "" Then sSessions = sSessions & "--" & aMatch & "-" & iEls & "-" & iCtr
                    iCtr = 0
                    iEls = 0
                End If

                iCtr = iCtr + 1

                ' The sum is computed as a Double first and held at 2147483646, so adding to a
                ' large total never overflows the Integer.
                dTotal = iEls + CDbl(arVal(1))
                If dTotal > 2147483646 Then
                    iEls = 2147483646
                Else
                    iEls = iEls + CDbl(arVal(1))
                End If
                aMatch = arVal(0)
            Loop
            FileClose(1)
            ' The last group is added after the loop. For example, records A 3, A 4, B 1 give
            ' "--A-7-2--B-1-1".
            If aMatch <> "" Then sSessions = sSessions & "--" & aMatch & "-" & iEls & "-" & iCtr

            Return sSessions

        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message + vbCrLf + "mU_PS" + vbCrLf + "err", "", "", ex.StackTrace)
        End Try
    End Function

    Function SetApplyChangeButton() As Boolean

        Dim lrtn As Integer

        Try

            ' A result of 0 means the buttons are in normal order. 1 means they are swapped. Any
            ' other value leaves gMouseClick and the button unchanged.
            lrtn = GetSystemMetrics(SM_SWAPBUTTON)
            If lrtn = 0 Then
                'set to right handed mouse
                gMouseClick = 1
                Mouse.btnApplyNewSetting.Text = "Click Here For Left Handed Mouse"

                ' The image is loaded from the program folder. A missing bitmap throws and goes to
                ' RuntimeError.
                Mouse.Picture2.Image = System.Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/Righthanded.bmp")
            ElseIf lrtn = 1 Then
                'set to left handed mouse
                gMouseClick = 2
                Mouse.btnApplyNewSetting.Text = "Click Here For Right Handed Mouse"
                Mouse.Picture2.Image = System.Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/Lefthanded.bmp")
            End If

            Exit Function
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message + vbCrLf + "mU_SACB" + vbCrLf + "err", "", "", ex.StackTrace)
        End Try
    End Function


    ''' <summary>
    ''' Writes a string value under an existing key through the Win32 API. The result reports only
    ''' whether the key could be opened.
    ''' </summary>
    Function SetKeyValue(ByRef KeyRoot As Integer, ByRef KeyName As String, ByRef sValueName As String, ByRef newval As String) As Boolean

        Dim rc As Integer
        Dim hKey As Integer
        Dim newvalLen As Integer

        rc = RegOpenKeyEx(KeyRoot, KeyName, 0, KEY_ALL_ACCESS, hKey)
        If rc <> ERROR_SUCCESS Then GoTo SetKeyError

        newvalLen = Len(newval)
        ' The length passed is the character count of the text, without a terminating null.
        rc = RegSetValueEx(hKey, sValueName, 0, REG_SZ, newval, newvalLen)
        SetKeyValue = True
        rc = RegCloseKey(hKey)
        Exit Function
SetKeyError:
        'Cleanup after an error has occured.
        SetKeyValue = False
        rc = RegCloseKey(hKey)
    End Function

    '************************************************************************************
    '*Use this function to get a key value
    '*KeyRoot: This is a constant hKeyLocalMachine, hKeyClassesRoot, hKeyCurrentUser or
    '*hkeyUsers
    '*KeyName: The name of the key
    '*KeyVal: The value of the key
    '************************************************************************************
    Function GetKeyValue(ByRef KeyRoot As Integer, ByRef KeyName As String, ByRef SubKeyRef As String, ByRef KeyVal As String) As Boolean
        Dim objRegKey As Microsoft.Win32.RegistryKey
        Dim strError As String
        Dim strKeyValue As String

        ' Maps the numeric root handle to the matching managed registry root. A value not listed
        ' leaves objRegKey Nothing, so OpenSubKey throws and the function returns False.
        Select Case KeyRoot
            Case HKEY_CLASSES_ROOT
                objRegKey = Microsoft.Win32.Registry.ClassesRoot
            Case &H80000005
                objRegKey = Microsoft.Win32.Registry.CurrentConfig
            Case HKEY_CURRENT_USER
                objRegKey = Microsoft.Win32.Registry.CurrentUser
            Case &H80000006
                objRegKey = Microsoft.Win32.Registry.DynData
            Case HKEY_LOCAL_MACHINE
                objRegKey = Microsoft.Win32.Registry.LocalMachine
            Case &H80000004
                objRegKey = Microsoft.Win32.Registry.PerformanceData
            Case HKEY_USERS
                objRegKey = Microsoft.Win32.Registry.Users
        End Select
        Try
            ' OpenSubKey opens the key read-only. A missing key returns Nothing, in which case
            ' KeyVal gets the unassigned value and the function still returns True.
            Dim objSubKeyRef As Microsoft.Win32.RegistryKey = objRegKey.OpenSubKey(KeyName)
            If Not objSubKeyRef Is Nothing Then
                ' An empty SubKeyRef reads the key's default value, which ShellExecuteURL relies
                ' on for the http open command.
                strKeyValue = CStr(objSubKeyRef.GetValue(SubKeyRef))
            End If

        Catch ex As Exception
            strError = ex.Message
            Return False

        Finally

            If strError = "" And strKeyValue = "" Then
                strError = "No value found for requested registry key"
            End If

        End Try

        ' The result goes back through the ByRef KeyVal argument. The Boolean return only says
        ' that no exception occurred.
        KeyVal = strKeyValue

        Return True
    End Function

    ''' <summary>
    ''' The forms are closed first, then End stops the process at once, which also ends the loop
    ''' started by Application.Run.
    ''' </summary>
    Public Sub CloseApp()
        frmAbout.Close()
        frmSplash.Close()
        Mouse.Close()
        End
    End Sub


    'This function is used to read an ini entry
    Public Function readINI(ByVal sSection As String, ByVal sKey As String, ByVal sDefault As String, ByVal iStringLength As Short) As String
        Try

            Dim ret As Integer
            Dim temp As String
            Dim ar_Length As Integer

            ' The buffer length sets the longest value that can be read: at most iStringLength-1
            ' characters come back, and anything longer is cut off.
            temp = Space(iStringLength)
            ar_Length = Len(temp)
            ' All reads go to mouse.ini under dataFilesLoc, so a call made before Main sets
            ' dataFilesLoc looks for the file under a bare "\mouse.ini" path.
            ret = GetPrivateProfileString(sSection, sKey, sDefault, temp, ar_Length, dataFilesLoc & "\mouse.ini")
            readINI = stripNull(temp)

            Exit Function
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message + vbCrLf + "mU_RI" + vbCrLf + "err", "", "", ex.StackTrace)
        End Try
    End Function

    '*******************************************************************
    '* this function strips all null characters and is used in conjunction
    '* in conjunction with the reading of authorized ini entries
    '*******************************************************************
    Public Function stripNull(ByVal ret As String) As String
        Try

            ' Trim removes spaces only, not null characters. For a value such as "abc" followed by
            ' a null and spaces, Trim leaves "abc" plus the null, and the last branch below drops
            ' the null.
            ret = Trim(ret)

            ' A lone null becomes "". A string that is empty after trimming becomes "0", because
            ' the Integer 0 is assigned to a String.
            If Len(ret) = 1 And Asc(Left(ret, 1)) = 0 Then
                ret = ""

            ElseIf Len(ret) = 0 Then
                ret = 0
            ElseIf Asc(Right(ret, 1)) = 0 Then
                ' Only one trailing null is removed. Text with a null in the middle keeps
                ' everything after it.
                ret = Left(ret, Len(ret) - 1)
            End If
            stripNull = ret

            Exit Function
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message + vbCrLf + "mU_SN" + vbCrLf + "err", "", "", ex.StackTrace)
        End Try
    End Function

    '**********************************************************************
    'this function converts hex chars to comparable strings for comparison
    '**********************************************************************
    Public Function uX(ByVal src As String, ByVal dest As String) As Boolean
        Try

            Dim li_Pos As Short
            Dim V As String
            Dim i As Short
            Dim lasPos As Short

            V = ""
            ' Only the first six characters of each argument take part in the comparison.
            If Len(src) > 6 Then src = Left(src, 6)
            If Len(dest) > 6 Then dest = Left(dest, 6)
            li_Pos = InStr(dest, "n")

            If li_Pos <> 0 Then
                If li_Pos = 1 Then
                    ' When dest starts with "n" it is cleared, so only an empty src can match.
                    dest = ""
                Else
                    dest = Left(dest, Len(dest) - li_Pos + 1)

                End If
            End If


            lasPos = Len(src)
            i = 1

            Do While i <= lasPos
                ' Each character adds the last hex digit of its code. For example, "AB" has codes
                ' 65 and 66, hex "41" and "42", so V becomes "12" and uX("AB", "12") is True.
                V = V & Right(Hex(Asc(Mid(src, i, 1))), 1)
                i = i + 1
            Loop

            If V = dest Then
                uX = True
            Else
                uX = False
            End If
            Exit Function
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message + vbCrLf + "mU_Ux" + vbCrLf + "err", "", "", ex.StackTrace)
        End Try
    End Function

    '***********************************************************************************
    '* This sub routine is used to write values to an ini file
    '*
    '* dataFilesLoc is a global variable that has the path to the ini file
    '***********************************************************************************
    Public Sub writeINI(ByRef sSection As String, ByRef sKey As String, ByRef sValue As String)
        Try

            Dim iret As Integer
            ' sValue is ByRef, so the caller's variable also loses its CR and LF characters. Line
            ' breaks are removed because a profile-string value must fit on one line.
            sValue = Replace(sValue, vbCrLf, "")
            sValue = Replace(sValue, vbCr, "")
            sValue = Replace(sValue, vbLf, "")

            iret = WritePrivateProfileString(sSection, sKey, sValue, dataFilesLoc & "\mouse.ini")

            Exit Sub
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message + vbCrLf + "mU_WI" + vbCrLf + "err", "", "", ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Returns whatever postToWeb returns. On an exception the report is sent and the function
    ''' returns Nothing.
    ''' </summary>
    Public Function httpActivation(ByVal sURL As String, ByRef strFormData As String) As String
        Dim s As String
        Try
            s = postToWeb(sURL, strFormData)

            Return s
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message + vbCrLf + "mU_HTTTA" + vbCrLf + "err", "", "", ex.StackTrace)
        End Try
    End Function

    Public Sub saveActivationString(ByVal sString As String, ByVal sKey As String)
        Try
            Dim sEncrypted As String
            Dim sValue, sTempValue As String
            Dim iCtr As Short
            sEncrypted = ""

            sValue = sString
            iCtr = Len(sValue)

            For iloop = 1 To iCtr
                ' Each character code is raised by 15. For example, "AB" (65, 66) becomes "PQ"
                ' (80, 81). Right(..., 1) on the single character that Chr returns leaves it
                ' unchanged. decryptActivation reverses this by subtracting 15.
                sEncrypted = sEncrypted & Right(Chr(Asc(Mid(sValue, iloop, 1)) + 15), 1)
            Next iloop

            sTempValue = sKey
            writeINI("Ohio", sTempValue, sEncrypted)
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message + vbCrLf + "mU_SAS" + vbCrLf + "err", "", "", ex.StackTrace)
        End Try
    End Sub

    Public Sub saveActivationDate(ByVal dDt As DateTime)
        Try
            Dim sTempKey, sTempValue As String
            Dim sEncrypted As String
            Dim iCtr As Short
            sEncrypted = ""


            dDt = Today
            ' The date is written as month/day/year with no zero padding, so its length varies
            ' with the values.
            sTempValue = DatePart(DateInterval.Month, dDt) & "/" & DatePart(DateInterval.Day, dDt) & "/" & DatePart(DateInterval.Year, dDt)
            iCtr = Len(sTempValue)
            For iloop = 1 To iCtr
                ' The same shift by 15 as in saveActivationString. For example, "1/" (49, 47)
                ' becomes "@>" (64, 62). The result is stored under the key Ckt in the Ohio
                ' section.
                sEncrypted = sEncrypted & Right(Chr(Asc(Mid(sTempValue, iloop, 1)) + 15), 1)
            Next iloop

            sTempKey = "Ckt"
            writeINI("Ohio", sTempKey, sEncrypted)

            Exit Sub
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message + vbCrLf + "mU_SAD" + vbCrLf + "err", "", "", ex.StackTrace)
        End Try
    End Sub

    Public Function decryptActivation(ByVal sKey As String, ByVal sType As String)
        Try
            Dim sDecrypted As String
            Dim aTemp, sTempValue As Object
            Dim iCtr, iLen, iMth As Object
            Dim idy, iyr As Short
            sDecrypted = ""

            ' The default "abc" comes back when the key is absent. The length is passed as the
            ' string "100" and converted to Short.
            sTempValue = readINI("Ohio", sKey, "abc", "100")
            iLen = Len(sTempValue)

            For iloop = 1 To iLen
                ' Subtracting 15 from each code undoes the shift applied when the value was saved.
                sDecrypted = sDecrypted & Chr(Asc(Mid(sTempValue, iloop, 1)) - 15)
            Next iloop

            ' The sentinel test uses the raw stored text, so only a stored "x" is returned as is.
            ' An sType other than "String" or "Date" returns Nothing.
            If sTempValue <> "x" Then
                If sType = "String" Then
                    decryptActivation = sDecrypted
                ElseIf sType = "Date" Then
                    ' Finds the first and second slashes and splits the text into month, day and
                    ' year. For example, with slashes at positions 2 and 4, the month is character
                    ' 1, the day is character 3 and the year is everything after position 4.
                    iCtr = InStr(sDecrypted, "/")
                    iMth = CShort(Mid(sDecrypted, 1, iCtr - 1))
                    idy = InStr(iCtr + 1, sDecrypted, "/")
                    aTemp = CShort(Mid(sDecrypted, iCtr + 1, (idy - 1) - iCtr))
                    iyr = Mid(sDecrypted, idy + 1, iLen - idy)
                    decryptActivation = DateSerial(iyr, iMth, aTemp)
                End If
            Else
                decryptActivation = sTempValue
            End If


            Exit Function
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message + vbCrLf + "mU_DA" + vbCrLf + "err", "", "", ex.StackTrace)
        End Try
    End Function

    Public Function deleteCommand(ByVal sCommand As String) As Boolean
        Try
            Dim XMLDoc As New XmlDocument
            Dim path, text As String

            ' Refuses with a message when the edit form is open and no command is entered. The
            ' early return gives False.
            If frmCustomEdit.txtCommand.Text = "" And frmCustomEdit.Visible = True Then
                iGeneric = openCustomMsgbox("Delete", "ok", "You cannot delete - you have not yet selected a command to delete.", "")
                Return False
            End If

            path = dataFilesLoc & sGrammarFile
            text = sCommand

            XMLDoc.Load(path)

            Dim tempCommands As XmlNodeList

            tempCommands = XMLDoc.GetElementsByTagName("RULE")

            Dim parentNode As XmlElement
            Dim parentNode2 As XmlElement
            Dim oXmlNode As XmlNode

            ' The first child of the RULE named "x6" holds the custom phrases. If no such rule
            ' exists, parentNode stays Nothing and the next loop throws, so the method reports the
            ' error and returns False.
            For Each oXmlNode In tempCommands
                parentNode2 = CType(oXmlNode, XmlElement)
                If parentNode2.GetAttribute("NAME") = "x6" Then
                    parentNode = CType(parentNode2.ChildNodes(0), XmlElement)
                    Exit For
                End If
            Next

            ' Only the first child whose text equals the command is removed, and the grammar file
            ' is saved only when a match is found.
            For Each oXmlNode In parentNode.ChildNodes
                parentNode2 = CType(oXmlNode, XmlElement)
                If parentNode2.InnerText = text Then
                    parentNode.RemoveChild(parentNode2)
                    XMLDoc.Save(path)
                    Exit For

                End If
            Next


            '*************************************************************
            '* now delete from custom db
            '*************************************************************
            XMLDoc.Load(dataFilesLoc & "\commands_customfree.xml")
            tempCommands = XMLDoc.GetElementsByTagName("cset")

            ' In commands_customfree.xml, children of the first cset element whose d attribute
            ' equals the command are removed. The file is saved whether or not anything matched.
            For Each nodeA As XmlNode In tempCommands(0).ChildNodes()
                For Each attributeA As XmlAttribute In nodeA.Attributes()

                    If attributeA.Name = "d" Then

                        If attributeA.InnerText = sCommand Then
                            tempCommands(0).RemoveChild(nodeA)
                        End If
                    End If
                Next
            Next


            XMLDoc.Save(dataFilesLoc & "\commands_customfree.xml")


            Return True

        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message + vbCrLf + "mU_DC" + vbCrLf + "err", "", "", ex.StackTrace)
        End Try
    End Function

    ''' <summary>
    ''' Works like deleteCommand, except that on the grammar side it removes the first direct child
    ''' of the Grammar element whose NAME attribute equals the command.
    ''' </summary>
    Public Function deleteCommand_bup(ByVal sCommand As String) As Boolean
        Try
            Dim XMLDoc As New XmlDocument
            Dim path, text As String

            If frmCustomEdit.txtCommand.Text = "" And frmCustomEdit.Visible = True Then
                iGeneric = openCustomMsgbox("Delete", "ok", "You cannot delete - you have not yet selected a command to delete.", "")
                Return False
            End If

            path = dataFilesLoc & sGrammarFile
            text = sCommand

            XMLDoc.Load(path)

            Dim tempCommands As XmlNodeList

            tempCommands = XMLDoc.GetElementsByTagName("Grammar")

            Dim parentNode As XmlElement
            For i As Short = 0 To tempCommands(0).ChildNodes.Count - 1
                parentNode = tempCommands(0).ChildNodes(i)
                ' A child without a NAME attribute returns Nothing from GetAttributeNode, so
                ' reading InnerText throws and the method ends in the Catch.
                If parentNode.GetAttributeNode("NAME").InnerText = text Then
                    tempCommands(0).RemoveChild(parentNode)
                    XMLDoc.Save(path)
                    Exit For
                End If

            Next

            '*************************************************************
            '* now delete from custom db
            '*************************************************************
            XMLDoc.Load(dataFilesLoc & "\commands_customfree.xml")
            tempCommands = XMLDoc.GetElementsByTagName("cset")

            For Each nodeA As XmlNode In tempCommands(0).ChildNodes()
                For Each attributeA As XmlAttribute In nodeA.Attributes()

                    If attributeA.Name = "d" Then

                        If attributeA.InnerText = sCommand Then
                            tempCommands(0).RemoveChild(nodeA)
                        End If
                    End If
                Next
            Next


            XMLDoc.Save(dataFilesLoc & "\commands_customfree.xml")


            Return True

        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message + vbCrLf + "mU_DCBUP" + vbCrLf + "err", "", "", ex.StackTrace)
        End Try
    End Function

    Public Function OpenErrorMsgboxButton(ByVal sTitle As String, ByVal sButtonType As String, ByVal sError As String, ByVal sActionMsg As String, ByVal sAction As String, Optional ByRef modal As Boolean = False) As Short
        Dim modCode As Short
        Try
            If modal = True Then
                modCode = 1
            Else
                modCode = 0
            End If

            ' The hidden label stores the action text for the link, next to the visible message
            ' and link caption.
            frmPopupButtonLink.Text = sTitle
            frmPopupButtonLink.lblError.Text = sError
            frmPopupButtonLink.LinkLabel.Text = sActionMsg
            frmPopupButtonLink.lblHiddenLink.Text = sAction

            ' "ok" shows only OK, and "yesno" shows Yes and No. Any other value leaves the buttons
            ' as an earlier call set them.
            Select Case sButtonType
                Case "ok"
                    frmPopupButtonLink.cmdYes.Visible = False
                    frmPopupButtonLink.cmdNo.Visible = False
                    frmPopupButtonLink.cmdOK.Visible = True
                Case "yesno"
                    frmPopupButtonLink.cmdYes.Visible = True
                    frmPopupButtonLink.cmdNo.Visible = True
                    frmPopupButtonLink.cmdOK.Visible = False
                Case Else
            End Select

            ' The popup is always shown modeless, and AppActivate brings this process's window to
            ' the front. The return value is 0.
            frmPopupButtonLink.Show()
            AppActivate(Process.GetCurrentProcess.Id)
            Exit Function
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message + vbCrLf + "mU_OEMB" + vbCrLf + "err", "", "", ex.StackTrace)
        End Try
    End Function

    Public Function openCustomMsgbox(ByVal sTitle As String, ByVal sButtonType As String, ByVal slabel1 As String, ByVal slabel2 As String, Optional ByRef modal As Boolean = False) As Short
        Try

            gsCustMsgBoxReturn = ""

            frmPopupButton.Text = sTitle
            frmPopupButton.Label1.Text = slabel1

            Select Case sButtonType
                Case "ok"
                    frmPopupButton.cmdYes.Visible = False
                    frmPopupButton.cmdNo.Visible = False
                    frmPopupButton.cmdOK.Visible = True
                Case "yesno"
                    frmPopupButton.cmdYes.Visible = True
                    frmPopupButton.cmdNo.Visible = True
                    frmPopupButton.cmdOK.Visible = False
                Case Else
            End Select

            ' A form that is already visible cannot be shown with ShowDialog, so it is hidden
            ' first. This lets a modeless box be reopened as modal.
            If frmPopupButton.Visible Then frmPopupButton.Hide()
            If modal Then frmPopupButton.ShowDialog() Else frmPopupButton.Show()
            AppActivate(Process.GetCurrentProcess.Id)

            ' gsCustMsgBoxReturn is cleared first. A modal box waits for the button's answer; Show
            ' does not wait, so a modeless one returns 0. A non-numeric value throws in CShort and
            ' also gives 0.
            If gsCustMsgBoxReturn = "" Then
                Return 0
            Else
                Return CShort(gsCustMsgBoxReturn)
            End If

        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message + vbCrLf + "mU_OCM" + vbCrLf + "err", "", "", ex.StackTrace)
        End Try
    End Function

    Public Function parseSqlDate(ByRef sDate As String, Optional ByRef bLocaleDate As Boolean = False) As DateTime
        Try

            Dim iCtr1, iCtr2 As Object

            If Not bLocaleDate Then
                ' Without the locale flag, the text must be month/day/year with slashes. For
                ' example, with slashes at positions 2 and 5, the month is character 1, the day is
                ' characters 3–4 and the year is characters 6–9.
                iCtr1 = InStr(sDate, "/")
                iCtr2 = InStr(iCtr1 + 1, sDate, "/")
                parseSqlDate = DateSerial(Mid(sDate, iCtr2 + 1, 4), Left(sDate, iCtr1 - 1), Mid(sDate, iCtr1 + 1, (iCtr2 - 1) - iCtr1))
            Else
                Dim dos As Date
                ' With the locale flag, CDate parses the text by the current culture, and the time
                ' part is dropped by rebuilding the date from its year, month and day.
                dos = CDate(sDate)
                parseSqlDate = DateSerial(Year(dos), Month(dos), DateAndTime.Day(dos))
            End If
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message + vbCrLf + "mU_PSD" + vbCrLf + "err", "", "", ex.StackTrace)
        End Try
    End Function

    Public Sub saveDictationFile()
        Try
            Dim sPath As String
            sPath = dataFilesLoc & "\customization.xml"
            ' The copy runs only when the data-folder file exists. The Documents copy is
            ' overwritten.
            If findFile(sPath) = True Then FileCopy(dataFilesLoc & "\customization.xml", strMyDocsDir & "\customization.xml")

            Exit Sub
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message + vbCrLf + "MutPsdcf" + vbCrLf + "err", "", "", ex.StackTrace)

        End Try
    End Sub

    ''' <summary>
    ''' The save helpers copy from the data folders into strMyDocsDir. They depend on Main having
    ''' already added "\daltavo" to it.
    ''' </summary>
    Public Sub saveCustomCommandsFile()
        Try
            FileCopy(dataFilesLoc & "\commands_customfree.xml", strMyDocsDir & "\commands_customfree.xml")

            Exit Sub


        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message + vbCrLf + "MutPsccf" + vbCrLf + "err", "", "", ex.StackTrace)

        End Try
    End Sub

    ''' <summary>
    ''' The source is the API data folder, not dataFilesLoc. A missing source throws and is
    ''' reported.
    ''' </summary>
    Public Sub saveApiFile()
        Try
            FileCopy(dataFilesAPI & "\api.xml", strMyDocsDir & "\api.xml")

            Exit Sub
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message + vbCrLf + "MutPsaf" + vbCrLf + "err", "", "", ex.StackTrace)

        End Try
    End Sub

    Public Sub saveProfilesList()
        Try
            ' FileCopy overwrites the Documents copy with the data-folder list.
            FileCopy(dataFilesLoc & "\profiles.xml", strMyDocsDir & "\profiles.xml")

            Exit Sub
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message + vbCrLf + "mU_SPL" + vbCrLf + "err", "", "", ex.StackTrace)
        End Try
    End Sub

    Public Sub reSynchProfilesXML()
        Try
            Dim bFound As Boolean
            Dim xmlDoc, xmlDocAPP, xmlDocMY As XmlDocument
            Dim parentNode, childNode As XmlElement
            Dim nodeList, nodeListAPP, nodeListMY As XmlNodeList


            xmlDocMY = New XmlDocument()

            ' When the data-folder list is missing, an empty "profiles" root is saved first, so
            ' the merge below always has a file to load.
            If findFile(dataFilesLoc & "\profiles.xml") = False Then
                parentNode = xmlDocMY.CreateElement("profiles")
                xmlDocMY.AppendChild(parentNode)
                xmlDocMY.Save(dataFilesLoc & "\profiles.xml")
            End If

            ' The merge runs only when the Documents copy exists and getFileSize gives a nonzero
            ' size, which converts to True.
            If findFile(strMyDocsDir & "\profiles.xml") And getFileSize(strMyDocsDir & "\profiles.xml") Then


                xmlDocAPP = New XmlDocument()
                xmlDocAPP.Load(strMyDocsDir & "\profiles.xml")
                nodeListAPP = xmlDocAPP.GetElementsByTagName("profile")


                xmlDocMY = New XmlDocument()
                xmlDocMY.Load(dataFilesLoc & "\profiles.xml")
                ' GetElementsByTagName returns a live list, so profiles appended below are also
                ' compared against. A duplicate inside the Documents copy is added only once.
                nodeList = xmlDocMY.GetElementsByTagName("profile")
                nodeListMY = xmlDocMY.GetElementsByTagName("profiles")

                childNode = CType(nodeListMY(0), XmlElement)

                For Each nodeA As XmlNode In nodeListAPP
                    parentNode = CType(nodeA, XmlElement)
                    bFound = False
                    For Each nodeB As XmlNode In nodeList
                        ' Profiles match on their full inner text. Attributes play no part in the
                        ' match.
                        If nodeA.InnerText = nodeB.InnerText Then
                            bFound = True
                            Exit For
                        End If
                    Next


                    If Not bFound Then
                        parentNode = xmlDocMY.CreateElement("profile")

                        ' A new profile gets only the cpg, cpc, sc and d attributes from the
                        ' Documents copy, plus its text. Any other attributes are not carried
                        ' over.
                        parentNode.SetAttribute("cpg", CType(nodeA, XmlElement).GetAttribute("cpg"))
                        parentNode.SetAttribute("cpc", CType(nodeA, XmlElement).GetAttribute("cpc"))
                        parentNode.SetAttribute("sc", CType(nodeA, XmlElement).GetAttribute("sc"))
                        parentNode.SetAttribute("d", CType(nodeA, XmlElement).GetAttribute("d"))

                        parentNode.InnerText = nodeA.InnerText

                        childNode.AppendChild(parentNode)

                        ' The file is saved after each added profile, so entries added before a
                        ' later failure are kept.
                        xmlDocMY.Save(dataFilesLoc & "\profiles.xml")

                    End If

                Next
            End If

            xmlDocMY = Nothing
            xmlDocAPP = Nothing
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message + vbCrLf + "mU_RSPXML" + vbCrLf + "err", "", "", ex.StackTrace)

        End Try
    End Sub

    Public Sub reSynchApiXML()
        Try
            Dim bFound As Boolean
            Dim xmlDocAPP, xmlDocAPI As XmlDocument
            Dim parentNode, childNode, cNodeAPI As XmlElement
            Dim nodeList, nodeListAPI, nodeListAPP As XmlNodeList
            Dim oXmlNode As XmlNode

            ' Runs only when a Documents copy of api.xml exists. Entries match on their name
            ' attribute.
            If findFile(strMyDocsDir & "\api.xml") Then

                xmlDocAPP = New XmlDocument()

                xmlDocAPP.Load(strMyDocsDir & "\api.xml")
                nodeListAPP = xmlDocAPP.GetElementsByTagName("api")


                xmlDocAPI = New XmlDocument()
                xmlDocAPI.Load(dataFilesAPI & "\api.xml")
                nodeListAPI = xmlDocAPI.GetElementsByTagName("api")
                nodeList = xmlDocAPI.GetElementsByTagName("apis")

                childNode = CType(nodeList(0), XmlElement)

                For Each oXmlNode In nodeListAPP
                    parentNode = CType(oXmlNode, XmlElement)

                    bFound = False
                    ' The list of api entries is live, so entries imported below count as present
                    ' for later comparisons.
                    For Each oxmlNode2 As XmlNode In nodeListAPI
                        cNodeAPI = CType(oxmlNode2, XmlElement)
                        If parentNode.GetAttribute("name") = cNodeAPI.GetAttribute("name") Then
                            bFound = True
                            Exit For
                        End If
                    Next

                    If Not bFound Then
                        Dim node As XmlNode
                        ' The node belongs to the Documents document, so ImportNode is needed
                        ' before it can be appended to the data copy under the first "apis"
                        ' element.
                        node = oXmlNode.CloneNode(True)

                        childNode.AppendChild(xmlDocAPI.ImportNode(node, True))
                        xmlDocAPI.Save(dataFilesAPI & "\api.xml")

                    End If
                Next
                xmlDocAPI = Nothing
                xmlDocAPP = Nothing

            End If
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message + vbCrLf + "mU_RSAPIXML" + vbCrLf + "err", "", "", ex.StackTrace)

        End Try
    End Sub

    ''' <summary>
    ''' Moves any old root-level custom commands into the daltavo copy. It then refreshes the
    ''' dataFilesLoc copy from Documents and makes sure every custom command is in the x6 grammar
    ''' rule.
    ''' </summary>
    Public Sub reSynchCustomGrammar()
        Dim bFound As Boolean
        Try


            Dim xmlDoc, xmlDocCustAPP, xmlDocCustMy As XmlDocument
            Dim parentNode, ruleNode, grammarNode As XmlElement
            Dim nodeList As XmlNodeList
            Dim oXmlNode As XmlNode

            ' The grammar is loaded first so that the x6 rule node is available for the final
            ' merge loop.
            xmlDoc = New XmlDocument()
            xmlDoc.Load(dataFilesLoc & sGrammarFile)
            nodeList = xmlDoc.GetElementsByTagName("RULE")

            For Each oXmlNode In nodeList
                parentNode = CType(oXmlNode, XmlElement)
                If parentNode.GetAttribute("NAME") = "x6" Then
                    ruleNode = CType(parentNode.ChildNodes(0), XmlElement)
                    Exit For
                End If
            Next

            nodeList = xmlDoc.GetElementsByTagName("Grammar")
            grammarNode = CType(nodeList(0), XmlElement)

            ' Fills the shared rule-group array with x1 to x6. The merge below uses it to skip
            ' entries named after these groups.
            ReDim MoreUtilities.arRuleGroup(5)
            MoreUtilities.arRuleGroup(0) = "x1"
            MoreUtilities.arRuleGroup(1) = "x2"
            MoreUtilities.arRuleGroup(2) = "x3"
            MoreUtilities.arRuleGroup(3) = "x4"
            MoreUtilities.arRuleGroup(4) = "x5"
            MoreUtilities.arRuleGroup(5) = "x6"

            ' This is a one-time move. Entries from a commands file in the Documents root are
            ' merged into the daltavo copy. The old file is then kept as .old and deleted, so the
            ' branch does not run again. If the daltavo copy is missing, Load throws and the rest of
            ' this method is skipped.
            If Dir(strMyDocsDirOld & "\commands_customfree.xml") <> "" Then

                xmlDocCustAPP = New XmlDocument()
                xmlDocCustAPP.Load(strMyDocsDirOld & "\commands_customfree.xml")


                xmlDocCustMy = New XmlDocument()
                xmlDocCustMy.Load(strMyDocsDir & "\commands_customfree.xml")

                nodeList = xmlDocCustAPP.GetElementsByTagName("c")


                Dim rNode As XmlElement

                For Each oXmlNode In nodeList
                    parentNode = CType(oXmlNode, XmlElement)

                    Select Case parentNode.GetAttribute("NAME")
                        ' Entries whose NAME matches a rule group are skipped. Every other entry
                        ' is added to the daltavo copy unless an entry with the same text exists.
                        Case MoreUtilities.arRuleGroup(0), MoreUtilities.arRuleGroup(1), MoreUtilities.arRuleGroup(2), MoreUtilities.arRuleGroup(3), MoreUtilities.arRuleGroup(4), MoreUtilities.arRuleGroup(5)
                            'do nothing

                        Case Else
                            ' The document's first child node is taken as the container, so the
                            ' file must start with its root element. An XML declaration in front
                            ' of it would be picked instead.
                            rNode = CType(xmlDocCustMy.ChildNodes(0), XmlElement)
                            For Each oXmlNode2 As XmlNode In rNode.ChildNodes
                                If oXmlNode2.InnerText = parentNode.InnerText Then
                                    bFound = True
                                    Exit For
                                End If
                            Next


                            If Not bFound Then
                                Dim cNode As XmlElement
                                cNode = xmlDocCustMy.CreateElement("c")
                                cNode.SetAttribute("d", parentNode.InnerText)
                                ' New entries get d set to their text and u copied from the old
                                ' entry.
                                cNode.SetAttribute("u", parentNode.GetAttribute("u"))
                                cNode.InnerText = parentNode.InnerText
                                rNode.AppendChild(cNode)
                            End If
                            ' bFound is cleared after each entry so the next one starts with no
                            ' match.
                            bFound = False
                    End Select

                Next
                xmlDocCustMy.Save(strMyDocsDir & "\commands_customfree.xml")

                FileCopy(strMyDocsDirOld & "\commands_customfree.xml", strMyDocsDirOld & "\commands_customfree.xml.old")
                Kill(strMyDocsDirOld & "\commands_customfree.xml")
            End If

            ' The Documents copy, when present, replaces the data-folder copy. The merge below
            ' then reads that fresh file.
            If Dir(strMyDocsDir & "\commands_customfree.xml") <> "" Then FileCopy(strMyDocsDir & "\commands_customfree.xml", dataFilesLoc & "\commands_customfree.xml")

            Dim xmlDocMy As New XmlDocument()
            xmlDocMy.Load(dataFilesLoc & "\commands_customfree.xml")

            Dim nodeListMy As XmlNodeList
            Dim parentNodeMy As XmlElement

            nodeListMy = xmlDocMy.GetElementsByTagName("cset")
            parentNodeMy = CType(nodeListMy(0), XmlElement)


            ' Each child of the first cset element whose text is not already a phrase in the x6
            ' rule is added as a new "p" element. Matching is by exact inner text.
            For Each oXmlNode1 As XmlNode In parentNodeMy.ChildNodes
                Dim childNodes As XmlNodeList
                childNodes = ruleNode.ChildNodes
                For Each oXmlNode2 As XmlNode In childNodes
                    If oXmlNode2.InnerText = oXmlNode1.InnerText Then bFound = True
                    If bFound Then Exit For
                Next

                If Not bFound Then
                    Dim pNode As XmlElement
                    pNode = xmlDoc.CreateElement("p")
                    pNode.InnerText = oXmlNode1.InnerText
                    ruleNode.AppendChild(pNode)

                End If

                bFound = False
            Next

            ' The grammar file is saved once, after all phrases are added.
            xmlDoc.Save(dataFilesLoc & sGrammarFile)

            xmlDoc = Nothing
            xmlDocMy = Nothing
            Exit Sub
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message + vbCrLf + "MutPrscg" + vbCrLf + "err", "", "", ex.StackTrace)

        End Try
    End Sub

    Public Function convertResultToInt(ByRef sResult As String) As Short
        Try
            Dim iNumber As Short

            ' Matching ignores case. For example, "Twenty One" becomes 21. Digits such as "21" and
            ' any word not listed give -1.
            Select Case LCase(sResult)
                Case "zero" : iNumber = 0
                Case "one" : iNumber = 1
                Case "two" : iNumber = 2
                Case "three" : iNumber = 3
                Case "four" : iNumber = 4
                Case "five" : iNumber = 5
                Case "six" : iNumber = 6
                Case "seven" : iNumber = 7
                Case "eight" : iNumber = 8
                Case "nine" : iNumber = 9
                Case "ten" : iNumber = 10
                Case "eleven" : iNumber = 11
                Case "twelve" : iNumber = 12
                Case "thirteen" : iNumber = 13
                Case "fourteen" : iNumber = 14
                Case "fifteen" : iNumber = 15
                Case "sixteen" : iNumber = 16
                Case "seventeen" : iNumber = 17
                Case "eightteen" : iNumber = 18
                Case "nineteen" : iNumber = 19
                Case "twenty" : iNumber = 20
                Case "twenty one" : iNumber = 21
                Case "twenty two" : iNumber = 22
                Case "twenty three" : iNumber = 23
                Case "twenty four" : iNumber = 24
                Case "twenty five" : iNumber = 25
                Case "twenty six" : iNumber = 26
                Case "twenty seven" : iNumber = 27
                Case "twenty eight" : iNumber = 28
                Case "twenty nine" : iNumber = 29
                Case "thirty" : iNumber = 30
                Case "thirty one" : iNumber = 31
                Case "thirty two" : iNumber = 32
                Case "thirty three" : iNumber = 33
                Case "thirty four" : iNumber = 34
                Case "thirty five" : iNumber = 35
                Case "thirty six" : iNumber = 36
                Case "thirty seven" : iNumber = 37
                Case "thirty eight" : iNumber = 38
                Case "thirty nine" : iNumber = 39
                Case "forty" : iNumber = 40
                Case "forty one" : iNumber = 41
                Case "forty two" : iNumber = 42
                Case "forty three" : iNumber = 43
                Case "forty four" : iNumber = 44
                Case "forty five" : iNumber = 45
                Case "forty six" : iNumber = 46
                Case "forty seven" : iNumber = 47
                Case "forty eight" : iNumber = 48
                Case "forty nine" : iNumber = 49
                Case "fifty" : iNumber = 50
                Case "fifty one" : iNumber = 51
                Case "fifty two" : iNumber = 52
                Case "fifty three" : iNumber = 53
                Case "fifty four" : iNumber = 54
                Case "fifty five" : iNumber = 55
                Case "fifty six" : iNumber = 56
                Case "fifty seven" : iNumber = 57
                Case "fifty eight" : iNumber = 58
                Case "fifty nine" : iNumber = 59
                Case "sixty" : iNumber = 60
                Case "sixty one" : iNumber = 61
                Case "sixty two" : iNumber = 62
                Case "sixty three" : iNumber = 63
                Case "sixty four" : iNumber = 64
                Case "sixty five" : iNumber = 65
                Case "sixty six" : iNumber = 66
                Case "sixty seven" : iNumber = 67
                Case "sixty eight" : iNumber = 68
                Case "sixty nine" : iNumber = 69
                Case "seventy" : iNumber = 70
                Case "seventy one" : iNumber = 71
                Case "seventy two" : iNumber = 72
                Case "seventy three" : iNumber = 73
                Case "seventy four" : iNumber = 74
                Case "seventy five" : iNumber = 75
                Case "seventy six" : iNumber = 76
                Case "seventy seven" : iNumber = 77
                Case "seventy eight" : iNumber = 78
                Case "seventy nine" : iNumber = 79
                Case "eighty" : iNumber = 80
                Case "eighty one" : iNumber = 81
                Case "eighty two" : iNumber = 82
                Case "eighty three" : iNumber = 83
                Case "eighty four" : iNumber = 84
                Case "eighty five" : iNumber = 85
                Case "eighty six" : iNumber = 86
                Case "eighty seven" : iNumber = 87
                Case "eighty eight" : iNumber = 88
                Case "eighty nine" : iNumber = 89
                Case "ninety" : iNumber = 90
                Case "ninety one" : iNumber = 91
                Case "ninety two" : iNumber = 92
                Case "ninety three" : iNumber = 93
                Case "ninety four" : iNumber = 94
                Case "ninety five" : iNumber = 95
                Case "ninety six" : iNumber = 96
                Case "ninety seven" : iNumber = 97
                Case "ninety eight" : iNumber = 98
                Case "ninety nine" : iNumber = 99
                Case "one hundred" : iNumber = 100
                ' "to" maps to 2 and "o" maps to 0, because recognized speech can return these in
                ' place of "two" and "zero".
                Case "to" : iNumber = 2
                Case "o" : iNumber = 0
                Case Else : iNumber = -1
            End Select

            convertResultToInt = iNumber
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message + vbCrLf + "mU_CRTI" + vbCrLf + "err", "", "", ex.StackTrace)
        End Try
    End Function

    ''' <summary>
    ''' Joins runs of single non-digit characters into one word and passes every other token through
    ''' NumOrLetter. For example, "c a t five" gives " cat 5", and "o" alone gives " 0". The result
    ''' starts with a space.
    ''' </summary>
    Public Function lettersToWords(ByVal sAsrResult As String) As String
        Try

            Dim arString() As String
            Dim bLast As Boolean
            Dim bCurrent As Boolean

            Dim sTempResult As String
            Dim sTempToken As String
            Dim i As Short

            bLast = False
            bCurrent = False
            sTempToken = ""
            sTempResult = ""

            arString = Split(sAsrResult, " ")

            For i = 0 To UBound(arString)
                sTempResult = arString(i)

                'determine if the token is a single letter
                If Len(sTempResult) = 1 And IsNumeric(sTempResult) = False Then bCurrent = True Else bCurrent = False

                ' A run of single letters is built up in sTempToken. It is written out when a
                ' longer token follows or when the input ends.
                If bCurrent Then
                    sTempToken = sTempToken & sTempResult

                    If i = UBound(arString) Then
                        lettersToWords = lettersToWords & " " & NumOrLetter(sTempToken)
                    End If
                ElseIf (Not bCurrent) And (bLast) Then

                    lettersToWords = lettersToWords & " " & NumOrLetter(sTempToken)
                End If

                ' A multi-character token, or a single digit, is converted and appended on its
                ' own, and the letter buffer is cleared.
                If Not bCurrent Then
                    sTempToken = sTempResult
                    lettersToWords = lettersToWords & " " & NumOrLetter(sTempToken)
                    sTempToken = ""
                End If

                bLast = bCurrent


            Next

            Return lettersToWords

        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message + vbCrLf + "mU_LTW" + vbCrLf + "err", "", "", ex.StackTrace)
        End Try
    End Function

    ''' <summary>
    ''' Returns the number for a recognized number word, otherwise the input unchanged. The Short
    ''' result is turned into its text form.
    ''' </summary>
    Public Function NumOrLetter(ByRef sinput As String) As String
        Try

            Dim sTemp As Short
            sTemp = convertResultToInt(sinput)
            If sTemp = -1 Then
                NumOrLetter = sinput
            Else
                NumOrLetter = sTemp
            End If

            Exit Function
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message + vbCrLf + "mU_NOL" + vbCrLf + "err", "", "", ex.StackTrace)
        End Try
    End Function

    Public Sub callTimedDialog(ByRef Caption3 As String, ByRef Caption1 As String, ByRef timeout As Short, ByRef isModal As Boolean)
        Try
            If frmProgressBar2.Visible = True Then frmProgressBar2.Close()

            frmPopupTimedAndTerminate.Label1.Text = Caption1
            frmPopupTimedAndTerminate.Label3.Text = Caption3

            ' The timer interval is in milliseconds, for example 10000 for ten seconds. The timer
            ' is enabled before the form appears.
            frmPopupTimedAndTerminate.Timer1.Interval = timeout
            frmPopupTimedAndTerminate.Timer1.Enabled = True

            If frmPopupTimedAndTerminate.Visible Then frmPopupTimedAndTerminate.Hide()
            ' ShowDialog blocks until the form closes, so the two topmost calls in this branch run
            ' only after the dialog is gone.
            If isModal = True Then
                frmPopupTimedAndTerminate.ShowDialog()
                foreGroundWindow.SetTopMostWindow(frmPopupTimedAndTerminate, True)
                foreGroundWindow.SetTopMostWindow(frmPopupTimedAndTerminate, False)
            Else
                frmPopupTimedAndTerminate.Show()
            End If

            Exit Sub
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message + vbCrLf + "mU_CTD" + vbCrLf + "err", "", "", ex.StackTrace)
        End Try
    End Sub

    Public Sub hideModalWindows()
        Try
            Dim bTranscribeUp As Boolean
            Dim bImportUp As Boolean

            ' The open-forms list is copied with ToList first, because closing a form changes
            ' Application.OpenForms during the loop.
            For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
                Select Case LCase(frm.Name)
                    ' The main form, the debug form, the import form and the bookmark-matching
                    ' form are kept open. Every other open form is closed.
                    Case "frmmatchbookmarks"
                        bTranscribeUp = True
                    Case "mouse"
                    Case "frmimport"
                        bImportUp = True
                    Case "frmdebug"

                    Case Else
                        frm.Close()
                End Select

            Next

            ' The kept import and bookmark forms are hidden only when they were open, and the main
            ' form is always hidden.
            If bTranscribeUp Then frmImportMatchBookmarks.Hide()
            If bImportUp Then frmImport.Hide()

            Mouse.Hide()

        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message + vbCrLf + "mU_HMW" + vbCrLf + "err", "", "", ex.StackTrace)
        End Try
    End Sub

    Public Sub showModalWindows()
        Try
            For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
                Select Case LCase(frm.Name)
                    ' The main, bookmark-matching and import forms are shown and brought to front.
                    ' Every other open form is closed, including the debug form.
                    Case "mouse", "frmmatchbookmarks", "frmimport"

                        frm.Show()
                        frm.BringToFront()
                    Case Else
                        frm.Close()
                End Select

            Next

        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message + vbCrLf + "mU_SMW" + vbCrLf + "err", "", "", ex.StackTrace)
        End Try
    End Sub

    Public Sub makeTopmostForm(ByRef frm As Form)
        Try
            frm.Show()
            ' Setting TopMost on and then off lifts the form above other applications without
            ' pinning it. SendToBack and BringToFront then refresh its place among this app's
            ' windows.
            foreGroundWindow.SetTopMostWindow(frm, True)
            foreGroundWindow.SetTopMostWindow(frm, False)
            frm.SendToBack()
            frm.BringToFront()
            Exit Sub
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message + vbCrLf + "mU_MTF" + vbCrLf + "err", "", "", ex.StackTrace)

        End Try
    End Sub

    ''' <summary>
    ''' Shows a key's subkey count and longest subkey name, then each subkey name and the handle it
    ''' opens with, one message box at a time.
    ''' </summary>
    Public Function junk_GetAllRegKeyValues(ByRef sRoot As Integer, ByRef strPath As String) As String()
        Try
            ' We don't need these, but the calls need underlying structures, so
            ' we'll declare them here just to feed the API.
            Dim kSecAttr As SECURITY_ATTRIBUTES
            Dim ftLastWriteTime As FILETIME

            Dim hKey As Integer ' Holds key handle.
            Dim hSubKey As Integer ' Holds sub key handles.
            Dim rc As Integer ' Holds return codes.
            Dim strSubkeyName As String ' Holds the subkey name being
            ' enumerated.
            Dim lngBufferSize As Integer ' Size of the name buffer.
            Dim lngTotalSubkeysBufferSize As Integer ' Size of the longest subkey name.
            Dim s As String ' Formatted output.
            Dim intI As Integer
            Dim numOfSubKeys As Integer


            ' Put some value into the structure.
            kSecAttr.nLength = Len(kSecAttr)
            kSecAttr.bInheritHandle = True

            ' Open the key (i.e. connect to the Registry) with read access.
            If RegOpenKeyEx(sRoot, strPath, 0, KEY_READ, hKey) = ERROR_SUCCESS Then
                ' Get the # of subkeys and the longest subkey name.
                rc = RegQueryInfoKey(hKey, vbNullString, 0, 0, numOfSubKeys, lngTotalSubkeysBufferSize, 0, 0, 0, 0, 0, ftLastWriteTime)

                If rc = 0 Then
                    s = "Key: " & sRoot & "\" & strPath & vbCrLf & vbCrLf

                    ' Show # of subkeys and longest name.
                    s = s & "Subkeys: " & numOfSubKeys & vbCrLf
                    s = s & "Longest subkey name: " & lngTotalSubkeysBufferSize & vbCrLf

                    ' Show info for this key.
                    MsgBox(s)
                End If


                ' Enumerate sub-keys.
                For intI = 0 To numOfSubKeys - 1

                    ' enumerate a sub-key
                    strSubkeyName = Space(lngTotalSubkeysBufferSize) & vbNullChar
                    ' The buffer is one character longer than the longest subkey name to leave
                    ' room for the null. The call writes the real name length back into
                    ' lngBufferSize.
                    lngBufferSize = Len(strSubkeyName)
                    RegEnumKeyEx(hKey, intI, strSubkeyName, lngBufferSize, 0, vbNullString, 0, ftLastWriteTime)

                    ' Strip trailing Nulls to produce the actual sub-key name.
                    strSubkeyName = Left(strSubkeyName, lngBufferSize)

                    ' Show this sub-key.
                    s = "Key " & intI & ": " & strSubkeyName & vbCrLf

                    ' Each subkey is opened under the parent handle and closed again after its
                    ' handle is shown.
                    RegOpenKeyEx(hKey, strSubkeyName, 0, KEY_READ, hSubKey)

                    ' Show the returned handle.
                    s = s & "   Returned handle " & Hex(hSubKey) & vbCrLf
                    MsgBox(s)

                    ' Close this sub-key.
                    RegCloseKey(hSubKey)

                Next intI

                ' Close the key.
                RegCloseKey(hKey)

            Else
                MsgBox("Unable to open key: " & rc)
            End If

            Exit Function
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message + vbCrLf + "mU_Jk_GARKV" + vbCrLf + "err", "", "", ex.StackTrace)
        End Try
    End Function

    ''' <summary>
    ''' Returns the value names of a registry key. The array always ends with one extra empty
    ''' element. For example, a key with values A and B gives three elements: "A", "B" and Nothing.
    ''' When the key cannot be opened, the result is a single empty element.
    ''' </summary>
    Public Function GetAllRegKeyValues(ByRef sRoot As Integer, ByRef strPath As String) As String()
        Dim strValue() As String, items() As String
        Dim hSubKey As Integer, intX As Short
        Dim lngBufferSize As Integer, intRtn As Integer, intIndex As Integer
        Dim strData As String
        Dim bData(1999) As Byte

        Try
            ReDim Preserve items(intX)


            intRtn = RegOpenKeyEx(sRoot, strPath, 0, KEY_READ, hSubKey)

            ReDim strValue(0)

            '//If Function fails, exit
            If intRtn <> ERROR_SUCCESS Then
                Array.Copy(items, strValue, items.Length)
                GoTo returnValues
            End If

            intIndex = 0
            Do
                '//Set buffer size for key name and data
                '//Make sure they are large enough to not
                '//cause a runtime error
                lngBufferSize = 2000
                ' The name buffer and its length are reset on every pass, because the call
                ' overwrites lngBufferSize with the length of the name it returns.
                strData = New String(CChar(vbNullChar), lngBufferSize)

                ' The value's data goes into bData, which holds the 2000 bytes the call is told of.
                intRtn = RegEnumValue(hSubKey, intIndex, strData, lngBufferSize, 0, REG_DWORD, bData(0), 2000)
                ' The index advances before the result is checked. The loop stops at the first
                ' non-zero return, which ends the enumeration whatever its cause.
                intIndex = intIndex + 1

                If intRtn = 0 Then
                    ' The array grows by one slot before each name is stored, which is why one
                    ' empty slot stays at the end.
                    ReDim Preserve items(intX + 1)
                    items(intX) = Left(strData, lngBufferSize)
                    intX = intX + 1
                End If
            Loop While intRtn = 0

            'Close open registry handles
            RegCloseKey(hSubKey)
            ' The result is sized to the upper bound of items, so the trailing empty slot is
            ' copied too.
            ReDim strValue(UBound(items))
            Array.Copy(items, strValue, items.Length)

returnValues:

        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message + vbCrLf + "mUGARKV" + vbCrLf + "err", "", "", ex.StackTrace)
        End Try
        Return strValue
    End Function

    Public Function ShellExecuteURL(ByVal hwnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer
        Dim retVal As String
        Dim MaxInstances As Short
        Dim obj, b, ie As Object
        Dim MemStatus As MEMORYSTATUS
        Dim customFeedback As String

        Try
            ' The ShellExecute result is returned in every case. The window count below is only
            ' advice shown to the user.
            ShellExecuteURL = Utilities.ShellExecute(hwnd, lpOperation, lpFile, lpParameters, lpDirectory, nShowCmd)

            ' Only targets starting with "http" go on to the browser check.
            If Left(lpFile, 4) <> "http" Then
                Exit Function
            End If
            MaxInstances = 0

            Dim sKey As String

            sKey = ""
            ' Reads the default value of the http open command under the classes root.
            GetKeyValue(Utilities.HKEY_CLASSES_ROOT, "http\shell\open\command", "", sKey)

            ' The check continues only when that command contains IEXPLORE.EXE, matched without
            ' regard to case.
            If InStr(UCase(sKey), "IEXPLORE.EXE") = 0 Then
                Exit Function
            End If

            ie = CreateObject("WScript.Shell")
            Dim obj2 = CreateObject("Shell.Application")

            Dim wins = obj2.Windows
            ' Counts every window that Shell.Application lists. The count drives the advice below,
            ' and only the last LocationURL read stays in retVal.
            For Each win In obj2.Windows
                retVal = win.LocationURL
                MaxInstances = MaxInstances + 1
            Next win

            Utilities.GlobalMemoryStatus(MemStatus)


            '*low range: the browser could crash
            If MaxInstances >= 10 And MaxInstances < 16 Then

                ' From 10 to 15 windows the mild advice is shown. Below 10 nothing is shown.
                customFeedback = "Your browser may have too many windows and/or tabs open."
                customFeedback = customFeedback & " We recommend that you close a few tabs or windows to improve your computer's"
                customFeedback = customFeedback & " performance and reduce the amount of memory being used by the browser."

                Mouse.giveFeedbackTooManyTabs(customFeedback)

                'middle range: the browser is close to running out of memory
            ElseIf MaxInstances >= 16 And MaxInstances <= 25 Then

                ' From 16 to 25 windows a stronger message is sent twice, first the built text and
                ' then a fixed text.
                customFeedback = "We *highly* recommend that you close a few browser tabs or browser windows."
                customFeedback = customFeedback & "  The browser is using too much memory."

                Mouse.giveFeedbackTooManyTabs(customFeedback)
                Mouse.giveFeedbackTooManyTabs("We *highly* recommend that you close a few browser tabs or windows. The browser is using too much memory.")

                'high range: the computer could slow down and the browser may crash
            ElseIf MaxInstances > 25 Then
                ' Above 25 windows the message includes the memory load percentage from
                ' GlobalMemoryStatus.
                customFeedback = "Your machine is using " & MemStatus.dwMemoryLoad & "% of it's memory."
                customFeedback = customFeedback & " To improve the performance of your browser and operating system,"
                customFeedback = customFeedback & " please close a few browser tabs or browser windows to free up some memory."

                Mouse.giveFeedbackTooManyTabs(customFeedback)
            Else
            End If

            Exit Function
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message + vbCrLf + "mUSEU" + vbCrLf + "err", "", "", ex.StackTrace)
        End Try
    End Function

    Sub AddToCounter()
        Try
            ' Once the Short counter reaches 32767, the next increment throws an
            ' OverflowException. The error is reported and the counter stays at its maximum.
            commandCounter = commandCounter + 1
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message + vbCrLf + "MATC" + vbCrLf + "err", "", "", ex.StackTrace)

        End Try

    End Sub

    '*******************************************************************************
    '*this function reports errors gotten by the program at runtime
    '*******************************************************************************
    Private bReportingError As Boolean

    Public Function RuntimeError(ByVal sTitle As String, ByVal slabel1 As String, Optional ByRef param1 As String = "", Optional ByRef param2 As String = "", Optional ByRef exStackTrace As String = "", Optional ByRef FxnVars As String = "", Optional ByRef bTerminate As Boolean = False) As Short

        ' This closes the progress form so a failed step does not leave it on screen. The
        ' diagnostics go out through DiagnoseHttpActivation. The return value is always 0. An
        ' error raised while a report is being sent is not reported again.
        If bReportingError Then Exit Function
        bReportingError = True
        Try
            ' The progress form is closed only when it is visible.
            If frmProgressBar2.Visible = True Then frmProgressBar2.Close()

            If True Then
                'send the diagnostics info through the server
                DiagnoseHttpActivation(param1, param2, sResponseHeaders, sTitle & " / " & slabel1, FxnVars, exStackTrace)
            End If

            Exit Function
        Catch ex As Exception
            ' The nested call here returns at once, because the flag is still set while this
            ' report is in progress.
            RuntimeError("daltavo Error", ex.Message + vbCrLf + "mU_RTE" + vbCrLf + "err", "", "", ex.StackTrace)
        Finally
            ' The flag is cleared in Finally so that the next failure can be reported, whether
            ' this report succeeded or threw.
            bReportingError = False
        End Try

    End Function

    Public Function BrowseFolderAPI(Optional ByRef Caption As String = "") As String
        Dim browse_info As New BrowseInfo
        Dim buffer As String
        Dim rtn, pidl As Integer

        Try

            browse_info.hOwner = 0
            browse_info.pidlRoot = 0
            ' The display-name buffer is MAX_PATH null characters long, so the API can write a
            ' folder name into it.
            browse_info.pszDisplayName = New String(Chr(0), MAX_PATH)
            browse_info.lpszINSTRUCTIONS = Caption
            browse_info.ulFlags = BIF_RETURNONLYFSDIRS


            browse_info.lpfn = 0
            buffer = New String(Chr(0), MAX_PATH)
            ' A nonzero result identifies the chosen folder. Cancel returns 0, and the function
            ' then returns Nothing.
            pidl = SHBrowseForFolderA(browse_info)

            If pidl Then
                rtn = SHGetPathFromIDListA(pidl, buffer)
                ' The buffer starts as all nulls, so the first null marks the end of the path the
                ' API wrote.
                If rtn Then BrowseFolderAPI = Left(buffer, InStr(buffer, vbNullChar) - 1)
            End If
            Exit Function
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message + vbCrLf + "mU_BFAPI" + vbCrLf + "err", "", "", ex.StackTrace)
        End Try
    End Function


    ''' <summary>
    ''' The values are single bits (1, 2, 4), so buttons can be combined with Or and tested with
    ''' And.
    ''' </summary>
    Public Enum vbMouseButtons
        left = 1
        right = 2
        middle = 4
    End Enum


End Module
