<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmActivation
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
	Public WithEvents lblInstructions As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents txtEmail As System.Windows.Forms.TextBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents txtOrder As System.Windows.Forms.TextBox
	Public WithEvents cmdActivate As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.lblInstructions = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.txtEmail = New System.Windows.Forms.TextBox()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.txtOrder = New System.Windows.Forms.TextBox()
		Me.cmdActivate = New System.Windows.Forms.Button()
		Me.cmdCancel = New System.Windows.Forms.Button()
		Me.SuspendLayout()
		Me.BackColor = System.Drawing.Color.White
		Me.Text = "daltavo - Activate"
		Me.ClientSize = New System.Drawing.Size(361, 177)
		Me.Location = New System.Drawing.Point(4, 30)
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.ControlBox = True
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmActivation"
		Me.lblInstructions.BackColor = System.Drawing.Color.Transparent
		Me.lblInstructions.Text = "Enter the e-mail address and the order number of your purchase, then click ""Acti" & _
			"vate""."
		Me.lblInstructions.Size = New System.Drawing.Size(345, 33)
		Me.lblInstructions.Location = New System.Drawing.Point(8, 8)
		Me.lblInstructions.TabIndex = 6
		Me.lblInstructions.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblInstructions.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.lblInstructions.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblInstructions.AutoSize = False
		Me.lblInstructions.Name = "lblInstructions"
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Text = "E-mail:"
		Me.Label1.Size = New System.Drawing.Size(89, 17)
		Me.Label1.Location = New System.Drawing.Point(8, 52)
		Me.Label1.TabIndex = 4
		Me.Label1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.AutoSize = False
		Me.Label1.Name = "Label1"
		Me.txtEmail.BackColor = System.Drawing.SystemColors.Window
		Me.txtEmail.Size = New System.Drawing.Size(249, 21)
		Me.txtEmail.Location = New System.Drawing.Point(104, 48)
		Me.txtEmail.TabIndex = 0
		Me.txtEmail.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtEmail.MaxLength = 200
		Me.txtEmail.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtEmail.Name = "txtEmail"
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Text = "Order number:"
		Me.Label2.Size = New System.Drawing.Size(89, 17)
		Me.Label2.Location = New System.Drawing.Point(8, 84)
		Me.Label2.TabIndex = 5
		Me.Label2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.AutoSize = False
		Me.Label2.Name = "Label2"
		Me.txtOrder.BackColor = System.Drawing.SystemColors.Window
		Me.txtOrder.Size = New System.Drawing.Size(249, 21)
		Me.txtOrder.Location = New System.Drawing.Point(104, 80)
		Me.txtOrder.TabIndex = 1
		Me.txtOrder.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtOrder.MaxLength = 200
		Me.txtOrder.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtOrder.Name = "txtOrder"
		Me.cmdActivate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdActivate.BackColor = System.Drawing.SystemColors.Control
		Me.cmdActivate.Text = "Activate"
		Me.cmdActivate.Size = New System.Drawing.Size(73, 25)
		Me.cmdActivate.Location = New System.Drawing.Point(8, 136)
		Me.cmdActivate.TabIndex = 2
		Me.cmdActivate.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdActivate.UseVisualStyleBackColor = False
		Me.cmdActivate.Name = "cmdActivate"
		Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Text = "Cancel"
		Me.cmdCancel.Size = New System.Drawing.Size(73, 25)
		Me.cmdCancel.Location = New System.Drawing.Point(88, 136)
		Me.cmdCancel.TabIndex = 3
		Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancel.UseVisualStyleBackColor = False
		Me.cmdCancel.Name = "cmdCancel"
		Me.Controls.Add(Me.lblInstructions)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.txtEmail)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.txtOrder)
		Me.Controls.Add(Me.cmdActivate)
		Me.Controls.Add(Me.cmdCancel)
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region 
End Class
