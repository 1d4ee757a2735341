' Declares the state and native interop for a designer-generated Windows Forms form. WithEvents
' menu items and controls let the form's event handlers bind to them. Imported user32, kernel32,
' shell32 and version.dll functions cover synthesizing mouse input, finding and messaging other
' windows, launching files, and reading file version data. They come with the window-message,
' system-command and input-flag constants these calls take. Speech recognizer and grammar fields
' hold SAPI objects, and public strings record the search phrase, the chat client and the name of
' the loaded grammar.
Imports System.Runtime.InteropServices
Imports System.Threading
Imports iTunesLib

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class Mouse
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public CommonDialog1Open As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these items, and assigning a new object to the
    ''' field moves the handlers to it.
    ''' </summary>
    Friend WithEvents TakeASurveyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContactUsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGamingDownload As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuVoIP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTurningOffCommands As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAudioOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWebcam As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pctCoverUpFlashForBeta As System.Windows.Forms.PictureBox
    Friend WithEvents mnuRegistration As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUpgradeUpgrade As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUpgradeActivate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuUpgradeActivateHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeactivateThisComputerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LinkLabel3 As LinkLabel
    Friend WithEvents Button1 As Button
    Friend WithEvents Label53 As Label

    Dim errmsg As String

    Private Declare Function WinHelp Lib "user32" Alias "WinHelpA" (ByVal hwnd As Integer, ByVal lpHelpFile As String, ByVal wCommand As Integer, ByVal dwData As Integer) As Integer
    ''' <summary>
    ''' lpString must already hold at least cch characters, because the API writes into it; size it
    ''' from GetWindowTextLength plus one for the terminator.
    ''' </summary>
    Private Declare Function GetWindowText Lib "user32" Alias "GetWindowTextA" (ByVal hwnd As Integer, ByVal lpString As String, ByVal cch As Integer) As Integer
    Private Declare Function GetWindowTextLength Lib "user32" Alias "GetWindowTextLengthA" (ByVal hwnd As Integer) As Integer
    Private Declare Function GetLastError Lib "kernel32" () As Integer

    ''' <summary>
    ''' These are wCommand values for WinHelp.
    ''' </summary>
    Private Const HELP_CONTENTS = 3
    Private Const HELP_FINDER = 11
    Private m_hWndMainWindow As Integer 'To store our window handle

    'APIs for the mouse:
    Private Declare Sub mouse_event Lib "user32" (ByVal dwFlags As Integer, ByRef dx As Integer, ByVal dy As Integer, ByVal cbuttons As Integer, ByVal dwExtraInfo As Integer)
    ''' <summary>
    ''' A nonzero bSwap exchanges the left and right button meanings, and zero restores them; the
    ''' result is nonzero if the buttons were already swapped.
    ''' </summary>
    Private Declare Function SwapMouseButton Lib "user32" (ByVal bSwap As Integer) As Integer
    Dim indent As Short
    Dim glngSuccess As Integer
    Dim m_in As Boolean
    Dim bMySpace As Boolean
    Dim bFacebook As Boolean
    Dim bBebo As Boolean


    ''' <summary>
    ''' These WM_ values are window messages for PostMessage or SendMessage, not flags for
    ''' mouse_event.
    ''' </summary>
    Private Const WM_RBUTTONUP As Integer = &H205
    Private Const WM_LBUTTONUP As Integer = &H202
    ''' <summary>
    ''' A click is a DOWN flag followed by its UP flag; for example, LEFTDOWN Or LEFTUP gives
    ''' &amp;H6 and presses and releases in one mouse_event call.
    ''' </summary>
    Private Const MOUSEEVENTF_LEFTDOWN As Integer = &H2
    Private Const MOUSEEVENTF_LEFTUP As Integer = &H4
    Private Const MOUSEEVENTF_MIDDLEDOWN As Integer = &H20
    Private Const MOUSEEVENTF_MIDDLEUP As Integer = &H40
    Private Const MOUSEEVENTF_RIGHTDOWN As Integer = &H8  'code to  create mouse event
    Private Const MOUSEEVENTF_RIGHTUP As Integer = &H10
    ''' <summary>
    ''' WM_CLOSE has the same value, &amp;H10, as MOUSEEVENTF_RIGHTUP, so mixing message IDs with
    ''' input flags would silently do the wrong thing.
    ''' </summary>
    Private Const WM_CLOSE As Integer = &H10

    ''' <summary>
    ''' ExitWindowsEx flags; EWX_FORCE is combined with another, e.g. EWX_REBOOT Or EWX_FORCE = 6.
    ''' </summary>
    Private Const EWX_LogOff As Integer = 0
    Private Const EWX_SHUTDOWN As Integer = 1
    Private Const EWX_REBOOT As Integer = 2
    Private Const EWX_FORCE As Integer = 4
    Private Const EWX_POWEROFF As Integer = 8

    ''' <summary>
    ''' Version data needs three calls in order: get the size, fill a byte array of that size by
    ''' passing its first element ByRef, then have VerQueryValue return a pointer into that block.
    ''' </summary>
    Private Declare Function GetFileVersionInfoSize Lib "version.dll" Alias "GetFileVersionInfoSizeA" (ByVal lptstrFilename As String, ByRef lpdwHandle As Integer) As Integer
    Private Declare Function GetFileVersionInfo Lib "version.dll" Alias "GetFileVersionInfoA" (ByVal lptstrFilename As String, ByVal dwHandle As Integer, ByVal dwLen As Integer, ByRef lpData As Byte) As Integer
    Private Declare Function VerQueryValue Lib "version.dll" Alias "VerQueryValueA" (ByRef pBlock As Byte, ByVal lpSubBlock As String, ByRef lpBuffer As Integer, ByRef nVerSize As Integer) As Integer
    ''' <summary>
    ''' Destination is a single Short, so it holds only two bytes.
    ''' </summary>
    Private Declare Sub CopyMemory Lib "kernel32" Alias "RtlMoveMemory" (ByRef Destination As Short, ByRef Source As Integer, ByVal Length As Integer)
    ''' <summary>
    ''' The client RECT always starts at 0,0, so Right and Bottom are the client width and height.
    ''' </summary>
    Private Declare Function GetClientRect Lib "user32" (ByVal hwnd As Integer, ByRef lpRect As RECT) As Integer

    ''' <summary>
    ''' Zero for hWndParent searches top-level windows; passing the previous result as
    ''' hWndChildAfter continues the search past it.
    ''' </summary>
    Private Declare Function FindWindowEx Lib "user32" Alias "FindWindowExA" (ByVal hWndParent As Integer, ByVal hWndChildAfter As Integer, ByVal lpClassName As String, ByVal lpWindowName As String) As Integer
    ''' <summary>
    ''' PostMessage queues the message and returns at once, while SendMessage waits until the target
    ''' window has processed it.
    ''' </summary>
    Private Declare Function PostMessage Lib "user32" Alias "PostMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByRef lParam As Integer) As Integer
    Private Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByRef lParam As Integer) As Integer
    Private Declare Function GetForegroundWindow Lib "user32" () As Integer
    Private Declare Function GetFocus Lib "user32" () As Integer
    Private Declare Function FindWindow Lib "user32" Alias "FindWindowA" (ByVal lpClassName As String, ByVal lpWindowName As String) As Integer
    ''' <summary>
    ''' GetNextWindow is the same GetWindow entry point under a second name.
    ''' </summary>
    Private Declare Function GetNextWindow Lib "user32" Alias "GetWindow" (ByVal hwnd As Integer, ByVal wFlag As Integer) As Integer
    Private Declare Function GetWindow Lib "user32" (ByVal hwnd As Integer, ByVal wCmd As Integer) As Integer
    ''' <summary>
    ''' A return value above 32 means success.
    ''' </summary>
    Private Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hwnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer
    ''' <summary>
    ''' lpResult must be a buffer allocated beforehand, because the API writes the executable path
    ''' into it.
    ''' </summary>
    Private Declare Function FindExecutable Lib "shell32.dll" Alias "FindExecutableA" (ByVal lpFile As String, ByVal lpDirectory As String, ByVal lpResult As String) As Integer
    Private Declare Function GetDesktopWindow Lib "user32" () As Integer

    Public objRecognizer As SpeechLib.ISpeechRecognizer
    Public Grammar As SpeechLib.ISpeechRecoGrammar
    Dim strLeftHandPict As String
    Dim strRightHandPict As String

    'APis For mouse
    Const WM_USER = &H400
    Const WM_MOUSEMOVE As Integer = &H200

    ''' <summary>
    ''' SC_ values go in wParam of WM_SYSCOMMAND, e.g. SendMessage(hwnd, WM_SYSCOMMAND, SC_MINIMIZE,
    ''' 0).
    ''' </summary>
    Const SC_MAXIMIZE = &HF030
    Const SC_MINIMIZE = &HF020
    Const SC_TASKLIST As Integer = &HF130
    Const WM_SYSCOMMAND As Integer = &H112
    Const SC_RESTORE As Integer = &HF120
    Const SC_CLOSE = &HF060
    Const SC_VSCROLL = &HF070

    Const MIN_ALL As Short = 419
    Const WM_COMMAND = &H111

    Dim l As Integer
    ''' <summary>
    ''' With no As clause, this field is typed Object.
    ''' </summary>
    Public sMode

    Public sSearchType As String
    Public gsSearchPhrase As String

    Public sChatClient As String
    Public sChatClientName As String


    Public sCurrentlyLoadedGrammar As String

End Class
