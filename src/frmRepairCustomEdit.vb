''' <summary>
''' Opened with ShowDialog from frmRepairResolution for its focused row. OK writes the chosen
''' target into that row as SubItems(1), which is what frmRepairResolution's save checks.
''' </summary>
Friend Class frmRepairCustomEdit
	Inherits System.Windows.Forms.Form
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Try
			Dim lstItm As ListViewItem
			lstItm = frmRepairResolution.lvwConflicts.FocusedItem
			If lstItm Is Nothing Then
				Utilities.callTimedDialog("Unable To Repair Command", "A custom voice command was not selected.", 4000, True)
				Exit Sub
			End If
			If Trim(txtWebsite.Text) = "" Then
				Utilities.callTimedDialog("Missing Required Text", "Enter the website, program or folder that this custom voice command opens.", 4000, True)
				Exit Sub
			End If
			
			' A row that was marked "*Remove*" already has SubItems(1); the target replaces it.
			If lstItm.SubItems.Count > 1 Then
				lstItm.SubItems(1).Text = Trim(txtWebsite.Text)
			Else
				lstItm.SubItems.Add(Trim(txtWebsite.Text))
			End If
			Me.Close()
		Catch ex As Exception
			Utilities.RuntimeError("daltavo Error", ex.Message & vbCrLf & "fRCE_COK_C" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
		End Try
	End Sub
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
	
	Private Sub cmdBrowse_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBrowse.Click
		Try
			Dim sTarget As String = frmCustomEdit.browseTarget(Option3.Checked)
			If sTarget IsNot Nothing Then txtWebsite.Text = sTarget
		Catch ex As Exception
			Utilities.RuntimeError("daltavo Error", ex.Message & vbCrLf & "fRCE_CB_C" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
		End Try
	End Sub
	
	Private Sub cmdParameters_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdParameters.Click
		frmCommandLineParameters.Tag = "frmRepairCustomEdit"
		frmCommandLineParameters.ShowDialog()
	End Sub
	
	Private Sub Option_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option1.CheckedChanged, Option2.CheckedChanged, Option3.CheckedChanged, Option4.CheckedChanged
		cmdBrowse.Visible = Not Option2.Checked
		cmdParameters.Visible = Option4.Checked
	End Sub
	
	Private Sub frmRepairCustomEdit_VisibleChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.VisibleChanged
		' ShowDialog reuses this instance for every row, so each opening starts empty and names
		' the row being repaired.
		If Me.Visible Then
			txtWebsite.Text = ""
			txtCommandLineParam.Text = ""
			If Not frmRepairResolution.lvwConflicts.FocusedItem Is Nothing Then
				lblCommand.Text = "Choose what '" & frmRepairResolution.lvwConflicts.FocusedItem.Text & "' opens: a website, program or folder."
			End If
		End If
	End Sub
End Class
