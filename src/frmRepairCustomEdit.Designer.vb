<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmRepairCustomEdit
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
	Public WithEvents lblCommand As System.Windows.Forms.Label
	Public WithEvents Option1 As System.Windows.Forms.RadioButton
	Public WithEvents Option2 As System.Windows.Forms.RadioButton
	Public WithEvents Option3 As System.Windows.Forms.RadioButton
	Public WithEvents Option4 As System.Windows.Forms.RadioButton
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents txtWebsite As System.Windows.Forms.TextBox
	Public WithEvents cmdBrowse As System.Windows.Forms.Button
	Public WithEvents cmdParameters As System.Windows.Forms.Button
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents txtCommandLineParam As System.Windows.Forms.TextBox
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.lblCommand = New System.Windows.Forms.Label
		Me.Option1 = New System.Windows.Forms.RadioButton
		Me.Option2 = New System.Windows.Forms.RadioButton
		Me.Option3 = New System.Windows.Forms.RadioButton
		Me.Option4 = New System.Windows.Forms.RadioButton
		Me.Label2 = New System.Windows.Forms.Label
		Me.txtWebsite = New System.Windows.Forms.TextBox
		Me.cmdBrowse = New System.Windows.Forms.Button
		Me.cmdParameters = New System.Windows.Forms.Button
		Me.Label3 = New System.Windows.Forms.Label
		Me.txtCommandLineParam = New System.Windows.Forms.TextBox
		Me.cmdOK = New System.Windows.Forms.Button
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.SuspendLayout()
		ToolTip1.Active = True
		Me.BackColor = System.Drawing.Color.White
		Me.Text = "Repair Custom Voice Command"
		Me.ClientSize = New System.Drawing.Size(481, 213)
		Me.Location = New System.Drawing.Point(4, 30)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.ControlBox = True
		Me.ShowInTaskbar = True
		Me.Name = "frmRepairCustomEdit"
		Me.lblCommand.BackColor = System.Drawing.Color.White
		Me.lblCommand.Text = "Choose the website, program or folder that this custom voice command opens."
		Me.lblCommand.Size = New System.Drawing.Size(465, 25)
		Me.lblCommand.Location = New System.Drawing.Point(8, 8)
		Me.lblCommand.TabIndex = 12
		Me.lblCommand.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCommand.Visible = True
		Me.lblCommand.Name = "lblCommand"
		Me.Option1.BackColor = System.Drawing.Color.White
		Me.Option1.Text = "Program"
		Me.Option1.Size = New System.Drawing.Size(85, 21)
		Me.Option1.Location = New System.Drawing.Point(8, 48)
		Me.Option1.TabIndex = 1
		Me.Option1.Name = "Option1"
		Me.Option2.BackColor = System.Drawing.Color.White
		Me.Option2.Text = "Website"
		Me.Option2.Size = New System.Drawing.Size(85, 21)
		Me.Option2.Location = New System.Drawing.Point(96, 48)
		Me.Option2.TabIndex = 2
		Me.Option2.Checked = True
		Me.Option2.Name = "Option2"
		Me.Option3.BackColor = System.Drawing.Color.White
		Me.Option3.Text = "Folder"
		Me.Option3.Size = New System.Drawing.Size(85, 21)
		Me.Option3.Location = New System.Drawing.Point(184, 48)
		Me.Option3.TabIndex = 3
		Me.Option3.Name = "Option3"
		Me.Option4.BackColor = System.Drawing.Color.White
		Me.Option4.Text = "Program with parameters"
		Me.Option4.Size = New System.Drawing.Size(200, 21)
		Me.Option4.Location = New System.Drawing.Point(272, 48)
		Me.Option4.TabIndex = 4
		Me.Option4.Name = "Option4"
		Me.Label2.BackColor = System.Drawing.Color.White
		Me.Label2.Text = "Website/Program/Folder:"
		Me.Label2.Size = New System.Drawing.Size(121, 17)
		Me.Label2.Location = New System.Drawing.Point(8, 80)
		Me.Label2.TabIndex = 15
		Me.Label2.Name = "Label2"
		Me.txtWebsite.AutoSize = False
		Me.txtWebsite.Size = New System.Drawing.Size(345, 21)
		Me.txtWebsite.Location = New System.Drawing.Point(128, 76)
		Me.txtWebsite.TabIndex = 5
		Me.txtWebsite.BackColor = System.Drawing.SystemColors.Window
		Me.txtWebsite.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtWebsite.Name = "txtWebsite"
		Me.cmdBrowse.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdBrowse.Text = "Browse..."
		Me.cmdBrowse.Size = New System.Drawing.Size(81, 25)
		Me.cmdBrowse.Location = New System.Drawing.Point(128, 104)
		Me.cmdBrowse.TabIndex = 6
		Me.cmdBrowse.BackColor = System.Drawing.SystemColors.Control
		Me.cmdBrowse.Visible = False
		Me.cmdBrowse.Name = "cmdBrowse"
		Me.cmdParameters.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdParameters.Text = "Parameters..."
		Me.cmdParameters.Size = New System.Drawing.Size(81, 25)
		Me.cmdParameters.Location = New System.Drawing.Point(216, 104)
		Me.cmdParameters.TabIndex = 7
		Me.cmdParameters.BackColor = System.Drawing.SystemColors.Control
		Me.cmdParameters.Visible = False
		Me.cmdParameters.Name = "cmdParameters"
		Me.Label3.BackColor = System.Drawing.Color.White
		Me.Label3.Text = "Parameters:"
		Me.Label3.Size = New System.Drawing.Size(113, 17)
		Me.Label3.Location = New System.Drawing.Point(8, 140)
		Me.Label3.TabIndex = 16
		Me.Label3.Name = "Label3"
		Me.txtCommandLineParam.AutoSize = False
		Me.txtCommandLineParam.Size = New System.Drawing.Size(345, 21)
		Me.txtCommandLineParam.Location = New System.Drawing.Point(128, 136)
		Me.txtCommandLineParam.TabIndex = 8
		Me.txtCommandLineParam.BackColor = System.Drawing.SystemColors.Control
		Me.txtCommandLineParam.ReadOnly = True
		Me.txtCommandLineParam.TabStop = False
		Me.txtCommandLineParam.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtCommandLineParam.Name = "txtCommandLineParam"
		Me.cmdOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdOK.Text = "OK"
		Me.cmdOK.Size = New System.Drawing.Size(65, 25)
		Me.cmdOK.Location = New System.Drawing.Point(8, 176)
		Me.cmdOK.TabIndex = 9
		Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOK.Name = "cmdOK"
		Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdCancel.Text = "Cancel"
		Me.cmdCancel.Size = New System.Drawing.Size(65, 25)
		Me.cmdCancel.Location = New System.Drawing.Point(88, 176)
		Me.cmdCancel.TabIndex = 10
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Name = "cmdCancel"
		Me.Controls.Add(lblCommand)
		Me.Controls.Add(Option1)
		Me.Controls.Add(Option2)
		Me.Controls.Add(Option3)
		Me.Controls.Add(Option4)
		Me.Controls.Add(Label2)
		Me.Controls.Add(txtWebsite)
		Me.Controls.Add(cmdBrowse)
		Me.Controls.Add(cmdParameters)
		Me.Controls.Add(Label3)
		Me.Controls.Add(txtCommandLineParam)
		Me.Controls.Add(cmdOK)
		Me.Controls.Add(cmdCancel)
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region 
End Class
