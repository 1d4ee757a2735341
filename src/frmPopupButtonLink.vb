Friend Class frmPopupButtonLink
	Inherits System.Windows.Forms.Form

	' lblHiddenLink holds the address OpenErrorMsgboxButton gives for the link.
	Private Sub LinkLabel_LinkClicked(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel.LinkClicked
		Utilities.ShellExecuteURL(0, Nothing, lblHiddenLink.Text, Nothing, Nothing, 1)
	End Sub

	' The answers are the MsgBoxResult numbers, as in frmPopupButton.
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
