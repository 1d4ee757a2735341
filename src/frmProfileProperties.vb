Friend Class frmProfileProperties
	Inherits System.Windows.Forms.Form

	Private Sub frmProfileProperties_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Try
			lblCurrentProfile.Text = Mouse.getProfile("currentprofile", "")
			lblDefaultProfile.Text = Utilities.getDefaultProfile()
			lblRecognizer.Text = CStr((Mouse.objRecognizer.Recognizer).GetDescription())
		Catch ex As Exception
			Utilities.RuntimeError("daltavo Error", ex.Message & vbNewLine & "fPP_L" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
		End Try
	End Sub

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Me.Close()
	End Sub

	' mnuProfileSettings hides the main window before showing this one.
	Private Sub frmProfileProperties_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
		Mouse.Show()
	End Sub
End Class
