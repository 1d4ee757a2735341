''' <summary>
''' Stores the log-in of each social site where Mouse.login reads it: keys a (user ID) and b
''' (password), encrypted, in [Miami] MySpace, [Flatrock] Facebook and [bismuth] Bebo.
''' </summary>
Friend Class frmSocialSetup
	Inherits System.Windows.Forms.Form
	
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
		Try
			' A site is written only when both its boxes are filled, so an empty row keeps the
			' saved log-in. Key l marks the log-in as stored, for loadSocialList's login phrases.
			If txtMySpaceUser.Text <> "" And txtMySpacePassword.Text <> "" Then
				Utilities.writeINI("Miami", "a", oCrypt.EncryptMessage(txtMySpaceUser.Text))
				Utilities.writeINI("Miami", "b", oCrypt.EncryptMessage(txtMySpacePassword.Text))
				Utilities.writeINI("Miami", "l", EncryptXML("1"))
			End If
			If txtFacebookUser.Text <> "" And txtFacebookPassword.Text <> "" Then
				Utilities.writeINI("Flatrock", "a", oCrypt.EncryptMessage(txtFacebookUser.Text))
				Utilities.writeINI("Flatrock", "b", oCrypt.EncryptMessage(txtFacebookPassword.Text))
				Utilities.writeINI("Flatrock", "l", EncryptXML("1"))
			End If
			If txtBeboUser.Text <> "" And txtBeboPassword.Text <> "" Then
				Utilities.writeINI("bismuth", "a", oCrypt.EncryptMessage(txtBeboUser.Text))
				Utilities.writeINI("bismuth", "b", oCrypt.EncryptMessage(txtBeboPassword.Text))
			End If
			Mouse.loadSocialList()
			Me.Close()
		Catch ex As Exception
			RuntimeError("daltavo Error", ex.Message & vbCrLf & "fSS_CS_C" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
		End Try
	End Sub
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
	
	Private Sub frmSocialSetup_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
		' The callers hide the main window before showing this form.
		Mouse.Show()
	End Sub
End Class
