<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmCustomEditBookmark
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
	Public WithEvents lblWebsite As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents lblSource As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents lblDescription As System.Windows.Forms.Label
	Public WithEvents llWebsite As System.Windows.Forms.LinkLabel
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents txtCommand As System.Windows.Forms.TextBox
	Public WithEvents cmdSave As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Label1 = New System.Windows.Forms.Label
		Me.lblWebsite = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.lblSource = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.lblDescription = New System.Windows.Forms.Label
		Me.llWebsite = New System.Windows.Forms.LinkLabel
		Me.Label4 = New System.Windows.Forms.Label
		Me.txtCommand = New System.Windows.Forms.TextBox
		Me.cmdSave = New System.Windows.Forms.Button
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.SuspendLayout()
		ToolTip1.Active = True
		Me.BackColor = System.Drawing.Color.White
		Me.Text = "Save Bookmark As Custom Voice Command"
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
		Me.Name = "frmCustomEditBookmark"
		Me.Label1.Text = "Website:"
		Me.Label1.Size = New System.Drawing.Size(81, 17)
		Me.Label1.Location = New System.Drawing.Point(8, 12)
		Me.Label1.TabIndex = 0
		Me.Label1.BackColor = System.Drawing.Color.White
		Me.Label1.Name = "Label1"
		Me.lblWebsite.Text = ""
		Me.lblWebsite.Size = New System.Drawing.Size(377, 17)
		Me.lblWebsite.Location = New System.Drawing.Point(96, 12)
		Me.lblWebsite.TabIndex = 1
		Me.lblWebsite.BackColor = System.Drawing.Color.White
		Me.lblWebsite.Name = "lblWebsite"
		Me.Label2.Text = "Source:"
		Me.Label2.Size = New System.Drawing.Size(81, 17)
		Me.Label2.Location = New System.Drawing.Point(8, 36)
		Me.Label2.TabIndex = 2
		Me.Label2.BackColor = System.Drawing.Color.White
		Me.Label2.Name = "Label2"
		Me.lblSource.Text = ""
		Me.lblSource.Size = New System.Drawing.Size(377, 17)
		Me.lblSource.Location = New System.Drawing.Point(96, 36)
		Me.lblSource.TabIndex = 3
		Me.lblSource.BackColor = System.Drawing.Color.White
		Me.lblSource.Name = "lblSource"
		Me.Label3.Text = "Description:"
		Me.Label3.Size = New System.Drawing.Size(81, 17)
		Me.Label3.Location = New System.Drawing.Point(8, 60)
		Me.Label3.TabIndex = 4
		Me.Label3.BackColor = System.Drawing.Color.White
		Me.Label3.Name = "Label3"
		Me.lblDescription.Text = ""
		Me.lblDescription.Size = New System.Drawing.Size(377, 33)
		Me.lblDescription.Location = New System.Drawing.Point(96, 60)
		Me.lblDescription.TabIndex = 5
		Me.lblDescription.BackColor = System.Drawing.Color.White
		Me.lblDescription.Name = "lblDescription"
		Me.llWebsite.Text = "Click here to view this website"
		Me.llWebsite.Size = New System.Drawing.Size(377, 17)
		Me.llWebsite.Location = New System.Drawing.Point(96, 100)
		Me.llWebsite.TabIndex = 6
		Me.llWebsite.BackColor = System.Drawing.Color.White
		Me.llWebsite.Name = "llWebsite"
		Me.Label4.Text = "Speech command:"
		Me.Label4.Size = New System.Drawing.Size(81, 17)
		Me.Label4.Location = New System.Drawing.Point(8, 132)
		Me.Label4.TabIndex = 7
		Me.Label4.BackColor = System.Drawing.Color.White
		Me.Label4.Name = "Label4"
		Me.txtCommand.AutoSize = False
		Me.txtCommand.Text = ""
		Me.txtCommand.Size = New System.Drawing.Size(377, 21)
		Me.txtCommand.Location = New System.Drawing.Point(96, 128)
		Me.txtCommand.TabIndex = 8
		Me.txtCommand.BackColor = System.Drawing.SystemColors.Window
		Me.txtCommand.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtCommand.Name = "txtCommand"
		Me.cmdSave.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdSave.Text = "Save"
		Me.cmdSave.Size = New System.Drawing.Size(65, 25)
		Me.cmdSave.Location = New System.Drawing.Point(8, 176)
		Me.cmdSave.TabIndex = 9
		Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSave.Name = "cmdSave"
		Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdCancel.Text = "Cancel"
		Me.cmdCancel.Size = New System.Drawing.Size(65, 25)
		Me.cmdCancel.Location = New System.Drawing.Point(88, 176)
		Me.cmdCancel.TabIndex = 10
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Name = "cmdCancel"
		Me.Controls.Add(Label1)
		Me.Controls.Add(lblWebsite)
		Me.Controls.Add(Label2)
		Me.Controls.Add(lblSource)
		Me.Controls.Add(Label3)
		Me.Controls.Add(lblDescription)
		Me.Controls.Add(llWebsite)
		Me.Controls.Add(Label4)
		Me.Controls.Add(txtCommand)
		Me.Controls.Add(cmdSave)
		Me.Controls.Add(cmdCancel)
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region 
End Class
