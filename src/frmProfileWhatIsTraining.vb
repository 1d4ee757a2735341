Friend Class frmProfileWhatIsTraining
	Inherits System.Windows.Forms.Form

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Me.Close()
	End Sub

	' mnuExplainProfile hides the main window after showing this one.
	Private Sub frmProfileWhatIsTraining_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
		Mouse.Show()
	End Sub
End Class
