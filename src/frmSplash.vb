Friend Class frmSplash
	Inherits System.Windows.Forms.Form
End Class
