Friend Class frmAbout
	Inherits System.Windows.Forms.Form

	' Main and modActivation set lblEdition on the instance that exists at the time; a new
	' instance after a close starts from the designer's text, so the edition is set again here
	' from the same state Main reads.
	Private Sub frmAbout_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Try
			If oManageTrial.eRegistrationState = RegStatusCode.REGISTERED_FREE Then
				lblEdition.Text = constPremiumEdition
			Else
				lblEdition.Text = constStandardEdition
			End If
		Catch ex As Exception
			RuntimeError("daltavo Error", ex.Message & vbCrLf & "fAb_L" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
		End Try
	End Sub

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Me.Close()
	End Sub

	' mnuAbout hides the main window before showing this one.
	Private Sub frmAbout_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
		Mouse.Show()
	End Sub
End Class
