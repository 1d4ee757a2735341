<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmTabOptionsControl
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
	Public WithEvents ckBasic As System.Windows.Forms.CheckBox
	Public WithEvents ckDictation As System.Windows.Forms.CheckBox
	Public WithEvents ckStuff As System.Windows.Forms.CheckBox
	Public WithEvents ckPlaces As System.Windows.Forms.CheckBox
	Public WithEvents ckFun As System.Windows.Forms.CheckBox
	Public WithEvents ckMusic As System.Windows.Forms.CheckBox
	Public WithEvents ckBookmark As System.Windows.Forms.CheckBox
	Public WithEvents ckSearch As System.Windows.Forms.CheckBox
	Public WithEvents ckSocial As System.Windows.Forms.CheckBox
	Public WithEvents cmdConflicts As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Label1 = New System.Windows.Forms.Label
		Me.ckBasic = New System.Windows.Forms.CheckBox
		Me.ckDictation = New System.Windows.Forms.CheckBox
		Me.ckStuff = New System.Windows.Forms.CheckBox
		Me.ckPlaces = New System.Windows.Forms.CheckBox
		Me.ckFun = New System.Windows.Forms.CheckBox
		Me.ckMusic = New System.Windows.Forms.CheckBox
		Me.ckBookmark = New System.Windows.Forms.CheckBox
		Me.ckSearch = New System.Windows.Forms.CheckBox
		Me.ckSocial = New System.Windows.Forms.CheckBox
		Me.cmdConflicts = New System.Windows.Forms.Button
		Me.cmdOK = New System.Windows.Forms.Button
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.SuspendLayout()
		ToolTip1.Active = True
		Me.BackColor = System.Drawing.Color.White
		Me.Text = "Turn Off Voice Commands"
		Me.ClientSize = New System.Drawing.Size(361, 261)
		Me.Location = New System.Drawing.Point(4, 30)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.ControlBox = True
		Me.ShowInTaskbar = True
		Me.Name = "frmTabOptionsControl"
		Me.Label1.Text = "Check the tabs whose voice commands you want to use. The voice commands of an unchecked tab are turned off."
		Me.Label1.Size = New System.Drawing.Size(345, 33)
		Me.Label1.Location = New System.Drawing.Point(8, 8)
		Me.Label1.TabIndex = 0
		Me.Label1.BackColor = System.Drawing.Color.White
		Me.Label1.Name = "Label1"
		Me.ckBasic.Text = "Basic"
		Me.ckBasic.Size = New System.Drawing.Size(161, 21)
		Me.ckBasic.Location = New System.Drawing.Point(16, 48)
		Me.ckBasic.TabIndex = 1
		Me.ckBasic.BackColor = System.Drawing.Color.White
		Me.ckBasic.Name = "ckBasic"
		Me.ckDictation.Text = "Jot-A-Note"
		Me.ckDictation.Size = New System.Drawing.Size(161, 21)
		Me.ckDictation.Location = New System.Drawing.Point(16, 72)
		Me.ckDictation.TabIndex = 2
		Me.ckDictation.BackColor = System.Drawing.Color.White
		Me.ckDictation.Name = "ckDictation"
		Me.ckStuff.Text = "Stuff"
		Me.ckStuff.Size = New System.Drawing.Size(161, 21)
		Me.ckStuff.Location = New System.Drawing.Point(16, 96)
		Me.ckStuff.TabIndex = 3
		Me.ckStuff.BackColor = System.Drawing.Color.White
		Me.ckStuff.Name = "ckStuff"
		Me.ckPlaces.Text = "Places"
		Me.ckPlaces.Size = New System.Drawing.Size(161, 21)
		Me.ckPlaces.Location = New System.Drawing.Point(16, 120)
		Me.ckPlaces.TabIndex = 4
		Me.ckPlaces.BackColor = System.Drawing.Color.White
		Me.ckPlaces.Name = "ckPlaces"
		Me.ckFun.Text = "Fun"
		Me.ckFun.Size = New System.Drawing.Size(161, 21)
		Me.ckFun.Location = New System.Drawing.Point(16, 144)
		Me.ckFun.TabIndex = 5
		Me.ckFun.BackColor = System.Drawing.Color.White
		Me.ckFun.Name = "ckFun"
		Me.ckMusic.Text = "Music"
		Me.ckMusic.Size = New System.Drawing.Size(161, 21)
		Me.ckMusic.Location = New System.Drawing.Point(184, 48)
		Me.ckMusic.TabIndex = 6
		Me.ckMusic.BackColor = System.Drawing.Color.White
		Me.ckMusic.Name = "ckMusic"
		Me.ckBookmark.Text = "Bookmarks"
		Me.ckBookmark.Size = New System.Drawing.Size(161, 21)
		Me.ckBookmark.Location = New System.Drawing.Point(184, 72)
		Me.ckBookmark.TabIndex = 7
		Me.ckBookmark.BackColor = System.Drawing.Color.White
		Me.ckBookmark.Name = "ckBookmark"
		Me.ckSearch.Text = "Searches"
		Me.ckSearch.Size = New System.Drawing.Size(161, 21)
		Me.ckSearch.Location = New System.Drawing.Point(184, 96)
		Me.ckSearch.TabIndex = 8
		Me.ckSearch.BackColor = System.Drawing.Color.White
		Me.ckSearch.Name = "ckSearch"
		Me.ckSocial.Text = "Social"
		Me.ckSocial.Size = New System.Drawing.Size(161, 21)
		Me.ckSocial.Location = New System.Drawing.Point(184, 120)
		Me.ckSocial.TabIndex = 9
		Me.ckSocial.BackColor = System.Drawing.Color.White
		Me.ckSocial.Name = "ckSocial"
		Me.cmdConflicts.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdConflicts.Text = "Show Speech Command Conflicts"
		Me.cmdConflicts.Size = New System.Drawing.Size(201, 25)
		Me.cmdConflicts.Location = New System.Drawing.Point(8, 184)
		Me.cmdConflicts.TabIndex = 10
		Me.cmdConflicts.BackColor = System.Drawing.SystemColors.Control
		Me.cmdConflicts.Name = "cmdConflicts"
		Me.cmdOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdOK.Text = "Save"
		Me.cmdOK.Size = New System.Drawing.Size(65, 25)
		Me.cmdOK.Location = New System.Drawing.Point(8, 224)
		Me.cmdOK.TabIndex = 11
		Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOK.Name = "cmdOK"
		Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdCancel.Text = "Cancel"
		Me.cmdCancel.Size = New System.Drawing.Size(65, 25)
		Me.cmdCancel.Location = New System.Drawing.Point(88, 224)
		Me.cmdCancel.TabIndex = 12
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Name = "cmdCancel"
		Me.Controls.Add(Label1)
		Me.Controls.Add(ckBasic)
		Me.Controls.Add(ckDictation)
		Me.Controls.Add(ckStuff)
		Me.Controls.Add(ckPlaces)
		Me.Controls.Add(ckFun)
		Me.Controls.Add(ckMusic)
		Me.Controls.Add(ckBookmark)
		Me.Controls.Add(ckSearch)
		Me.Controls.Add(ckSocial)
		Me.Controls.Add(cmdConflicts)
		Me.Controls.Add(cmdOK)
		Me.Controls.Add(cmdCancel)
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region 
End Class
