Friend Class frmdebug
	Inherits System.Windows.Forms.Form
End Class
