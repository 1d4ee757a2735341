' Dialog that gathers command-line parameters: OK appends them, after a space, to the website box
' of the edit form named in Tag, copies them into that form's parameter box and then closes, while
' Cancel closes with no changes.
Option Strict Off
Option Explicit On


Friend Class frmCommandLineParameters
	Inherits System.Windows.Forms.Form



	Private Sub frmCommandLineParameters_VisibleChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.VisibleChanged
		' ShowDialog reuses this instance for every command, so each opening starts empty.
		If Me.Visible Then txtCommandLineParameters.Text = ""
	End Sub

	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
		Try
			' The caller must set Tag before showing the dialog. If Tag names neither form,
			' nothing is written, but the dialog still closes.
			If Me.Tag = "frmCustomEdit" Then
				' For example, "app.exe" with "-x" becomes "app.exe -x". An empty entry still
				' appends a trailing space.
				frmCustomEdit.txtWebsite.Text = frmCustomEdit.txtWebsite.Text & " " & txtCommandLineParameters.Text
				frmCustomEdit.txtCommandLineParam.Text = txtCommandLineParameters.Text
			ElseIf Me.Tag = "frmRepairCustomEdit" Then
				frmRepairCustomEdit.txtWebsite.Text = frmRepairCustomEdit.txtWebsite.Text & " " & txtCommandLineParameters.Text
				frmRepairCustomEdit.txtCommandLineParam.Text = txtCommandLineParameters.Text
			End If
			Me.Close()
		Catch ex As Exception
			' A failure is reported instead of thrown. Close is skipped, so the dialog stays open.
			Utilities.RuntimeError("daltavo Error", ex.Message & vbCrLf & "fCLP_COK_C" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
		End Try
	End Sub
End Class
