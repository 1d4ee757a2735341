''' <summary>
''' Chooses the interval between the keys of a key combination, which
''' frmGamingProfileCommands.lblDuration2 holds for btnSaveCombination.
''' </summary>
Friend Class frmGamingAdvancedComboKey
	Inherits System.Windows.Forms.Form
	
	Private Sub frmGamingAdvancedComboKey_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		loadDurationCombo(cboDuration)
		' The label may hold "instantaneous" in lower case; FindStringExact ignores case.
		If cboDuration.FindStringExact(frmGamingProfileCommands.lblDuration2.Text) >= 0 Then cboDuration.SelectedIndex = cboDuration.FindStringExact(frmGamingProfileCommands.lblDuration2.Text)
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		frmGamingProfileCommands.lblDuration2.Text = cboDuration.Text
		Me.Close()
	End Sub
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
End Class
