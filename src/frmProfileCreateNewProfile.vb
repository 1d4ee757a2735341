Friend Class frmProfileCreateNewProfile
	Inherits System.Windows.Forms.Form

	' On the first run (Main sets paramProfile to "FirstTime") the new profile becomes the one
	' daltavo starts with; profileTraining reads ckDefault.
	Private Sub frmProfileCreateNewProfile_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		If Utilities.paramProfile = "FirstTime" Then
			ckDefault.CheckState = System.Windows.Forms.CheckState.Checked
		End If
	End Sub

	Private Sub cmdCreate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCreate.Click
		Try
			' profileTraining takes the name ByRef and adds the recognizer suffix to it, so it gets
			' a copy rather than the text box.
			Dim sProfile As String = Trim(txtProfileName.Text)

			If sProfile = "" Then
				Utilities.callTimedDialog("You must enter a name for the new profile", "", 4000, True)
				' Returning keeps the form open so the user can type a name.
				Exit Sub
			End If

			' A taken name keeps the form open as well.
			If Mouse.profileTraining("CreateProfile", sProfile) Then Exit Sub

			' Main opens this form on every start while [Ohio] First is "x"; any other value lets
			' the next start go the normal way.
			If Utilities.paramProfile = "FirstTime" Then
				Utilities.writeINI("Ohio", "First", "1")
				Utilities.paramProfile = ""
			End If

			' Closing fires FormClosed, which shows the Mouse window.
			Me.Close()
		Catch ex As Exception
			Utilities.RuntimeError("daltavo Error", ex.Message & vbNewLine & "fPCNP_CC_C" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
		End Try
	End Sub

	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub

	Private Sub frmProfileCreateNewProfile_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
		Mouse.Show()
	End Sub
End Class
