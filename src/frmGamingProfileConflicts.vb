''' <summary>
''' Lists the downloaded profiles that checkForProfileConflicts put in arProfileConflicts. Each
''' is saved under a new name and start command once they no longer conflict.
''' </summary>
Friend Class frmGamingProfileConflicts
	Inherits System.Windows.Forms.Form
	
	Private Sub frmGamingProfileConflicts_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Try
			Dim lvwItem As ListViewItem
			Dim sConflict As String
			lvwConflicts.Items.Clear()
			lvwConflicts.Columns.Clear()
			lvwConflicts.Columns.Insert(0, "Profile", "Profile", 150)
			lvwConflicts.Columns.Insert(1, "Start Command", "Start Command", 150)
			lvwConflicts.Columns.Insert(2, "Conflict", "Conflict", 160)
			For iCount As Integer = 0 To UBound(arProfileConflicts)
				If arProfileConflicts(iCount).ProfileName <> "" And Not arProfileConflicts(iCount).isResolved Then
					sConflict = ""
					If arProfileConflicts(iCount).profilenameconflict Then sConflict = "name "
					If arProfileConflicts(iCount).profilestartconflict Or arProfileConflicts(iCount).vcConflict Then sConflict = sConflict & "start command"
					lvwItem = lvwConflicts.Items.Add(arProfileConflicts(iCount).ProfileName)
					lvwItem.SubItems.Add(arProfileConflicts(iCount).startcommand)
					lvwItem.SubItems.Add(sConflict)
					' The row keeps its place in arProfileConflicts.
					lvwItem.Tag = iCount
				End If
			Next
		Catch ex As Exception
			RuntimeError("daltavo Error", ex.Message & vbCrLf & "fGPCo_L" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
		End Try
	End Sub
	
	Private Sub lvwConflicts_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lvwConflicts.SelectedIndexChanged
		If lvwConflicts.SelectedItems.Count = 0 Then Exit Sub
		txtNewName.Text = lvwConflicts.SelectedItems(0).Text
		txtNewStartCommand.Text = lvwConflicts.SelectedItems(0).SubItems(1).Text
	End Sub
	
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
		Try
			Dim iIndex As Integer
			Dim sName, sStart As String
			Dim newConflict As profileConflict
			
			If lvwConflicts.SelectedItems.Count = 0 Then
				callTimedDialog("Profile Not Selected", "Select a profile in the list first.", 4000, True)
				Exit Sub
			End If
			iIndex = lvwConflicts.SelectedItems(0).Tag
			sName = Trim(txtNewName.Text)
			sStart = stripVCWhiteSpace(txtNewStartCommand.Text)
			If sName = "" Or sStart = "" Then
				callTimedDialog("Please fill out all the information before saving", "", 4000, True)
				Exit Sub
			End If
			
			resetProfileConflict(newConflict)
			If CheckProfileConflict(newConflict, sName, sStart) Then
				callTimedDialog("Still In Conflict", "That profile name or start command is already used. Please choose another.", 5000, True)
				Exit Sub
			End If
			
			' The file names follow the new name, as frmProfilesSaveDownload names them, so the
			' files of the profile it conflicted with are not overwritten.
			saveProfile(arProfileConflicts(iIndex).Grammar, arProfileConflicts(iIndex).commands, sName & ".xml", sName & "_commands.xml", sStart, sName, Nothing, -1)
			arProfileConflicts(iIndex).isResolved = True
			lvwConflicts.Items.Remove(lvwConflicts.SelectedItems(0))
			txtNewName.Text = ""
			txtNewStartCommand.Text = ""
			If lvwConflicts.Items.Count = 0 Then Me.Close()
		Catch ex As Exception
			RuntimeError("daltavo Error", ex.Message & vbCrLf & "fGPCo_CS_C" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
		End Try
	End Sub
	
	Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
		Me.Close()
	End Sub
End Class
