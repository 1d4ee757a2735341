Friend Class frmBrowserMessage
	Inherits System.Windows.Forms.Form

	Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
		Me.Close()
	End Sub

	' Tag "kill" marks the page shown when this edition is withdrawn (Mouse.Load.vb); the main
	' window is already hidden then, so closing the page ends the program. Any other Tag only
	' closes the page.
	Private Sub frmBrowserMessage_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
		If Me.Tag = "kill" Then
			Utilities.CloseApp()
		End If
	End Sub
End Class
