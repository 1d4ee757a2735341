''' <summary>
''' Adds a custom voice command (lblNew shown, from Mouse cmdAddCommand) or edits the target of
''' one (lblEdit shown and txtCommand read-only, from a double-click on lvwCustCommands1).
''' </summary>
Friend Class frmCustomEdit
	Inherits System.Windows.Forms.Form
	
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
		Try
			Dim sCommand As String
			Dim sWebsite As String
			Dim iType As Short
			
			sCommand = stripVCWhiteSpace(txtCommand.Text)
			sWebsite = Trim(txtWebsite.Text)
			If sCommand = "" Or sWebsite = "" Then
				openCustomMsgbox("Missing Required Text", "ok", "A speech command and a website, program or folder are required to save a custom voice command.", "", False)
				Exit Sub
			End If
			
			If Option1.Checked Then
				iType = daltavoCustomCommandTypes.Program
			ElseIf Option3.Checked Then
				iType = daltavoCustomCommandTypes.Directory
			ElseIf Option4.Checked Then
				iType = daltavoCustomCommandTypes.CommandLineParam
			Else
				iType = daltavoCustomCommandTypes.Webcommand
			End If
			
			' saveCustomCommand refuses a phrase that is already there, so an edit first removes
			' the old entry. Only a new command counts against the limit.
			If lblEdit.Visible Then
				If Not Utilities.deleteCommand(sCommand) Then Exit Sub
			Else
				If exceedCustomCommandLimit() Then Exit Sub
			End If
			
			If saveCustomCommand("CustomEdit", sCommand, sWebsite, iType, txtCommandLineParam.Text) Then
				Me.Close()
			End If
		Catch ex As Exception
			RuntimeError("daltavo Error", ex.Message & vbCrLf & "fCE_CS_C" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
		End Try
	End Sub
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
	
	Private Sub cmdBrowse_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBrowse.Click
		Try
			Dim sTarget As String = browseTarget(Option3.Checked)
			If sTarget IsNot Nothing Then txtWebsite.Text = sTarget
		Catch ex As Exception
			RuntimeError("daltavo Error", ex.Message & vbCrLf & "fCE_CB_C" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
		End Try
	End Sub
	
	''' <summary>
	''' Asks for the folder or the program a custom command opens; Nothing when cancelled. A folder
	''' keeps its trailing backslash, which is how the edit mode recognises it.
	''' </summary>
	Friend Shared Function browseTarget(ByVal bFolder As Boolean) As String
		If bFolder Then
			Dim dlgFolder As New FolderBrowserDialog
			If dlgFolder.ShowDialog() = System.Windows.Forms.DialogResult.OK Then Return dlgFolder.SelectedPath & "\"
		Else
			Dim dlgFile As New OpenFileDialog
			dlgFile.Filter = "Programs (*.exe)|*.exe|All Files (*.*)|*.*"
			If dlgFile.ShowDialog() = System.Windows.Forms.DialogResult.OK Then Return dlgFile.FileName
		End If
		Return Nothing
	End Function
	
	Private Sub cmdParameters_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdParameters.Click
		' frmCommandLineParameters appends the parameters to txtWebsite and copies them to
		' txtCommandLineParam.
		frmCommandLineParameters.Tag = "frmCustomEdit"
		frmCommandLineParameters.ShowDialog()
	End Sub
	
	Private Sub Option_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option1.CheckedChanged, Option2.CheckedChanged, Option3.CheckedChanged, Option4.CheckedChanged
		' The same buttons as Mouse's edit mode shows: none for a website, parameters only for a
		' program with parameters.
		cmdBrowse.Visible = Not Option2.Checked
		cmdParameters.Visible = Option4.Checked
	End Sub
	
	Private Sub lblNew_VisibleChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblNew.VisibleChanged
		' Add mode on a form still open from an edit: clear what the edit left behind.
		If lblNew.Visible And txtCommand.ReadOnly Then
			txtCommand.ReadOnly = False
			txtCommand.BackColor = System.Drawing.SystemColors.Window
			txtCommand.Text = ""
			txtWebsite.Text = ""
			txtCommandLineParam.Text = ""
			Option2.Checked = True
		End If
	End Sub
End Class
