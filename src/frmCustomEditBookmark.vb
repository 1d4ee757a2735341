''' <summary>
''' Opened from frmImportMatchBookmarks with the clicked bookmark in lblWebsite, lblSource and
''' lblDescription; saves it as a website custom command.
''' </summary>
Friend Class frmCustomEditBookmark
	Inherits System.Windows.Forms.Form
	
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
		Try
			Dim sCommand As String
			sCommand = stripVCWhiteSpace(txtCommand.Text)
			If sCommand = "" Then
				openCustomMsgbox("Missing Required Text", "ok", "Type the speech command that should open this website.", "", False)
				Exit Sub
			End If
			If exceedCustomCommandLimit() Then Exit Sub
			
			' "CustomBookmark" makes saveCustomCommand refresh frmImportMatchBookmarks.
			If saveCustomCommand("CustomBookmark", sCommand, lblWebsite.Text, daltavoCustomCommandTypes.Webcommand) Then
				Me.Close()
			End If
		Catch ex As Exception
			RuntimeError("daltavo Error", ex.Message & vbCrLf & "fCEB_CS_C" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
		End Try
	End Sub
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
	
	Private Sub llWebsite_LinkClicked(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llWebsite.LinkClicked
		ShellExecuteURL(0, Nothing, lblWebsite.Text, Nothing, Nothing, 1)
	End Sub
End Class
