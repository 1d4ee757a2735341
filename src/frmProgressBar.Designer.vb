<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmProgressBar
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents lblMsg As System.Windows.Forms.Label
	Public WithEvents prgUpdate As System.Windows.Forms.ProgressBar
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.lblMsg = New System.Windows.Forms.Label()
		Me.prgUpdate = New System.Windows.Forms.ProgressBar()
		Me.SuspendLayout()
		Me.BackColor = System.Drawing.Color.White
		Me.Text = "daltavo"
		Me.ClientSize = New System.Drawing.Size(361, 81)
		Me.Location = New System.Drawing.Point(4, 30)
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.ControlBox = False
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmProgressBar"
		Me.lblMsg.BackColor = System.Drawing.Color.Transparent
		Me.lblMsg.Size = New System.Drawing.Size(345, 17)
		Me.lblMsg.Location = New System.Drawing.Point(8, 12)
		Me.lblMsg.TabIndex = 1
		Me.lblMsg.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMsg.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.lblMsg.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblMsg.AutoSize = False
		Me.lblMsg.Name = "lblMsg"
		Me.prgUpdate.Size = New System.Drawing.Size(345, 25)
		Me.prgUpdate.Location = New System.Drawing.Point(8, 40)
		Me.prgUpdate.TabIndex = 0
		Me.prgUpdate.Minimum = 0
		Me.prgUpdate.Maximum = 100
		Me.prgUpdate.Name = "prgUpdate"
		Me.Controls.Add(Me.lblMsg)
		Me.Controls.Add(Me.prgUpdate)
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region 
End Class
