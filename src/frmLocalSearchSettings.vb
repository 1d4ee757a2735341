''' <summary>
''' Edits the location that local searches use ([Lobuteha] location).
''' </summary>
Friend Class frmLocalSearchSettings
	Inherits System.Windows.Forms.Form
	
	Private Sub frmLocalSearchSettings_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim sLocation As String = readINI("Lobuteha", "location", "", 150)
		' An empty value or "x" means no location has been saved, as in Mouse_Load.
		If sLocation <> "" And sLocation <> "x" Then txtLocation.Text = sLocation
	End Sub
	
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
		Try
			Dim sLocation As String = Trim(txtLocation.Text)
			' An empty field saves the "no location" value.
			If sLocation = "" Then sLocation = "x"
			' Writes the INI and updates the location label of the main window.
			Mouse.giveLocationFeedback(sLocation)
			Me.Close()
		Catch ex As Exception
			RuntimeError("daltavo Error", ex.Message & vbCrLf & "fLSS_CS_C" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
		End Try
	End Sub
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
	
	Private Sub frmLocalSearchSettings_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
		' The callers hide the main window before showing this form.
		Mouse.Show()
	End Sub
End Class
