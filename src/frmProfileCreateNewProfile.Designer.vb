<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmProfileCreateNewProfile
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
	Public WithEvents lblTitle As System.Windows.Forms.Label
	Public WithEvents lblInstructions As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents txtProfileName As System.Windows.Forms.TextBox
	Public WithEvents ckDefault As System.Windows.Forms.CheckBox
	Public WithEvents cmdCreate As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.lblTitle = New System.Windows.Forms.Label()
		Me.lblInstructions = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.txtProfileName = New System.Windows.Forms.TextBox()
		Me.ckDefault = New System.Windows.Forms.CheckBox()
		Me.cmdCreate = New System.Windows.Forms.Button()
		Me.cmdCancel = New System.Windows.Forms.Button()
		Me.SuspendLayout()
		Me.BackColor = System.Drawing.Color.White
		Me.Text = "Create A New Profile"
		Me.ClientSize = New System.Drawing.Size(481, 225)
		Me.Location = New System.Drawing.Point(4, 30)
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.ControlBox = True
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmProfileCreateNewProfile"
		Me.lblTitle.BackColor = System.Drawing.Color.Transparent
		Me.lblTitle.Text = "Create A New Recognition Profile"
		Me.lblTitle.Size = New System.Drawing.Size(465, 25)
		Me.lblTitle.Location = New System.Drawing.Point(8, 8)
		Me.lblTitle.TabIndex = 5
		Me.lblTitle.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.lblTitle.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTitle.AutoSize = False
		Me.lblTitle.Name = "lblTitle"
		Me.lblInstructions.BackColor = System.Drawing.Color.Transparent
		Me.lblInstructions.Text = "A recognition profile holds what daltavo has learned about your voice. Type a na" & _
			"me for the new profile and click ""Create Profile""."
		Me.lblInstructions.Size = New System.Drawing.Size(465, 33)
		Me.lblInstructions.Location = New System.Drawing.Point(8, 40)
		Me.lblInstructions.TabIndex = 6
		Me.lblInstructions.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblInstructions.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.lblInstructions.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblInstructions.AutoSize = False
		Me.lblInstructions.Name = "lblInstructions"
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Text = "Profile name:"
		Me.Label1.Size = New System.Drawing.Size(81, 17)
		Me.Label1.Location = New System.Drawing.Point(8, 88)
		Me.Label1.TabIndex = 7
		Me.Label1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.AutoSize = False
		Me.Label1.Name = "Label1"
		Me.txtProfileName.BackColor = System.Drawing.SystemColors.Window
		Me.txtProfileName.Size = New System.Drawing.Size(233, 21)
		Me.txtProfileName.Location = New System.Drawing.Point(96, 84)
		Me.txtProfileName.TabIndex = 0
		Me.txtProfileName.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtProfileName.MaxLength = 0
		Me.txtProfileName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtProfileName.Name = "txtProfileName"
		Me.ckDefault.BackColor = System.Drawing.Color.Transparent
		Me.ckDefault.Text = "Use this profile each time daltavo starts"
		Me.ckDefault.Size = New System.Drawing.Size(377, 25)
		Me.ckDefault.Location = New System.Drawing.Point(8, 120)
		Me.ckDefault.TabIndex = 1
		Me.ckDefault.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ckDefault.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.ckDefault.CheckState = System.Windows.Forms.CheckState.Unchecked
		Me.ckDefault.Name = "ckDefault"
		Me.cmdCreate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdCreate.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCreate.Text = "Create Profile"
		Me.cmdCreate.Size = New System.Drawing.Size(97, 25)
		Me.cmdCreate.Location = New System.Drawing.Point(8, 184)
		Me.cmdCreate.TabIndex = 2
		Me.cmdCreate.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCreate.UseVisualStyleBackColor = False
		Me.cmdCreate.Name = "cmdCreate"
		Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Text = "Cancel"
		Me.cmdCancel.Size = New System.Drawing.Size(73, 25)
		Me.cmdCancel.Location = New System.Drawing.Point(112, 184)
		Me.cmdCancel.TabIndex = 3
		Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancel.UseVisualStyleBackColor = False
		Me.cmdCancel.Name = "cmdCancel"
		Me.Controls.Add(Me.lblTitle)
		Me.Controls.Add(Me.lblInstructions)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.txtProfileName)
		Me.Controls.Add(Me.ckDefault)
		Me.Controls.Add(Me.cmdCreate)
		Me.Controls.Add(Me.cmdCancel)
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region 
End Class
