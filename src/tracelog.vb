' Launches external tools through RunProcessCode, which starts each command through the shell,
' asks for elevation on Windows Vista and later, and shows launch failures in a message box.
' traceLogControl is laid out as two branches around those calls. One runs two batch files, starts
' a tracelog.exe session named TLog that writes to t.etl, and exports speech and CLSID registry
' keys with regedit. The other flushes and stops the same session. Both branches set
' VersionControl.isTraceLogging to match. RunProcessCode does not wait for a process it has
' launched, so successive calls are not serialized.
Imports System.IO

Module tracelog
    'microsoft.com/downloads/details.aspx?FamilyID=fba14c06-f328-4531-a02f-aa648da8412c
    'http://stackoverflow.com/questions/2239467/recording-nuance-naturallyspeaking-debug-log-does-not-work-when-using-serial-bus
    Public Sub traceLogControl(ByVal bTrace As Boolean)
        Dim bLM As Boolean = False
        Dim sAppLocation As String
        Dim sParam As String = ""
        Dim sFileName As String = ""

        Exit Sub
        ' Dir returns an empty string when the folder is missing, so the trace folder under
        ' Utilities.strMyDocsDir is created before any path inside it is used.
        If Dir(Utilities.strMyDocsDir & "\trace", FileAttribute.Directory) = "" Then
            MkDir(Utilities.strMyDocsDir & "\trace")
        End If
        ' Every output file lives in that folder: t.etl receives the trace session and each .reg
        ' file holds one regedit export, with the Wow64 names reserved for the 32-bit registry
        ' view.
        Dim sTraceFileName As String = Utilities.strMyDocsDir & "\trace\t.etl"
        Dim sRegFNlm_sp As String = Utilities.strMyDocsDir & "\trace\lm_sp.reg"
        Dim sRegFNcu_sp As String = Utilities.strMyDocsDir & "\trace\cu_sp.reg"
        Dim sRegFNlm_clsid As String = Utilities.strMyDocsDir & "\trace\lm_clsid.reg"
        Dim sRegFNWow64lm_sp As String = Utilities.strMyDocsDir & "\trace\Wow64lm_sp.reg"
        Dim sRegFNWow64cu_sp As String = Utilities.strMyDocsDir & "\trace\Wow64cu_sp.reg"
        Dim sRegFNWow64lm_clsid As String = Utilities.strMyDocsDir & "\trace\Wow64lm_clsid.reg"

        ' The trailing backslash lets tracelog.exe be appended directly in both branches.
        sAppLocation = VersionControl.appFilesLoc & "\"
        If bTrace Then
            Dim sTRACELOG As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            ' Each path is wrapped in literal quote characters so that folders with spaces reach
            ' the shell as one argument, and each batch file gets its output file path as its only
            ' argument.
            sFileName = """" & VersionControl.dataFilesLoc & "\sr.bat"""
            sParam = """" & sTRACELOG & "\daltavo\trace\sr_info.txt" & """"
            RunProcessCode(sFileName, sParam)
            sFileName = """" & VersionControl.dataFilesLoc & "\os.bat"""
            sParam = """" & sTRACELOG & "\daltavo\trace\os_info.txt" & """"
            RunProcessCode(sFileName, sParam)
            sFileName = """" & sAppLocation & "tracelog.exe"""
            ' The session name TLog given here is the one the flush and stop commands below refer
            ' to.
            sParam = "-start TLog -guid #DBFA1F01-DCD8-4cd3-949F-2AFA389053AE -f """ & sTraceFileName & """ -flag 0xff"
            RunProcessCode(sFileName, sParam)
            ' The flag is set once the start command has been handed to the shell, not when
            ' tracelog.exe confirms the session.
            VersionControl.isTraceLogging = True
            sFileName = "regedit.exe"
            ' regedit /e writes the named key and all its subkeys to the given .reg file, and
            ' regedit and regedit.exe resolve to the same program through the shell.
            sParam = "/e """ & sRegFNlm_sp & """ ""HKEY_LOCAL_MACHINE\Software\Microsoft\Speech"""
            RunProcessCode(sFileName, sParam)
            sFileName = "regedit"
            sParam = "/e """ & sRegFNcu_sp & """ ""HKEY_CURRENT_USER\Software\Microsoft\Speech"""
            RunProcessCode(sFileName, sParam)
            sFileName = "regedit"
            sParam = "/e """ & sRegFNlm_clsid & """ ""HKEY_LOCAL_MACHINE\Software\Classes\CLSID"""
            RunProcessCode(sFileName, sParam)

            ' The Wow6432Node exports run only when bLM and Utilities.is64bit are both True.
            If bLM And Utilities.is64bit Then
                sFileName = "regedit.exe"
                sParam = "/e """ & sRegFNWow64lm_sp & """ ""HKEY_LOCAL_MACHINE\Software\Wow6432Node\Microsoft\Speech"""
                RunProcessCode(sFileName, sParam)
                sFileName = "regedit"
                sParam = "/e """ & sRegFNWow64cu_sp & """ ""HKEY_CURRENT_USER\Software\Wow6432Node\Microsoft\Speech"""
                RunProcessCode(sFileName, sParam)
                sFileName = "regedit"
                sParam = "/e """ & sRegFNWow64lm_clsid & """ ""HKEY_LOCAL_MACHINE\Software\Wow6432Node\Classes\CLSID"""
                RunProcessCode(sFileName, sParam)
            End If
        Else
            ' Flush is launched before stop, but RunProcessCode does not wait, so the two
            ' tracelog.exe processes can overlap.
            sFileName = """" & sAppLocation & "tracelog.exe"""
            sParam = "-flush TLog"
            RunProcessCode(sFileName, sParam)
            sFileName = """" & sAppLocation & "tracelog.exe"""
            sParam = "-stop TLog"
            RunProcessCode(sFileName, sParam)
            VersionControl.isTraceLogging = False
        End If
    End Sub
    ''' <summary>
    ''' Starts FileName with Arguments through the shell and returns right after launch, so no exit
    ''' code or output is ever observed.
    ''' </summary>
    Sub RunProcessCode(ByVal FileName As String, ByVal Arguments As String)
        Dim Proc As Process = Nothing
        Dim ProcStartInfo As New ProcessStartInfo
        ProcStartInfo.FileName = FileName

        '//Check OS version. Windows >= Vista
        If (Environment.OSVersion.Version.Major >= 6) Then
            '//Add RunAs to run as Administrator to avoid UAC issue
            ProcStartInfo.Verb = "runas"
        End If
        ProcStartInfo.Arguments = Arguments
        ProcStartInfo.WindowStyle = ProcessWindowStyle.Normal
        ' UseShellExecute must be True for the runas verb to take effect and for bare names such
        ' as regedit to be resolved by the shell.
        ProcStartInfo.UseShellExecute = True
        Try
            ' Declining the elevation prompt or naming a missing file raises an exception here,
            ' which is shown to the user and not rethrown, so the caller goes on with its next
            ' command.
            Proc = Process.Start(ProcStartInfo)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Process.Start can return Nothing when the shell starts no new process, which is why
            ' Proc is checked before Dispose.
            If Not (Proc Is Nothing) Then Proc.Dispose()
        End Try
    End Sub
End Module
