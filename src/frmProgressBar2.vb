Friend Class frmProgressBar2
	Inherits System.Windows.Forms.Form
End Class
