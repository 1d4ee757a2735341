''' <summary>
''' Lists the custom commands that disambiguateCustomCommands renamed (lblMsg); ShowDialog.
''' </summary>
Friend Class frmVcConflicts
	Inherits System.Windows.Forms.Form
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Me.Close()
	End Sub
End Class
