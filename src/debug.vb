''' <summary>
''' Writes diagnostic text to a file or a debug list. debugLog and debuglist check a local flag that
''' is set to False, so as written they do nothing. capturecommandlog always appends a timestamped
''' command entry. Each file-writing routine opens and closes file number 1 within one call.
''' </summary>
Module Debug
	Public tmpCtr As Short
	
    Public Sub debugLog(ByRef sOut As String, ByRef sFile As String)
        Dim DebugBool As Boolean
        DebugBool = False
        If DebugBool = True Then
            FileOpen(1, sFile, OpenMode.Append)
            WriteLine(1)
            WriteLine(1, "######>>>>>" & sOut)
            FileClose(1)
        End If
    End Sub

    Public Sub debuglist(ByRef stext As String)
        Dim debugbool As Boolean
        debugbool = False
        If debugbool = True Then frmdebug.List1.Items.Add((stext))
    End Sub
	
    Public Sub capturecommandlog(ByRef result As String, ByRef sFile As String)
        FileOpen(1, sFile, OpenMode.Append)
        WriteLine(1)
        ' WriteLine puts the text in quotes. Now is formatted by the current culture.
        WriteLine(1, "######>>>>> command @ " & Now & "  " & result)
        FileClose(1)
    End Sub

    Public Function rDebug(ByRef strFormData As String) As String

    End Function
	
End Module
