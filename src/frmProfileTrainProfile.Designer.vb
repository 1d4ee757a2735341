<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmProfileTrainProfile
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
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents lblCurrentProfiile2 As System.Windows.Forms.Label
	Public WithEvents fmCurrent As System.Windows.Forms.Panel
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents lblDefaultProfiles2 As System.Windows.Forms.Label
	Public WithEvents fmDefault As System.Windows.Forms.Panel
	Public WithEvents cmdTrainProfile As System.Windows.Forms.Button
	Public WithEvents listTrainProfileList As System.Windows.Forms.ListBox
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents fmTrainProfile1 As System.Windows.Forms.Panel
	Public WithEvents ckDefault2 As System.Windows.Forms.CheckBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents fmTrainProfile2 As System.Windows.Forms.Panel
	Public WithEvents lblTitle As System.Windows.Forms.Label
	Public WithEvents lblInstructions As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProfileTrainProfile))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.fmCurrent = New System.Windows.Forms.Panel
		Me.Label6 = New System.Windows.Forms.Label
		Me.lblCurrentProfiile2 = New System.Windows.Forms.Label
		Me.fmDefault = New System.Windows.Forms.Panel
		Me.Label3 = New System.Windows.Forms.Label
		Me.lblDefaultProfiles2 = New System.Windows.Forms.Label
		Me.cmdTrainProfile = New System.Windows.Forms.Button
		Me.fmTrainProfile1 = New System.Windows.Forms.Panel
		Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
		Me.listTrainProfileList = New System.Windows.Forms.ListBox
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.fmTrainProfile2 = New System.Windows.Forms.Panel
		Me.ckDefault2 = New System.Windows.Forms.CheckBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.lblTitle = New System.Windows.Forms.Label
		Me.lblInstructions = New System.Windows.Forms.Label
		Me.fmCurrent.SuspendLayout()
		Me.fmDefault.SuspendLayout()
		Me.fmTrainProfile1.SuspendLayout()
		Me.fmTrainProfile2.SuspendLayout()
		Me.SuspendLayout()
		Me.fmCurrent.BackColor = System.Drawing.Color.White
		Me.fmCurrent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.fmCurrent.Controls.Add(Me.Label6)
		Me.fmCurrent.Controls.Add(Me.lblCurrentProfiile2)
		Me.fmCurrent.Cursor = System.Windows.Forms.Cursors.Default
		Me.fmCurrent.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fmCurrent.ForeColor = System.Drawing.SystemColors.WindowText
		Me.fmCurrent.Location = New System.Drawing.Point(8, 200)
		Me.fmCurrent.Name = "fmCurrent"
		Me.fmCurrent.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fmCurrent.Size = New System.Drawing.Size(465, 65)
		Me.fmCurrent.TabIndex = 15
		Me.fmCurrent.TabStop = True
		Me.Label6.BackColor = System.Drawing.Color.Transparent
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(8, 8)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(265, 17)
		Me.Label6.TabIndex = 17
		Me.Label6.Text = "Currently, daltavo is listening to you using this profile:"
		Me.lblCurrentProfiile2.BackColor = System.Drawing.Color.Transparent
		Me.lblCurrentProfiile2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCurrentProfiile2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCurrentProfiile2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblCurrentProfiile2.Location = New System.Drawing.Point(8, 32)
		Me.lblCurrentProfiile2.Name = "lblCurrentProfiile2"
		Me.lblCurrentProfiile2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCurrentProfiile2.Size = New System.Drawing.Size(409, 17)
		Me.lblCurrentProfiile2.TabIndex = 16
		Me.fmDefault.BackColor = System.Drawing.Color.White
		Me.fmDefault.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.fmDefault.Controls.Add(Me.Label3)
		Me.fmDefault.Controls.Add(Me.lblDefaultProfiles2)
		Me.fmDefault.Cursor = System.Windows.Forms.Cursors.Default
		Me.fmDefault.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fmDefault.ForeColor = System.Drawing.SystemColors.WindowText
		Me.fmDefault.Location = New System.Drawing.Point(8, 200)
		Me.fmDefault.Name = "fmDefault"
		Me.fmDefault.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fmDefault.Size = New System.Drawing.Size(465, 65)
		Me.fmDefault.TabIndex = 12
		Me.fmDefault.TabStop = True
		Me.fmDefault.Visible = False
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(8, 8)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(377, 17)
		Me.Label3.TabIndex = 14
		Me.Label3.Text = "Currently, each time daltavo starts, it will listen to you using this profile:"
		Me.lblDefaultProfiles2.BackColor = System.Drawing.Color.Transparent
		Me.lblDefaultProfiles2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblDefaultProfiles2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDefaultProfiles2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblDefaultProfiles2.Location = New System.Drawing.Point(8, 32)
		Me.lblDefaultProfiles2.Name = "lblDefaultProfiles2"
		Me.lblDefaultProfiles2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblDefaultProfiles2.Size = New System.Drawing.Size(401, 17)
		Me.lblDefaultProfiles2.TabIndex = 13
		Me.cmdTrainProfile.BackColor = System.Drawing.SystemColors.Control
		Me.cmdTrainProfile.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdTrainProfile.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdTrainProfile.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdTrainProfile.Location = New System.Drawing.Point(8, 504)
		Me.cmdTrainProfile.Name = "cmdTrainProfile"
		Me.cmdTrainProfile.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdTrainProfile.Size = New System.Drawing.Size(80, 25)
		Me.cmdTrainProfile.TabIndex = 7
		Me.cmdTrainProfile.Text = "Next"
		Me.cmdTrainProfile.UseVisualStyleBackColor = False
		Me.fmTrainProfile1.BackColor = System.Drawing.SystemColors.Window
		Me.fmTrainProfile1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.fmTrainProfile1.Controls.Add(Me.LinkLabel1)
		Me.fmTrainProfile1.Controls.Add(Me.listTrainProfileList)
		Me.fmTrainProfile1.Controls.Add(Me.Label5)
		Me.fmTrainProfile1.Controls.Add(Me.Label4)
		Me.fmTrainProfile1.Cursor = System.Windows.Forms.Cursors.Default
		Me.fmTrainProfile1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fmTrainProfile1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.fmTrainProfile1.Location = New System.Drawing.Point(8, 273)
		Me.fmTrainProfile1.Name = "fmTrainProfile1"
		Me.fmTrainProfile1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fmTrainProfile1.Size = New System.Drawing.Size(465, 225)
		Me.fmTrainProfile1.TabIndex = 0
		Me.fmTrainProfile1.TabStop = True
		Me.LinkLabel1.AutoSize = True
		Me.LinkLabel1.Location = New System.Drawing.Point(232, 41)
		Me.LinkLabel1.Name = "LinkLabel1"
		Me.LinkLabel1.Size = New System.Drawing.Size(55, 14)
		Me.LinkLabel1.TabIndex = 5
		Me.LinkLabel1.TabStop = True
		Me.LinkLabel1.Text = "Click Here"
		Me.listTrainProfileList.BackColor = System.Drawing.SystemColors.Window
		Me.listTrainProfileList.Cursor = System.Windows.Forms.Cursors.Default
		Me.listTrainProfileList.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.listTrainProfileList.ForeColor = System.Drawing.SystemColors.WindowText
		Me.listTrainProfileList.ItemHeight = 14
		Me.listTrainProfileList.Items.AddRange(New Object() {"listTrainProfileList"})
		Me.listTrainProfileList.Location = New System.Drawing.Point(8, 24)
		Me.listTrainProfileList.Name = "listTrainProfileList"
		Me.listTrainProfileList.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.listTrainProfileList.Size = New System.Drawing.Size(217, 186)
		Me.listTrainProfileList.TabIndex = 1
		Me.Label5.BackColor = System.Drawing.Color.Transparent
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(232, 24)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(217, 37)
		Me.Label5.TabIndex = 4
		Me.Label5.Text = "Want to create a new profile instead?"
		Me.Label4.BackColor = System.Drawing.Color.Transparent
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(8, 4)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(209, 17)
		Me.Label4.TabIndex = 2
		Me.Label4.Text = "Select  a profile from this list to train:"
		Me.fmTrainProfile2.BackColor = System.Drawing.SystemColors.Window
		Me.fmTrainProfile2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.fmTrainProfile2.Controls.Add(Me.ckDefault2)
		Me.fmTrainProfile2.Controls.Add(Me.Label1)
		Me.fmTrainProfile2.Controls.Add(Me.Label2)
		Me.fmTrainProfile2.Cursor = System.Windows.Forms.Cursors.Default
		Me.fmTrainProfile2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fmTrainProfile2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.fmTrainProfile2.Location = New System.Drawing.Point(8, 273)
		Me.fmTrainProfile2.Name = "fmTrainProfile2"
		Me.fmTrainProfile2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fmTrainProfile2.Size = New System.Drawing.Size(465, 225)
		Me.fmTrainProfile2.TabIndex = 8
		Me.fmTrainProfile2.TabStop = True
		Me.fmTrainProfile2.Visible = False
		Me.ckDefault2.BackColor = System.Drawing.Color.White
		Me.ckDefault2.Cursor = System.Windows.Forms.Cursors.Default
		Me.ckDefault2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ckDefault2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ckDefault2.Location = New System.Drawing.Point(8, 56)
		Me.ckDefault2.Name = "ckDefault2"
		Me.ckDefault2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ckDefault2.Size = New System.Drawing.Size(53, 25)
		Me.ckDefault2.TabIndex = 9
		Me.ckDefault2.Text = "YES"
		Me.ckDefault2.UseVisualStyleBackColor = False
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(58, 61)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(393, 34)
		Me.Label1.TabIndex = 10
		Me.Label1.Text = " (Clicking this check box tells to use your new profile automatically,when daltavo s" & _
			"tarts)"
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(8, 8)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(385, 33)
		Me.Label2.TabIndex = 11
		Me.Label2.Text = "Do you want daltavo to use your new recognition profile each time you turn daltavo on?" & _
			"  This will change the above setting."
		Me.lblTitle.BackColor = System.Drawing.Color.Transparent
		Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTitle.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTitle.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTitle.Location = New System.Drawing.Point(8, 112)
		Me.lblTitle.Name = "lblTitle"
		Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTitle.Size = New System.Drawing.Size(513, 25)
		Me.lblTitle.TabIndex = 6
		Me.lblTitle.Text = "Train a Profile"
		Me.lblInstructions.BackColor = System.Drawing.Color.Transparent
		Me.lblInstructions.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblInstructions.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblInstructions.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblInstructions.Location = New System.Drawing.Point(8, 144)
		Me.lblInstructions.Name = "lblInstructions"
		Me.lblInstructions.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblInstructions.Size = New System.Drawing.Size(425, 49)
		Me.lblInstructions.TabIndex = 5
		Me.lblInstructions.Text = "Train a profile from the list below by clicking on the profile and then clicking " & _
			"the ""Next"" button."
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
		Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
		Me.ClientSize = New System.Drawing.Size(524, 537)
		Me.Controls.Add(Me.fmCurrent)
		Me.Controls.Add(Me.fmDefault)
		Me.Controls.Add(Me.cmdTrainProfile)
		Me.Controls.Add(Me.fmTrainProfile1)
		Me.Controls.Add(Me.fmTrainProfile2)
		Me.Controls.Add(Me.lblTitle)
		Me.Controls.Add(Me.lblInstructions)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Location = New System.Drawing.Point(4, 30)
    Me.Name = "frmProfileTrainProfile"
    Me.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Train A Profile / Change My Settings"
    Me.fmCurrent.ResumeLayout(False)
    Me.fmDefault.ResumeLayout(False)
    Me.fmTrainProfile1.ResumeLayout(False)
    Me.fmTrainProfile1.PerformLayout()
    Me.fmTrainProfile2.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
#End Region 
End Class
