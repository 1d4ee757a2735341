' Declares a Windows Forms window type whose only behavior comes from the inherited Form.
Option Strict Off
Option Explicit On
Friend Class Form1
	Inherits System.Windows.Forms.Form
End Class
