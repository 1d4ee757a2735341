Friend Class frmPopupTimedAndTerminate
	Inherits System.Windows.Forms.Form

	' callTimedDialog sets Timer1's interval and starts it; the first tick closes the notice.
	Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
		Me.Close()
	End Sub

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Me.Close()
	End Sub

	' A form shown with ShowDialog is only hidden by Close, so the timer is stopped here or it
	' would keep ticking for the hidden form.
	Private Sub frmPopupTimedAndTerminate_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
		Timer1.Enabled = False
	End Sub
End Class
