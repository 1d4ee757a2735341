<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmGamingAdvancedMacro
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
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents cboDuration1 As System.Windows.Forms.ComboBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents cboDuration2 As System.Windows.Forms.ComboBox
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.cboDuration1 = New System.Windows.Forms.ComboBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.cboDuration2 = New System.Windows.Forms.ComboBox
		Me.cmdOK = New System.Windows.Forms.Button
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.SuspendLayout()
		ToolTip1.Active = True
		Me.BackColor = System.Drawing.Color.White
		Me.Text = "Macro Timing"
		Me.ClientSize = New System.Drawing.Size(361, 177)
		Me.Location = New System.Drawing.Point(4, 30)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.ControlBox = True
		Me.ShowInTaskbar = True
		Me.Name = "frmGamingAdvancedMacro"
		Me.Label1.Text = "Timing of the characters that this macro types. Choose longer times if the game misses keys."
		Me.Label1.Size = New System.Drawing.Size(345, 33)
		Me.Label1.Location = New System.Drawing.Point(8, 8)
		Me.Label1.TabIndex = 0
		Me.Label1.BackColor = System.Drawing.Color.White
		Me.Label1.Name = "Label1"
		Me.Label2.Text = "Delay before the first character:"
		Me.Label2.Size = New System.Drawing.Size(161, 17)
		Me.Label2.Location = New System.Drawing.Point(8, 56)
		Me.Label2.TabIndex = 1
		Me.Label2.BackColor = System.Drawing.Color.White
		Me.Label2.Name = "Label2"
		Me.cboDuration1.Size = New System.Drawing.Size(177, 22)
		Me.cboDuration1.Location = New System.Drawing.Point(176, 52)
		Me.cboDuration1.TabIndex = 2
		Me.cboDuration1.BackColor = System.Drawing.SystemColors.Window
		Me.cboDuration1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboDuration1.Name = "cboDuration1"
		Me.Label3.Text = "Interval between characters:"
		Me.Label3.Size = New System.Drawing.Size(161, 17)
		Me.Label3.Location = New System.Drawing.Point(8, 84)
		Me.Label3.TabIndex = 3
		Me.Label3.BackColor = System.Drawing.Color.White
		Me.Label3.Name = "Label3"
		Me.cboDuration2.Size = New System.Drawing.Size(177, 22)
		Me.cboDuration2.Location = New System.Drawing.Point(176, 80)
		Me.cboDuration2.TabIndex = 4
		Me.cboDuration2.BackColor = System.Drawing.SystemColors.Window
		Me.cboDuration2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboDuration2.Name = "cboDuration2"
		Me.cmdOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdOK.Text = "OK"
		Me.cmdOK.Size = New System.Drawing.Size(65, 25)
		Me.cmdOK.Location = New System.Drawing.Point(8, 136)
		Me.cmdOK.TabIndex = 5
		Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOK.Name = "cmdOK"
		Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdCancel.Text = "Cancel"
		Me.cmdCancel.Size = New System.Drawing.Size(65, 25)
		Me.cmdCancel.Location = New System.Drawing.Point(88, 136)
		Me.cmdCancel.TabIndex = 6
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Name = "cmdCancel"
		Me.Controls.Add(Label1)
		Me.Controls.Add(Label2)
		Me.Controls.Add(cboDuration1)
		Me.Controls.Add(Label3)
		Me.Controls.Add(cboDuration2)
		Me.Controls.Add(cmdOK)
		Me.Controls.Add(cmdCancel)
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region 
End Class
