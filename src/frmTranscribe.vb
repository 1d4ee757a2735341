Friend Class frmTranscribe
	Inherits System.Windows.Forms.Form
End Class
