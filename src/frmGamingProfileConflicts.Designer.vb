<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmGamingProfileConflicts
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
	Public WithEvents lvwConflicts As System.Windows.Forms.ListView
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents txtNewName As System.Windows.Forms.TextBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents txtNewStartCommand As System.Windows.Forms.TextBox
	Public WithEvents cmdSave As System.Windows.Forms.Button
	Public WithEvents cmdClose As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Label1 = New System.Windows.Forms.Label
		Me.lvwConflicts = New System.Windows.Forms.ListView
		Me.Label2 = New System.Windows.Forms.Label
		Me.txtNewName = New System.Windows.Forms.TextBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.txtNewStartCommand = New System.Windows.Forms.TextBox
		Me.cmdSave = New System.Windows.Forms.Button
		Me.cmdClose = New System.Windows.Forms.Button
		Me.SuspendLayout()
		ToolTip1.Active = True
		Me.BackColor = System.Drawing.Color.White
		Me.Text = "Gaming Profile Conflicts"
		Me.ClientSize = New System.Drawing.Size(481, 305)
		Me.Location = New System.Drawing.Point(4, 30)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.ControlBox = True
		Me.ShowInTaskbar = True
		Me.Name = "frmGamingProfileConflicts"
		Me.Label1.Text = "These downloaded profiles conflict with a profile or speech command already in daltavo. Select one, give it a new name and start command, and save it."
		Me.Label1.Size = New System.Drawing.Size(465, 33)
		Me.Label1.Location = New System.Drawing.Point(8, 8)
		Me.Label1.TabIndex = 0
		Me.Label1.BackColor = System.Drawing.Color.White
		Me.Label1.Name = "Label1"
		Me.lvwConflicts.Size = New System.Drawing.Size(465, 137)
		Me.lvwConflicts.Location = New System.Drawing.Point(8, 48)
		Me.lvwConflicts.TabIndex = 1
		Me.lvwConflicts.BackColor = System.Drawing.SystemColors.Window
		Me.lvwConflicts.View = System.Windows.Forms.View.Details
		Me.lvwConflicts.FullRowSelect = True
		Me.lvwConflicts.HideSelection = False
		Me.lvwConflicts.MultiSelect = False
		Me.lvwConflicts.Name = "lvwConflicts"
		Me.Label2.Text = "New profile name:"
		Me.Label2.Size = New System.Drawing.Size(121, 17)
		Me.Label2.Location = New System.Drawing.Point(8, 200)
		Me.Label2.TabIndex = 2
		Me.Label2.BackColor = System.Drawing.Color.White
		Me.Label2.Name = "Label2"
		Me.txtNewName.AutoSize = False
		Me.txtNewName.Text = ""
		Me.txtNewName.Size = New System.Drawing.Size(337, 21)
		Me.txtNewName.Location = New System.Drawing.Point(136, 196)
		Me.txtNewName.TabIndex = 3
		Me.txtNewName.BackColor = System.Drawing.SystemColors.Window
		Me.txtNewName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtNewName.Name = "txtNewName"
		Me.Label3.Text = "New start command:"
		Me.Label3.Size = New System.Drawing.Size(121, 17)
		Me.Label3.Location = New System.Drawing.Point(8, 228)
		Me.Label3.TabIndex = 4
		Me.Label3.BackColor = System.Drawing.Color.White
		Me.Label3.Name = "Label3"
		Me.txtNewStartCommand.AutoSize = False
		Me.txtNewStartCommand.Text = ""
		Me.txtNewStartCommand.Size = New System.Drawing.Size(337, 21)
		Me.txtNewStartCommand.Location = New System.Drawing.Point(136, 224)
		Me.txtNewStartCommand.TabIndex = 5
		Me.txtNewStartCommand.BackColor = System.Drawing.SystemColors.Window
		Me.txtNewStartCommand.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtNewStartCommand.Name = "txtNewStartCommand"
		Me.cmdSave.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdSave.Text = "Save Profile"
		Me.cmdSave.Size = New System.Drawing.Size(89, 25)
		Me.cmdSave.Location = New System.Drawing.Point(8, 264)
		Me.cmdSave.TabIndex = 6
		Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSave.Name = "cmdSave"
		Me.cmdClose.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdClose.Text = "Close"
		Me.cmdClose.Size = New System.Drawing.Size(65, 25)
		Me.cmdClose.Location = New System.Drawing.Point(104, 264)
		Me.cmdClose.TabIndex = 7
		Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
		Me.cmdClose.Name = "cmdClose"
		Me.Controls.Add(Label1)
		Me.Controls.Add(lvwConflicts)
		Me.Controls.Add(Label2)
		Me.Controls.Add(txtNewName)
		Me.Controls.Add(Label3)
		Me.Controls.Add(txtNewStartCommand)
		Me.Controls.Add(cmdSave)
		Me.Controls.Add(cmdClose)
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region 
End Class
