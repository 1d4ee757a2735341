<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmProfileProperties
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
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents lblCurrentProfile As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents lblDefaultProfile As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents lblRecognizer As System.Windows.Forms.Label
	Public WithEvents cmdOK As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.lblCurrentProfile = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.lblDefaultProfile = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.lblRecognizer = New System.Windows.Forms.Label()
		Me.cmdOK = New System.Windows.Forms.Button()
		Me.SuspendLayout()
		Me.BackColor = System.Drawing.Color.White
		Me.Text = "My Current Recognition Profile"
		Me.ClientSize = New System.Drawing.Size(481, 185)
		Me.Location = New System.Drawing.Point(4, 30)
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.ControlBox = True
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmProfileProperties"
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Text = "Current profile:"
		Me.Label1.Size = New System.Drawing.Size(129, 17)
		Me.Label1.Location = New System.Drawing.Point(8, 16)
		Me.Label1.TabIndex = 4
		Me.Label1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.AutoSize = False
		Me.Label1.Name = "Label1"
		Me.lblCurrentProfile.BackColor = System.Drawing.Color.Transparent
		Me.lblCurrentProfile.Size = New System.Drawing.Size(329, 17)
		Me.lblCurrentProfile.Location = New System.Drawing.Point(144, 16)
		Me.lblCurrentProfile.TabIndex = 5
		Me.lblCurrentProfile.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCurrentProfile.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.lblCurrentProfile.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCurrentProfile.AutoSize = False
		Me.lblCurrentProfile.Name = "lblCurrentProfile"
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Text = "Default profile:"
		Me.Label2.Size = New System.Drawing.Size(129, 17)
		Me.Label2.Location = New System.Drawing.Point(8, 48)
		Me.Label2.TabIndex = 6
		Me.Label2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.AutoSize = False
		Me.Label2.Name = "Label2"
		Me.lblDefaultProfile.BackColor = System.Drawing.Color.Transparent
		Me.lblDefaultProfile.Size = New System.Drawing.Size(329, 17)
		Me.lblDefaultProfile.Location = New System.Drawing.Point(144, 48)
		Me.lblDefaultProfile.TabIndex = 7
		Me.lblDefaultProfile.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDefaultProfile.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.lblDefaultProfile.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDefaultProfile.AutoSize = False
		Me.lblDefaultProfile.Name = "lblDefaultProfile"
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.Text = "Speech recognizer:"
		Me.Label3.Size = New System.Drawing.Size(129, 17)
		Me.Label3.Location = New System.Drawing.Point(8, 80)
		Me.Label3.TabIndex = 1
		Me.Label3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.AutoSize = False
		Me.Label3.Name = "Label3"
		Me.lblRecognizer.BackColor = System.Drawing.Color.Transparent
		Me.lblRecognizer.Size = New System.Drawing.Size(329, 17)
		Me.lblRecognizer.Location = New System.Drawing.Point(144, 80)
		Me.lblRecognizer.TabIndex = 2
		Me.lblRecognizer.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblRecognizer.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.lblRecognizer.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblRecognizer.AutoSize = False
		Me.lblRecognizer.Name = "lblRecognizer"
		Me.cmdOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOK.Text = "OK"
		Me.cmdOK.Size = New System.Drawing.Size(73, 25)
		Me.cmdOK.Location = New System.Drawing.Point(8, 144)
		Me.cmdOK.TabIndex = 0
		Me.cmdOK.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdOK.UseVisualStyleBackColor = False
		Me.cmdOK.Name = "cmdOK"
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.lblCurrentProfile)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.lblDefaultProfile)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.lblRecognizer)
		Me.Controls.Add(Me.cmdOK)
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region 
End Class
