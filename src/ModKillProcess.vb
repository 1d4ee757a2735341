Module ModKillProcess
    Declare Function CloseHandle Lib "kernel32.dll" (ByVal hObject As Integer) As Integer

    ''' <summary>
    ''' NameProcess is ByRef, so the caller's variable is lowercased too. If killing one match
    ''' throws, the loop stops, and any later matches keep running.
    ''' </summary>
    Public Sub KillProcess(ByRef NameProcess As String)

        Try
            NameProcess = LCase(NameProcess)

            Dim ProcessNameCur As System.Diagnostics.Process
            Dim h As Integer
            Dim b() As System.Diagnostics.Process
            b = System.Diagnostics.Process.GetProcesses()
            h = 0
            Do While h < b.Length

                ProcessNameCur = b(h)
                If LCase(ProcessNameCur.ProcessName) = NameProcess Then
                    ProcessNameCur.Kill()
                End If
                h = h + 1
            Loop

        Catch ex As System.Exception

            RuntimeError("daltavo Error", ex.Message & vbCrLf & "mKP_KP" & vbCrLf & "err", , , ex.StackTrace)

        End Try
    End Sub

End Module
