Friend Class frmBetaExpired
	Inherits System.Windows.Forms.Form
End Class
