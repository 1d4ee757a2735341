<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmOptionsDebug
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
	Public WithEvents txtUniqueID As System.Windows.Forms.TextBox
	Public WithEvents ckRDebug As System.Windows.Forms.CheckBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmOptionsDebug))
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.txtUniqueID = New System.Windows.Forms.TextBox
		Me.ckRDebug = New System.Windows.Forms.CheckBox
		Me.SuspendLayout()
		ToolTip1.Active = True
		Me.BackColor = System.Drawing.Color.White
		Me.Text = "Advanced Options"
		Me.ClientSize = New System.Drawing.Size(340, 229)
		Me.Location = New System.Drawing.Point(4, 30)
		Me.Icon = CType(resources.GetObject("frmRDebug.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
		Me.ControlBox = True
		Me.Enabled = True
		Me.KeyPreview = False
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = True
		Me.HelpButton = False
		Me.WindowState = System.Windows.Forms.FormWindowState.Normal
		Me.Name = "frmRDebug"
		Me.txtUniqueID.AutoSize = False
		Me.txtUniqueID.Size = New System.Drawing.Size(105, 25)
		Me.txtUniqueID.Location = New System.Drawing.Point(192, 16)
		Me.txtUniqueID.TabIndex = 1
		Me.txtUniqueID.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtUniqueID.AcceptsReturn = True
		Me.txtUniqueID.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtUniqueID.BackColor = System.Drawing.SystemColors.Window
		Me.txtUniqueID.CausesValidation = True
		Me.txtUniqueID.Enabled = True
		Me.txtUniqueID.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtUniqueID.HideSelection = True
		Me.txtUniqueID.ReadOnly = False
		Me.txtUniqueID.Maxlength = 0
		Me.txtUniqueID.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtUniqueID.MultiLine = False
		Me.txtUniqueID.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtUniqueID.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtUniqueID.TabStop = True
		Me.txtUniqueID.Visible = True
		Me.txtUniqueID.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtUniqueID.Name = "txtUniqueID"
		Me.ckRDebug.BackColor = System.Drawing.Color.White
		Me.ckRDebug.Text = "Enable Advanced Debugging"
		Me.ckRDebug.Size = New System.Drawing.Size(177, 25)
		Me.ckRDebug.Location = New System.Drawing.Point(8, 16)
		Me.ckRDebug.TabIndex = 0
		Me.ckRDebug.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ckRDebug.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.ckRDebug.FlatStyle = System.Windows.Forms.FlatStyle.Standard
		Me.ckRDebug.CausesValidation = True
		Me.ckRDebug.Enabled = True
		Me.ckRDebug.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ckRDebug.Cursor = System.Windows.Forms.Cursors.Default
		Me.ckRDebug.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ckRDebug.Appearance = System.Windows.Forms.Appearance.Normal
		Me.ckRDebug.TabStop = True
		Me.ckRDebug.CheckState = System.Windows.Forms.CheckState.Unchecked
		Me.ckRDebug.Visible = True
		Me.ckRDebug.Name = "ckRDebug"
		Me.Controls.Add(txtUniqueID)
		Me.Controls.Add(ckRDebug)
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region 
End Class
