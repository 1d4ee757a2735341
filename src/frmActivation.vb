Friend Class frmActivation
	Inherits System.Windows.Forms.Form

	' activateThisCopy reads txtEmail and txtOrder, posts them to the licence server and closes
	' this form when the copy is activated; a refusal shows its reason and leaves the form open.
	Private Sub cmdActivate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdActivate.Click
		modActivation.activateThisCopy()
	End Sub

	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
End Class
