''' <summary>
''' Opened with ShowDialog from Mouse cmdRemoveCommand, with Tag holding the command text.
''' </summary>
Friend Class frmDeleteCommand
	Inherits System.Windows.Forms.Form
	
	Private Sub cmdYes_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdYes.Click
		Try
			If Utilities.deleteCommand(Me.Tag) Then
				' The same reloads saveCustomCommand makes, so the list, the loaded commands and
				' the grammar all lose the phrase.
				Call loadCommands()
				Call reloadCustomListview(Mouse.lvwCustCommands1, dataFilesLoc & "\commands_customfree.xml")
				Dim oRule As SpeechLib.ISpeechGrammarRule
				oRule = Mouse.Grammar.Rules.FindRule("alaska computer  microphone")
				If Not oRule Is Nothing Then Mouse.muteUnmute(-1) Else Mouse.muteUnmute(1)
			End If
			Me.Close()
		Catch ex As Exception
			RuntimeError("daltavo Error", ex.Message & vbCrLf & "fDC_CY_C" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
		End Try
	End Sub
	
	Private Sub cmdNo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNo.Click
		Me.Close()
	End Sub
	
	Private Sub frmDeleteCommand_VisibleChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.VisibleChanged
		' ShowDialog reuses this instance, so the command is shown again on every opening.
		If Me.Visible Then lblCommand.Text = Me.Tag
	End Sub
End Class
