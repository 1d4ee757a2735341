<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmDeleteCommand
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
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents lblCommand As System.Windows.Forms.Label
	Public WithEvents cmdYes As System.Windows.Forms.Button
	Public WithEvents cmdNo As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Label1 = New System.Windows.Forms.Label
		Me.lblCommand = New System.Windows.Forms.Label
		Me.cmdYes = New System.Windows.Forms.Button
		Me.cmdNo = New System.Windows.Forms.Button
		Me.SuspendLayout()
		ToolTip1.Active = True
		Me.BackColor = System.Drawing.Color.White
		Me.Text = "Delete Custom Voice Command"
		Me.ClientSize = New System.Drawing.Size(361, 121)
		Me.Location = New System.Drawing.Point(4, 30)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.ControlBox = True
		Me.ShowInTaskbar = True
		Me.Name = "frmDeleteCommand"
		Me.Label1.Text = "Are you sure you want to delete this custom voice command?"
		Me.Label1.Size = New System.Drawing.Size(345, 17)
		Me.Label1.Location = New System.Drawing.Point(8, 16)
		Me.Label1.TabIndex = 0
		Me.Label1.BackColor = System.Drawing.Color.White
		Me.Label1.Name = "Label1"
		Me.lblCommand.Text = ""
		Me.lblCommand.Size = New System.Drawing.Size(345, 17)
		Me.lblCommand.Location = New System.Drawing.Point(8, 40)
		Me.lblCommand.TabIndex = 1
		Me.lblCommand.BackColor = System.Drawing.Color.White
		Me.lblCommand.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCommand.Name = "lblCommand"
		Me.cmdYes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdYes.Text = "Delete"
		Me.cmdYes.Size = New System.Drawing.Size(65, 25)
		Me.cmdYes.Location = New System.Drawing.Point(8, 80)
		Me.cmdYes.TabIndex = 2
		Me.cmdYes.BackColor = System.Drawing.SystemColors.Control
		Me.cmdYes.Name = "cmdYes"
		Me.cmdNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdNo.Text = "Cancel"
		Me.cmdNo.Size = New System.Drawing.Size(65, 25)
		Me.cmdNo.Location = New System.Drawing.Point(88, 80)
		Me.cmdNo.TabIndex = 3
		Me.cmdNo.BackColor = System.Drawing.SystemColors.Control
		Me.cmdNo.Name = "cmdNo"
		Me.Controls.Add(Label1)
		Me.Controls.Add(lblCommand)
		Me.Controls.Add(cmdYes)
		Me.Controls.Add(cmdNo)
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region 
End Class
