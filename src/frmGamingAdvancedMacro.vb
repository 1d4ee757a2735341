''' <summary>
''' Chooses the delay before a macro's first character and the interval between its
''' characters, which frmGamingProfileCommands.lblMacroDuration1 and lblMacroDuration2 hold for
''' btnSaveMacro.
''' </summary>
Friend Class frmGamingAdvancedMacro
	Inherits System.Windows.Forms.Form
	
	Private Sub frmGamingAdvancedMacro_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		loadDurationCombo(cboDuration1)
		loadDurationCombo(cboDuration2)
		If cboDuration1.FindStringExact(frmGamingProfileCommands.lblMacroDuration1.Text) >= 0 Then cboDuration1.SelectedIndex = cboDuration1.FindStringExact(frmGamingProfileCommands.lblMacroDuration1.Text)
		If cboDuration2.FindStringExact(frmGamingProfileCommands.lblMacroDuration2.Text) >= 0 Then cboDuration2.SelectedIndex = cboDuration2.FindStringExact(frmGamingProfileCommands.lblMacroDuration2.Text)
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		frmGamingProfileCommands.lblMacroDuration1.Text = cboDuration1.Text
		frmGamingProfileCommands.lblMacroDuration2.Text = cboDuration2.Text
		Me.Close()
	End Sub
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
End Class
