' Groups build flags with public String and Boolean fields shared across the program; because the
' flags are constants, any code that tests them is fixed at compile time.
Option Explicit On
Option Strict On

Module VersionControl


    Public Const compileVista As Boolean = False
    Public Const isBeta As Boolean = False
    Public Const traceLogMode As Boolean = False
    Public Const showBebo As Boolean = False
    Public Const debugMode As Boolean = False
    Public Const diagnosticMode As Boolean = True
    ''' <summary>
    ''' Starts as an empty string, while the other String fields start as Nothing.
    ''' </summary>
    Public serverLoc As String = ""
    Public dataFilesLoc As String
    Public dataFilesAPI As String
    Public appFilesLoc As String
    Public isBetaExpired As Boolean
    Public isTraceLogging As Boolean
    Public VersionNumber As String
End Module
