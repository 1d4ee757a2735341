<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmProfilesSaveDownload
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
	Public WithEvents btnSave As System.Windows.Forms.Button
	Public WithEvents txtNewEndCommand As System.Windows.Forms.TextBox
	Public WithEvents txtNewStartCommand As System.Windows.Forms.TextBox
	Public WithEvents txtNewName As System.Windows.Forms.TextBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents lblDefaultStart As System.Windows.Forms.Label
	Public WithEvents lblProfileName As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents lblNewName As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager
		resources = New System.Resources.ResourceManager(GetType(frmProfilesSaveDownload))
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.btnSave = New System.Windows.Forms.Button
		Me.txtNewEndCommand = New System.Windows.Forms.TextBox
		Me.txtNewStartCommand = New System.Windows.Forms.TextBox
		Me.txtNewName = New System.Windows.Forms.TextBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.lblDefaultStart = New System.Windows.Forms.Label
		Me.lblProfileName = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.lblNewName = New System.Windows.Forms.Label
		Me.SuspendLayout()
		Me.ToolTip1.Active = True
		Me.BackColor = System.Drawing.Color.White
		Me.Text = "Save Downloaded Profile"
		Me.ClientSize = New System.Drawing.Size(354, 430)
		Me.Location = New System.Drawing.Point(4, 30)
		Me.Icon = CType(resources.GetObject("frmProfilesSaveDownload.Icon"), System.Drawing.Icon)
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
		Me.ControlBox = True
		Me.Enabled = True
		Me.KeyPreview = False
		Me.MaximizeBox = True
		Me.MinimizeBox = True
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = True
		Me.HelpButton = False
		Me.WindowState = System.Windows.Forms.FormWindowState.Normal
		Me.Name = "frmProfilesSaveDownload"
		Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.btnSave.Text = "Save"
		Me.btnSave.Size = New System.Drawing.Size(105, 33)
		Me.btnSave.Location = New System.Drawing.Point(16, 384)
		Me.btnSave.TabIndex = 3
		Me.btnSave.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnSave.BackColor = System.Drawing.SystemColors.Control
		Me.btnSave.CausesValidation = True
		Me.btnSave.Enabled = True
		Me.btnSave.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnSave.Cursor = System.Windows.Forms.Cursors.Default
		Me.btnSave.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.btnSave.TabStop = True
		Me.btnSave.Name = "btnSave"
		Me.txtNewEndCommand.AutoSize = False
		Me.txtNewEndCommand.Size = New System.Drawing.Size(185, 25)
		Me.txtNewEndCommand.Location = New System.Drawing.Point(16, 344)
		Me.txtNewEndCommand.TabIndex = 2
		Me.txtNewEndCommand.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtNewEndCommand.AcceptsReturn = True
		Me.txtNewEndCommand.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtNewEndCommand.BackColor = System.Drawing.SystemColors.Window
		Me.txtNewEndCommand.CausesValidation = True
		Me.txtNewEndCommand.Enabled = True
		Me.txtNewEndCommand.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtNewEndCommand.HideSelection = True
		Me.txtNewEndCommand.ReadOnly = False
		Me.txtNewEndCommand.MaxLength = 0
		Me.txtNewEndCommand.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtNewEndCommand.MultiLine = False
		Me.txtNewEndCommand.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtNewEndCommand.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtNewEndCommand.TabStop = True
		Me.txtNewEndCommand.Visible = True
		Me.txtNewEndCommand.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtNewEndCommand.Name = "txtNewEndCommand"
		Me.txtNewStartCommand.AutoSize = False
		Me.txtNewStartCommand.Size = New System.Drawing.Size(185, 25)
		Me.txtNewStartCommand.Location = New System.Drawing.Point(16, 272)
		Me.txtNewStartCommand.TabIndex = 1
		Me.txtNewStartCommand.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtNewStartCommand.AcceptsReturn = True
		Me.txtNewStartCommand.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtNewStartCommand.BackColor = System.Drawing.SystemColors.Window
		Me.txtNewStartCommand.CausesValidation = True
		Me.txtNewStartCommand.Enabled = True
		Me.txtNewStartCommand.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtNewStartCommand.HideSelection = True
		Me.txtNewStartCommand.ReadOnly = False
		Me.txtNewStartCommand.MaxLength = 0
		Me.txtNewStartCommand.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtNewStartCommand.MultiLine = False
		Me.txtNewStartCommand.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtNewStartCommand.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtNewStartCommand.TabStop = True
		Me.txtNewStartCommand.Visible = True
		Me.txtNewStartCommand.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtNewStartCommand.Name = "txtNewStartCommand"
		Me.txtNewName.AutoSize = False
		Me.txtNewName.Size = New System.Drawing.Size(193, 25)
		Me.txtNewName.Location = New System.Drawing.Point(16, 200)
		Me.txtNewName.TabIndex = 0
		Me.txtNewName.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtNewName.AcceptsReturn = True
		Me.txtNewName.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtNewName.BackColor = System.Drawing.SystemColors.Window
		Me.txtNewName.CausesValidation = True
		Me.txtNewName.Enabled = True
		Me.txtNewName.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtNewName.HideSelection = True
		Me.txtNewName.ReadOnly = False
		Me.txtNewName.MaxLength = 0
		Me.txtNewName.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtNewName.MultiLine = False
		Me.txtNewName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtNewName.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtNewName.TabStop = True
		Me.txtNewName.Visible = True
		Me.txtNewName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtNewName.Name = "txtNewName"
		Me.Label3.BackColor = System.Drawing.Color.White
		Me.Label3.Text = "If you save the profile without changing anything it will save the profile with t" & _
		"he default information in the text boxes below."
		Me.Label3.Size = New System.Drawing.Size(329, 41)
		Me.Label3.Location = New System.Drawing.Point(16, 104)
		Me.Label3.TabIndex = 9
		Me.Label3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label3.Enabled = True
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.UseMnemonic = True
		Me.Label3.Visible = True
		Me.Label3.AutoSize = False
		Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label3.Name = "Label3"
		Me.lblDefaultStart.BackColor = System.Drawing.Color.White
		Me.lblDefaultStart.Text = "To prevent conflcts between the profile you downloaded, and other profiles and sp" & _
		"eech commands, we recommend that you customize the profile's  name, start speech" & _
		" command and stop speech command."
		Me.lblDefaultStart.Size = New System.Drawing.Size(329, 57)
		Me.lblDefaultStart.Location = New System.Drawing.Point(16, 40)
		Me.lblDefaultStart.TabIndex = 8
		Me.lblDefaultStart.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDefaultStart.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.lblDefaultStart.Enabled = True
		Me.lblDefaultStart.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDefaultStart.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblDefaultStart.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblDefaultStart.UseMnemonic = True
		Me.lblDefaultStart.Visible = True
		Me.lblDefaultStart.AutoSize = False
		Me.lblDefaultStart.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.lblDefaultStart.Name = "lblDefaultStart"
		Me.lblProfileName.BackColor = System.Drawing.Color.White
		Me.lblProfileName.Text = "Name of profile on website"
		Me.lblProfileName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblProfileName.Size = New System.Drawing.Size(241, 25)
		Me.lblProfileName.Location = New System.Drawing.Point(16, 8)
		Me.lblProfileName.TabIndex = 7
		Me.lblProfileName.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.lblProfileName.Enabled = True
		Me.lblProfileName.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblProfileName.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblProfileName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblProfileName.UseMnemonic = True
		Me.lblProfileName.Visible = True
		Me.lblProfileName.AutoSize = False
		Me.lblProfileName.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.lblProfileName.Name = "lblProfileName"
		Me.Label2.BackColor = System.Drawing.Color.White
		Me.Label2.Text = "Type the new speech command that will stop using the profile:"
		Me.Label2.Size = New System.Drawing.Size(193, 33)
		Me.Label2.Location = New System.Drawing.Point(16, 312)
		Me.Label2.TabIndex = 6
		Me.Label2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label2.Enabled = True
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.UseMnemonic = True
		Me.Label2.Visible = True
		Me.Label2.AutoSize = False
		Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label2.Name = "Label2"
		Me.Label1.BackColor = System.Drawing.Color.White
		Me.Label1.Text = "Type the new speech command that will start using the profile:"
		Me.Label1.Size = New System.Drawing.Size(193, 33)
		Me.Label1.Location = New System.Drawing.Point(16, 240)
		Me.Label1.TabIndex = 5
		Me.Label1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label1.Enabled = True
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.UseMnemonic = True
		Me.Label1.Visible = True
		Me.Label1.AutoSize = False
		Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label1.Name = "Label1"
		Me.lblNewName.BackColor = System.Drawing.Color.White
		Me.lblNewName.Text = "Type the new name for the profile:"
		Me.lblNewName.Size = New System.Drawing.Size(193, 25)
		Me.lblNewName.Location = New System.Drawing.Point(16, 176)
		Me.lblNewName.TabIndex = 4
		Me.lblNewName.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblNewName.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.lblNewName.Enabled = True
		Me.lblNewName.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblNewName.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblNewName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblNewName.UseMnemonic = True
		Me.lblNewName.Visible = True
		Me.lblNewName.AutoSize = False
		Me.lblNewName.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.lblNewName.Name = "lblNewName"
		Me.Controls.Add(btnSave)
		Me.Controls.Add(txtNewEndCommand)
		Me.Controls.Add(txtNewStartCommand)
		Me.Controls.Add(txtNewName)
		Me.Controls.Add(Label3)
		Me.Controls.Add(lblDefaultStart)
		Me.Controls.Add(lblProfileName)
		Me.Controls.Add(Label2)
		Me.Controls.Add(Label1)
		Me.Controls.Add(lblNewName)
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region 
End Class
