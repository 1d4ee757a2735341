<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmRepairResolution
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
	Public WithEvents cmdRemoveCommand As System.Windows.Forms.Button
	Public WithEvents cmdEditCommand As System.Windows.Forms.Button
	Public WithEvents lvwConflicts As System.Windows.Forms.ListView
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents _Label_1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRepairResolution))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdRemoveCommand = New System.Windows.Forms.Button
		Me.cmdEditCommand = New System.Windows.Forms.Button
		Me.btnSave = New System.Windows.Forms.Button
		Me.lvwConflicts = New System.Windows.Forms.ListView
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me._Label_1 = New System.Windows.Forms.Label
		Me.SuspendLayout()
		Me.cmdRemoveCommand.BackColor = System.Drawing.SystemColors.Control
		Me.cmdRemoveCommand.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdRemoveCommand.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdRemoveCommand.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdRemoveCommand.Location = New System.Drawing.Point(280, 136)
		Me.cmdRemoveCommand.Name = "cmdRemoveCommand"
		Me.cmdRemoveCommand.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdRemoveCommand.Size = New System.Drawing.Size(57, 25)
		Me.cmdRemoveCommand.TabIndex = 2
		Me.cmdRemoveCommand.Text = "Remove"
		Me.ToolTip1.SetToolTip(Me.cmdRemoveCommand, "Delete the selected command")
		Me.cmdRemoveCommand.UseVisualStyleBackColor = False
		Me.cmdEditCommand.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEditCommand.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEditCommand.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdEditCommand.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEditCommand.Location = New System.Drawing.Point(280, 80)
		Me.cmdEditCommand.Name = "cmdEditCommand"
		Me.cmdEditCommand.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEditCommand.Size = New System.Drawing.Size(57, 25)
		Me.cmdEditCommand.TabIndex = 1
		Me.cmdEditCommand.Text = "Edit"
		Me.ToolTip1.SetToolTip(Me.cmdEditCommand, "Create a new command")
		Me.cmdEditCommand.UseVisualStyleBackColor = False
		Me.btnSave.BackColor = System.Drawing.SystemColors.Control
		Me.btnSave.Cursor = System.Windows.Forms.Cursors.Default
		Me.btnSave.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnSave.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnSave.Location = New System.Drawing.Point(280, 200)
		Me.btnSave.Name = "btnSave"
		Me.btnSave.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.btnSave.Size = New System.Drawing.Size(81, 25)
		Me.btnSave.TabIndex = 3
		Me.btnSave.Text = "Finish Repair"
		Me.btnSave.UseVisualStyleBackColor = False
		Me.lvwConflicts.BackColor = System.Drawing.SystemColors.Window
		Me.lvwConflicts.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lvwConflicts.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lvwConflicts.FullRowSelect = True
		Me.lvwConflicts.GridLines = True
		Me.lvwConflicts.LabelEdit = True
		Me.lvwConflicts.Location = New System.Drawing.Point(8, 80)
		Me.lvwConflicts.Name = "lvwConflicts"
		Me.lvwConflicts.Size = New System.Drawing.Size(265, 377)
		Me.lvwConflicts.TabIndex = 0
		Me.lvwConflicts.UseCompatibleStateImageBehavior = False
		Me.lvwConflicts.View = System.Windows.Forms.View.Details
		Me.Label1.BackColor = System.Drawing.Color.White
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(368, 200)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(265, 81)
		Me.Label1.TabIndex = 8
		Me.Label5.BackColor = System.Drawing.Color.White
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(344, 80)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(305, 49)
		Me.Label5.TabIndex = 7
		Me.Label4.BackColor = System.Drawing.Color.White
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(344, 136)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(297, 33)
		Me.Label4.TabIndex = 6
		Me.Label4.Text = "Click a corrupted custom command in the list and then click this button to mark i" & _
			"t for removal from daltavo."
		Me.Label3.BackColor = System.Drawing.Color.White
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(8, 16)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(353, 33)
		Me.Label3.TabIndex = 5
		Me.Label3.Text = "Repair Corrupted Custom Commands"
		Me._Label_1.BackColor = System.Drawing.Color.White
		Me._Label_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label_1.Location = New System.Drawing.Point(8, 56)
		Me._Label_1.Name = "_Label_1"
		Me._Label_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label_1.Size = New System.Drawing.Size(225, 25)
		Me._Label_1.TabIndex = 4
		Me._Label_1.Text = "Corrupted Custom Commands"
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.White
		Me.ClientSize = New System.Drawing.Size(654, 466)
		Me.Controls.Add(Me.btnSave)
		Me.Controls.Add(Me.cmdRemoveCommand)
		Me.Controls.Add(Me.cmdEditCommand)
		Me.Controls.Add(Me.lvwConflicts)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me._Label_1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(4, 30)
		Me.Name = "frmRepairResolution"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Repair Custom Commands (c) 2011 Example Soft, Inc. All Rights Reserved"
		Me.ResumeLayout(False)
	End Sub
#End Region 
End Class
