Friend Class frmProgressBar
	Inherits System.Windows.Forms.Form
End Class
