<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmProfileSelectProfile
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
	Public WithEvents fmCurrent As System.Windows.Forms.Panel
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents lblCurrentProfile As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents listProfiles As System.Windows.Forms.ListBox
	Public WithEvents ckDefault As System.Windows.Forms.CheckBox
	Public WithEvents ckTrain As System.Windows.Forms.CheckBox
	Public WithEvents cmdSelect As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.lblTitle = New System.Windows.Forms.Label()
		Me.lblInstructions = New System.Windows.Forms.Label()
		Me.fmCurrent = New System.Windows.Forms.Panel()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.lblCurrentProfile = New System.Windows.Forms.Label()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.listProfiles = New System.Windows.Forms.ListBox()
		Me.ckDefault = New System.Windows.Forms.CheckBox()
		Me.ckTrain = New System.Windows.Forms.CheckBox()
		Me.cmdSelect = New System.Windows.Forms.Button()
		Me.cmdCancel = New System.Windows.Forms.Button()
		Me.fmCurrent.SuspendLayout()
		Me.SuspendLayout()
		Me.BackColor = System.Drawing.Color.White
		Me.Text = "Select A Profile"
		Me.ClientSize = New System.Drawing.Size(481, 409)
		Me.Location = New System.Drawing.Point(4, 30)
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.ControlBox = True
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmProfileSelectProfile"
		Me.lblTitle.BackColor = System.Drawing.Color.Transparent
		Me.lblTitle.Text = "Select A Profile"
		Me.lblTitle.Size = New System.Drawing.Size(465, 25)
		Me.lblTitle.Location = New System.Drawing.Point(8, 8)
		Me.lblTitle.TabIndex = 8
		Me.lblTitle.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.lblTitle.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTitle.AutoSize = False
		Me.lblTitle.Name = "lblTitle"
		Me.lblInstructions.BackColor = System.Drawing.Color.Transparent
		Me.lblInstructions.Text = "Select a profile from the list below by clicking on the profile and then clickin" & _
			"g the ""Select Profile"" button."
		Me.lblInstructions.Size = New System.Drawing.Size(465, 33)
		Me.lblInstructions.Location = New System.Drawing.Point(8, 40)
		Me.lblInstructions.TabIndex = 9
		Me.lblInstructions.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblInstructions.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.lblInstructions.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblInstructions.AutoSize = False
		Me.lblInstructions.Name = "lblInstructions"
		Me.fmCurrent.BackColor = System.Drawing.Color.White
		Me.fmCurrent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.fmCurrent.Controls.Add(Me.Label6)
		Me.fmCurrent.Controls.Add(Me.lblCurrentProfile)
		Me.fmCurrent.Size = New System.Drawing.Size(465, 57)
		Me.fmCurrent.Location = New System.Drawing.Point(8, 80)
		Me.fmCurrent.TabIndex = 7
		Me.fmCurrent.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fmCurrent.Name = "fmCurrent"
		Me.Label6.BackColor = System.Drawing.Color.Transparent
		Me.Label6.Text = "Currently, daltavo is listening to you using this profile:"
		Me.Label6.Size = New System.Drawing.Size(449, 17)
		Me.Label6.Location = New System.Drawing.Point(8, 8)
		Me.Label6.TabIndex = 0
		Me.Label6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.AutoSize = False
		Me.Label6.Name = "Label6"
		Me.lblCurrentProfile.BackColor = System.Drawing.Color.Transparent
		Me.lblCurrentProfile.Size = New System.Drawing.Size(449, 17)
		Me.lblCurrentProfile.Location = New System.Drawing.Point(8, 28)
		Me.lblCurrentProfile.TabIndex = 1
		Me.lblCurrentProfile.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCurrentProfile.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.lblCurrentProfile.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCurrentProfile.AutoSize = False
		Me.lblCurrentProfile.Name = "lblCurrentProfile"
		Me.Label4.BackColor = System.Drawing.Color.Transparent
		Me.Label4.Text = "Select a profile from this list:"
		Me.Label4.Size = New System.Drawing.Size(217, 17)
		Me.Label4.Location = New System.Drawing.Point(8, 148)
		Me.Label4.TabIndex = 6
		Me.Label4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.AutoSize = False
		Me.Label4.Name = "Label4"
		Me.listProfiles.BackColor = System.Drawing.SystemColors.Window
		Me.listProfiles.Size = New System.Drawing.Size(217, 186)
		Me.listProfiles.Location = New System.Drawing.Point(8, 168)
		Me.listProfiles.TabIndex = 0
		Me.listProfiles.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.listProfiles.ItemHeight = 14
		Me.listProfiles.IntegralHeight = False
		Me.listProfiles.Name = "listProfiles"
		Me.ckDefault.BackColor = System.Drawing.Color.Transparent
		Me.ckDefault.Text = "Use this profile each time daltavo starts"
		Me.ckDefault.Size = New System.Drawing.Size(233, 33)
		Me.ckDefault.Location = New System.Drawing.Point(240, 168)
		Me.ckDefault.TabIndex = 1
		Me.ckDefault.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ckDefault.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.ckDefault.CheckState = System.Windows.Forms.CheckState.Unchecked
		Me.ckDefault.Name = "ckDefault"
		Me.ckTrain.BackColor = System.Drawing.Color.Transparent
		Me.ckTrain.Text = "Train this profile now"
		Me.ckTrain.Size = New System.Drawing.Size(233, 33)
		Me.ckTrain.Location = New System.Drawing.Point(240, 208)
		Me.ckTrain.TabIndex = 2
		Me.ckTrain.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ckTrain.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.ckTrain.CheckState = System.Windows.Forms.CheckState.Unchecked
		Me.ckTrain.Name = "ckTrain"
		Me.cmdSelect.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdSelect.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSelect.Text = "Select Profile"
		Me.cmdSelect.Size = New System.Drawing.Size(97, 25)
		Me.cmdSelect.Location = New System.Drawing.Point(8, 368)
		Me.cmdSelect.TabIndex = 3
		Me.cmdSelect.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSelect.UseVisualStyleBackColor = False
		Me.cmdSelect.Name = "cmdSelect"
		Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Text = "Cancel"
		Me.cmdCancel.Size = New System.Drawing.Size(73, 25)
		Me.cmdCancel.Location = New System.Drawing.Point(112, 368)
		Me.cmdCancel.TabIndex = 4
		Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancel.UseVisualStyleBackColor = False
		Me.cmdCancel.Name = "cmdCancel"
		Me.Controls.Add(Me.lblTitle)
		Me.Controls.Add(Me.lblInstructions)
		Me.Controls.Add(Me.fmCurrent)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.listProfiles)
		Me.Controls.Add(Me.ckDefault)
		Me.Controls.Add(Me.ckTrain)
		Me.Controls.Add(Me.cmdSelect)
		Me.Controls.Add(Me.cmdCancel)
		Me.fmCurrent.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region 
End Class
