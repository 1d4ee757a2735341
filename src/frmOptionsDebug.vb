' Keeps a debug checkbox in step with a stored setting. On load, the form fills the ID box and the
' checkbox from the INI store in Utilities. Toggling the box writes the setting and reloads
' Utilities.bRDebug from it. Both handlers report errors to RuntimeError with a tag naming the
' handler.
Option Strict Off
Option Explicit On
Friend Class frmOptionsDebug
    Inherits System.Windows.Forms.Form
	
	Private Sub ckRDebug_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ckRDebug.CheckStateChanged
        Try
            Utilities.writeINI("Huron", "Display", ckRDebug.CheckState)
            ' Reading the value back, rather than assigning the check state directly, keeps
            ' bRDebug equal to what the INI store holds.
            Utilities.bRDebug = Utilities.readINI("Huron", "Display", "abc", 250)
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message & vbCrLf & "fOD_CKRD_CSC" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try
	End Sub
	
	Private Sub frmRDebug_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try
            Dim sTemp As String

            sTemp = Utilities.readINI("Yazoo", "Random", "abc", 50)
            If sTemp <> "" Then
                txtUniqueID.Text = sTemp
            End If
            ' And 1 keeps only the low bit, so True (-1 as Integer) or 1 gives Checked (1) and 0
            ' gives Unchecked (0).
            ckRDebug.CheckState = CInt(Utilities.bRDebug) And 1
        Catch ex As Exception
            RuntimeError("daltavo Error", ex.Message & vbCrLf & "fOD_L" & vbCrLf & "err", "", "", ex.StackTrace, "", False)
        End Try	
	End Sub

    Private Sub frmRDebug_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Mouse.Show()
    End Sub
End Class
