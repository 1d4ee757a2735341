Friend Class frmProfileSelectProfile
	Inherits System.Windows.Forms.Form

	' Lists the recognizer's profiles the way frmProfileTrainProfile does.
	Private Sub frmProfileSelectProfile_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Try
			listProfiles.Items.Clear()

			Mouse.getProfileList_obj()

			For Each sp As cSpeechProfile In modPublicClassDeclarations.lSpeechProfiles
				listProfiles.Items.Add(sp.name)
			Next

			lblCurrentProfile.Text = Mouse.getProfile("currentprofile", "")
		Catch ex As Exception
			Utilities.RuntimeError("daltavo Error", ex.Message & vbNewLine & "fPSP_L" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
		End Try
	End Sub

	' profileTraining reads ckDefault (store as the start-up profile) and ckTrain (run the
	' microphone and training wizards) from this form.
	Private Sub cmdSelect_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSelect.Click
		Try
			If listProfiles.SelectedIndex = -1 Then
				Utilities.callTimedDialog("You must select a profile", "", 4000, True)
				Exit Sub
			End If

			Dim sProfile As String = listProfiles.Text
			Mouse.profileTraining("ChangeProfile", sProfile)

			If Utilities.bMuteStatus = False Then
				Utilities.callTimedDialog("daltavo will now start listening using the profile '" & sProfile & "'", "", 4000, True)
			Else
				Utilities.callTimedDialog("When daltavo begins listening again it will use the profile:", "'" & sProfile & "'", 4000, True)
			End If
			' Closing fires FormClosed, which shows the Mouse window again.
			Me.Close()
		Catch ex As Exception
			Utilities.RuntimeError("daltavo Error", ex.Message & vbNewLine & "fPSP_CS_C" & vbNewLine & "err", "", "", ex.StackTrace, "", False)
		End Try
	End Sub

	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub

	Private Sub frmProfileSelectProfile_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
		Mouse.Show()
	End Sub
End Class
