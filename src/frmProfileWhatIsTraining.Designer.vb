<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmProfileWhatIsTraining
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
	Public WithEvents lblExplain As System.Windows.Forms.Label
	Public WithEvents cmdOK As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.lblTitle = New System.Windows.Forms.Label()
		Me.lblExplain = New System.Windows.Forms.Label()
		Me.cmdOK = New System.Windows.Forms.Button()
		Me.SuspendLayout()
		Me.BackColor = System.Drawing.Color.White
		Me.Text = "What Is A Profile?"
		Me.ClientSize = New System.Drawing.Size(481, 209)
		Me.Location = New System.Drawing.Point(4, 30)
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.ControlBox = True
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmProfileWhatIsTraining"
		Me.lblTitle.BackColor = System.Drawing.Color.Transparent
		Me.lblTitle.Text = "Profiles And Training"
		Me.lblTitle.Size = New System.Drawing.Size(465, 25)
		Me.lblTitle.Location = New System.Drawing.Point(8, 8)
		Me.lblTitle.TabIndex = 1
		Me.lblTitle.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.lblTitle.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTitle.AutoSize = False
		Me.lblTitle.Name = "lblTitle"
		Me.lblExplain.BackColor = System.Drawing.Color.Transparent
		Me.lblExplain.Text = "A recognition profile is where the speech recognizer keeps what it has learned a" & _
			"bout your voice and your microphone. Each person who talks to daltavo should hav" & _
			"e a profile of their own, and you can make one for each room or microphone you u" & _
			"se. Training means reading a few sentences aloud so the recognizer can learn how" & _
			" you speak; the more you train a profile, the better daltavo understands you. Us" & _
			"e the profile menu to create, select or train a profile."
		Me.lblExplain.Size = New System.Drawing.Size(465, 121)
		Me.lblExplain.Location = New System.Drawing.Point(8, 40)
		Me.lblExplain.TabIndex = 2
		Me.lblExplain.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblExplain.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.lblExplain.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblExplain.AutoSize = False
		Me.lblExplain.Name = "lblExplain"
		Me.cmdOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOK.Text = "OK"
		Me.cmdOK.Size = New System.Drawing.Size(73, 25)
		Me.cmdOK.Location = New System.Drawing.Point(8, 172)
		Me.cmdOK.TabIndex = 0
		Me.cmdOK.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdOK.UseVisualStyleBackColor = False
		Me.cmdOK.Name = "cmdOK"
		Me.Controls.Add(Me.lblTitle)
		Me.Controls.Add(Me.lblExplain)
		Me.Controls.Add(Me.cmdOK)
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region 
End Class
