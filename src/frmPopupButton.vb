Friend Class frmPopupButton
	Inherits System.Windows.Forms.Form

	' openCustomMsgbox hands gsCustMsgBoxReturn back as the answer; the values are the
	' MsgBoxResult numbers its callers test (6 Yes, 7 No, 1 OK).
	Private Sub cmdYes_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdYes.Click
		Utilities.gsCustMsgBoxReturn = "6"
		Me.Close()
	End Sub

	Private Sub cmdNo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNo.Click
		Utilities.gsCustMsgBoxReturn = "7"
		Me.Close()
	End Sub

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Utilities.gsCustMsgBoxReturn = "1"
		Me.Close()
	End Sub
End Class
