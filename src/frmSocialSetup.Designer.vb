<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmSocialSetup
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
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents lblMySpace As System.Windows.Forms.Label
	Public WithEvents txtMySpaceUser As System.Windows.Forms.TextBox
	Public WithEvents txtMySpacePassword As System.Windows.Forms.TextBox
	Public WithEvents lblFacebook As System.Windows.Forms.Label
	Public WithEvents txtFacebookUser As System.Windows.Forms.TextBox
	Public WithEvents txtFacebookPassword As System.Windows.Forms.TextBox
	Public WithEvents lblBebo As System.Windows.Forms.Label
	Public WithEvents txtBeboUser As System.Windows.Forms.TextBox
	Public WithEvents txtBeboPassword As System.Windows.Forms.TextBox
	Public WithEvents cmdSave As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.lblMySpace = New System.Windows.Forms.Label
		Me.txtMySpaceUser = New System.Windows.Forms.TextBox
		Me.txtMySpacePassword = New System.Windows.Forms.TextBox
		Me.lblFacebook = New System.Windows.Forms.Label
		Me.txtFacebookUser = New System.Windows.Forms.TextBox
		Me.txtFacebookPassword = New System.Windows.Forms.TextBox
		Me.lblBebo = New System.Windows.Forms.Label
		Me.txtBeboUser = New System.Windows.Forms.TextBox
		Me.txtBeboPassword = New System.Windows.Forms.TextBox
		Me.cmdSave = New System.Windows.Forms.Button
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.SuspendLayout()
		ToolTip1.Active = True
		Me.BackColor = System.Drawing.Color.White
		Me.Text = "Social Site Log-In Setup"
		Me.ClientSize = New System.Drawing.Size(401, 205)
		Me.Location = New System.Drawing.Point(4, 30)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.ControlBox = True
		Me.ShowInTaskbar = True
		Me.Name = "frmSocialSetup"
		Me.Label1.Text = "Enter the log-in of each site that daltavo should sign you in to. A site left empty keeps its saved log-in."
		Me.Label1.Size = New System.Drawing.Size(385, 33)
		Me.Label1.Location = New System.Drawing.Point(8, 8)
		Me.Label1.TabIndex = 0
		Me.Label1.BackColor = System.Drawing.Color.White
		Me.Label1.Name = "Label1"
		Me.Label2.Text = "User ID"
		Me.Label2.Size = New System.Drawing.Size(137, 17)
		Me.Label2.Location = New System.Drawing.Point(112, 48)
		Me.Label2.TabIndex = 1
		Me.Label2.BackColor = System.Drawing.Color.White
		Me.Label2.Name = "Label2"
		Me.Label3.Text = "Password"
		Me.Label3.Size = New System.Drawing.Size(137, 17)
		Me.Label3.Location = New System.Drawing.Point(256, 48)
		Me.Label3.TabIndex = 2
		Me.Label3.BackColor = System.Drawing.Color.White
		Me.Label3.Name = "Label3"
		Me.lblMySpace.Text = "MySpace:"
		Me.lblMySpace.Size = New System.Drawing.Size(97, 17)
		Me.lblMySpace.Location = New System.Drawing.Point(8, 72)
		Me.lblMySpace.TabIndex = 3
		Me.lblMySpace.BackColor = System.Drawing.Color.White
		Me.lblMySpace.Name = "lblMySpace"
		Me.txtMySpaceUser.AutoSize = False
		Me.txtMySpaceUser.Text = ""
		Me.txtMySpaceUser.Size = New System.Drawing.Size(137, 21)
		Me.txtMySpaceUser.Location = New System.Drawing.Point(112, 68)
		Me.txtMySpaceUser.TabIndex = 4
		Me.txtMySpaceUser.BackColor = System.Drawing.SystemColors.Window
		Me.txtMySpaceUser.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtMySpaceUser.Name = "txtMySpaceUser"
		Me.txtMySpacePassword.AutoSize = False
		Me.txtMySpacePassword.Text = ""
		Me.txtMySpacePassword.Size = New System.Drawing.Size(137, 21)
		Me.txtMySpacePassword.Location = New System.Drawing.Point(256, 68)
		Me.txtMySpacePassword.TabIndex = 5
		Me.txtMySpacePassword.BackColor = System.Drawing.SystemColors.Window
		Me.txtMySpacePassword.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtMySpacePassword.PasswordChar = ChrW(42)
		Me.txtMySpacePassword.Name = "txtMySpacePassword"
		Me.lblFacebook.Text = "Facebook:"
		Me.lblFacebook.Size = New System.Drawing.Size(97, 17)
		Me.lblFacebook.Location = New System.Drawing.Point(8, 100)
		Me.lblFacebook.TabIndex = 6
		Me.lblFacebook.BackColor = System.Drawing.Color.White
		Me.lblFacebook.Name = "lblFacebook"
		Me.txtFacebookUser.AutoSize = False
		Me.txtFacebookUser.Text = ""
		Me.txtFacebookUser.Size = New System.Drawing.Size(137, 21)
		Me.txtFacebookUser.Location = New System.Drawing.Point(112, 96)
		Me.txtFacebookUser.TabIndex = 7
		Me.txtFacebookUser.BackColor = System.Drawing.SystemColors.Window
		Me.txtFacebookUser.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtFacebookUser.Name = "txtFacebookUser"
		Me.txtFacebookPassword.AutoSize = False
		Me.txtFacebookPassword.Text = ""
		Me.txtFacebookPassword.Size = New System.Drawing.Size(137, 21)
		Me.txtFacebookPassword.Location = New System.Drawing.Point(256, 96)
		Me.txtFacebookPassword.TabIndex = 8
		Me.txtFacebookPassword.BackColor = System.Drawing.SystemColors.Window
		Me.txtFacebookPassword.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtFacebookPassword.PasswordChar = ChrW(42)
		Me.txtFacebookPassword.Name = "txtFacebookPassword"
		Me.lblBebo.Text = "Bebo:"
		Me.lblBebo.Size = New System.Drawing.Size(97, 17)
		Me.lblBebo.Location = New System.Drawing.Point(8, 128)
		Me.lblBebo.TabIndex = 9
		Me.lblBebo.BackColor = System.Drawing.Color.White
		Me.lblBebo.Name = "lblBebo"
		Me.txtBeboUser.AutoSize = False
		Me.txtBeboUser.Text = ""
		Me.txtBeboUser.Size = New System.Drawing.Size(137, 21)
		Me.txtBeboUser.Location = New System.Drawing.Point(112, 124)
		Me.txtBeboUser.TabIndex = 10
		Me.txtBeboUser.BackColor = System.Drawing.SystemColors.Window
		Me.txtBeboUser.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtBeboUser.Name = "txtBeboUser"
		Me.txtBeboPassword.AutoSize = False
		Me.txtBeboPassword.Text = ""
		Me.txtBeboPassword.Size = New System.Drawing.Size(137, 21)
		Me.txtBeboPassword.Location = New System.Drawing.Point(256, 124)
		Me.txtBeboPassword.TabIndex = 11
		Me.txtBeboPassword.BackColor = System.Drawing.SystemColors.Window
		Me.txtBeboPassword.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtBeboPassword.PasswordChar = ChrW(42)
		Me.txtBeboPassword.Name = "txtBeboPassword"
		Me.cmdSave.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdSave.Text = "Save"
		Me.cmdSave.Size = New System.Drawing.Size(65, 25)
		Me.cmdSave.Location = New System.Drawing.Point(8, 168)
		Me.cmdSave.TabIndex = 12
		Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSave.Name = "cmdSave"
		Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdCancel.Text = "Cancel"
		Me.cmdCancel.Size = New System.Drawing.Size(65, 25)
		Me.cmdCancel.Location = New System.Drawing.Point(88, 168)
		Me.cmdCancel.TabIndex = 13
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Name = "cmdCancel"
		Me.Controls.Add(Label1)
		Me.Controls.Add(Label2)
		Me.Controls.Add(Label3)
		Me.Controls.Add(lblMySpace)
		Me.Controls.Add(txtMySpaceUser)
		Me.Controls.Add(txtMySpacePassword)
		Me.Controls.Add(lblFacebook)
		Me.Controls.Add(txtFacebookUser)
		Me.Controls.Add(txtFacebookPassword)
		Me.Controls.Add(lblBebo)
		Me.Controls.Add(txtBeboUser)
		Me.Controls.Add(txtBeboPassword)
		Me.Controls.Add(cmdSave)
		Me.Controls.Add(cmdCancel)
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region 
End Class
