''' <summary>
''' Shows and exports the entries of arTabConflicts that pair a speech command with a non-empty tab
''' name. Loading fills a two-column list view. The print button writes the same entries to a text
''' file in dataFilesLoc and opens it through the shell. Both walk the shared array from index 0 to
''' its upper bound and skip rows whose tab is empty, so the list and the file show the same rows.
''' </summary>
Friend Class frmOptionsTabConflicts
	Inherits System.Windows.Forms.Form
	Private Sub cmdPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint.Click
        Try
            Dim file As String = dataFilesLoc & "\_tabconflicts.txt"
            ' Any earlier report is deleted first, so each print starts from a fresh file.
            If FileFunctions.findFile(file) Then Kill(dataFilesLoc & "\_tabconflicts.txt")
            FileOpen(1, dataFilesLoc & "\_tabconflicts.txt", OpenMode.Output)
            ' WriteLine wraps each string it writes in double quotes, so every report line appears
            ' quoted.
            WriteLine(1, "Conflicts With Built-In Speech Commands")
            WriteLine(1, "---------------------------------------")
            For index As Short = 0 To CShort(UBound(arTabConflicts))
                If arTabConflicts(index).tab_Renamed <> "" Then
                    WriteLine(1, "Speech Command: " & arTabConflicts(index).voiceCommand & vbTab & "Tab: " & arTabConflicts(index).tab_Renamed)
                End If
            Next index
            FileClose(1)
            ' A null verb makes ShellExecute use the file's default action, and 1 asks for a
            ' normally shown window.
            Dim retVal As Integer = ShellExecute(0, vbNullString, dataFilesLoc & "\_tabconflicts.txt", vbNullString, Nothing, 1)
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message & vbCrLf & "fOTC_CP_C" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
	End Sub
	
	Private Sub frmTabConflicts_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try
            Dim lvwItemTC As ListViewItem
            ' Columns are cleared along with items, so loading the form again doesn't stack
            ' duplicate columns.
            lvwConflicts.Items.Clear()
            lvwConflicts.Columns.Clear()
            lvwConflicts.Columns.Insert(0, "Speech Command Conflict", "Speech Command Conflict", 200)
            lvwConflicts.Columns.Insert(1, "Tab", "Tab", 100)
            For iCount As Object = 0 To UBound(arTabConflicts)
                If arTabConflicts(iCount).tab_Renamed <> "" Then
                    lvwItemTC = lvwConflicts.Items.Add(arTabConflicts(iCount).voiceCommand)
                    lvwItemTC.SubItems.Add(arTabConflicts(iCount).tab_Renamed)
                End If
            Next iCount
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message & vbCrLf & "fOTC_L" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
	End Sub
End Class
