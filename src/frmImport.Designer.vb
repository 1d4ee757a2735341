<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmImport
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
	Public WithEvents txtDlUsername As System.Windows.Forms.TextBox
	Public WithEvents txtDlPassword As System.Windows.Forms.TextBox
	Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Picture2 As System.Windows.Forms.Panel
    Public WithEvents Command2 As System.Windows.Forms.Button
	Public WithEvents ckChrome As System.Windows.Forms.CheckBox
    Public WithEvents ckFF As System.Windows.Forms.CheckBox
    Public WithEvents ckIE As System.Windows.Forms.CheckBox
    Public WithEvents ckDL As System.Windows.Forms.CheckBox
    Public WithEvents pcDL As System.Windows.Forms.PictureBox
    Public WithEvents pcIE As System.Windows.Forms.PictureBox
    Public WithEvents pcFF As System.Windows.Forms.PictureBox
    Public WithEvents pcChrome As System.Windows.Forms.PictureBox
    Public WithEvents Picture1 As System.Windows.Forms.Panel
	Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents Picture3 As System.Windows.Forms.Panel
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImport))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.txtDlUsername = New System.Windows.Forms.TextBox
        Me.txtDlPassword = New System.Windows.Forms.TextBox
        Me.Command2 = New System.Windows.Forms.Button
        Me.Picture3 = New System.Windows.Forms.Panel
        Me.Picture2 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Picture1 = New System.Windows.Forms.Panel
        Me.ckChrome = New System.Windows.Forms.CheckBox
        Me.ckFF = New System.Windows.Forms.CheckBox
        Me.ckIE = New System.Windows.Forms.CheckBox
        Me.ckDL = New System.Windows.Forms.CheckBox
        Me.pcDL = New System.Windows.Forms.PictureBox
        Me.pcIE = New System.Windows.Forms.PictureBox
        Me.pcFF = New System.Windows.Forms.PictureBox
        Me.pcChrome = New System.Windows.Forms.PictureBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Picture3.SuspendLayout()
        Me.Picture2.SuspendLayout()
        Me.Picture1.SuspendLayout()
        CType(Me.pcDL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcIE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcChrome, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtDlUsername
        '
        Me.txtDlUsername.AcceptsReturn = True
        Me.txtDlUsername.BackColor = System.Drawing.SystemColors.Window
        Me.txtDlUsername.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDlUsername.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDlUsername.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDlUsername.Location = New System.Drawing.Point(120, 64)
        Me.txtDlUsername.MaxLength = 0
        Me.txtDlUsername.Name = "txtDlUsername"
        Me.txtDlUsername.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDlUsername.Size = New System.Drawing.Size(105, 20)
        Me.txtDlUsername.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.txtDlUsername, "To import bookmarks/favorites from del.icio.us, you must enter your del.icio.us u" & _
                "sername")
        '
        'txtDlPassword
        '
        Me.txtDlPassword.AcceptsReturn = True
        Me.txtDlPassword.BackColor = System.Drawing.SystemColors.Window
        Me.txtDlPassword.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDlPassword.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDlPassword.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDlPassword.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDlPassword.Location = New System.Drawing.Point(120, 96)
        Me.txtDlPassword.MaxLength = 0
        Me.txtDlPassword.Name = "txtDlPassword"
        Me.txtDlPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtDlPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDlPassword.Size = New System.Drawing.Size(105, 20)
        Me.txtDlPassword.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.txtDlPassword, "To import bookmarks/favorites from del.icio.us, you must enter your del.icio.us p" & _
                "assword.  daltavo will NOT remember your del.icio.us username and password")
        '
        'Command2
        '
        Me.Command2.BackColor = System.Drawing.SystemColors.Control
        Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Location = New System.Drawing.Point(56, 199)
        Me.Command2.Name = "Command2"
        Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command2.Size = New System.Drawing.Size(185, 41)
        Me.Command2.TabIndex = 15
        Me.Command2.Text = "Build Bookmarks/Favorites List"
        Me.ToolTip1.SetToolTip(Me.Command2, "Click here to gather bookmarks and favorites from the selected browser(s) and/or " & _
                "del.icio.us in a list.  You can select items from that list from which to create " & _
                "custom speech commands")
        Me.Command2.UseVisualStyleBackColor = False
        '
        'Picture3
        '
        Me.Picture3.BackColor = System.Drawing.SystemColors.Control
        Me.Picture3.Controls.Add(Me.Picture2)
        Me.Picture3.Controls.Add(Me.Command2)
        Me.Picture3.Controls.Add(Me.Picture1)
        Me.Picture3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture3.Location = New System.Drawing.Point(0, 69)
        Me.Picture3.Name = "Picture3"
        Me.Picture3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture3.Size = New System.Drawing.Size(545, 250)
        Me.Picture3.TabIndex = 3
        Me.Picture3.TabStop = True
        '
        'Picture2
        '
        Me.Picture2.BackColor = System.Drawing.SystemColors.Window
        Me.Picture2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Picture2.Controls.Add(Me.txtDlUsername)
        Me.Picture2.Controls.Add(Me.txtDlPassword)
        Me.Picture2.Controls.Add(Me.Label4)
        Me.Picture2.Controls.Add(Me.Label5)
        Me.Picture2.Controls.Add(Me.Label6)
        Me.Picture2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Picture2.Location = New System.Drawing.Point(256, 32)
        Me.Picture2.Name = "Picture2"
        Me.Picture2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture2.Size = New System.Drawing.Size(233, 137)
        Me.Picture2.TabIndex = 16
        Me.Picture2.TabStop = True
        Me.Picture2.Visible = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(116, 25)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Del.icio.us Username:"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 96)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(116, 25)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "Del.icio.us Password:"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(8, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(209, 41)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "To access Del.icio.us, you must enter your login information below."
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Control
        Me.Picture1.Controls.Add(Me.ckChrome)
        Me.Picture1.Controls.Add(Me.ckFF)
        Me.Picture1.Controls.Add(Me.ckIE)
        Me.Picture1.Controls.Add(Me.ckDL)
        Me.Picture1.Controls.Add(Me.pcDL)
        Me.Picture1.Controls.Add(Me.pcIE)
        Me.Picture1.Controls.Add(Me.pcFF)
        Me.Picture1.Controls.Add(Me.pcChrome)
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(8, 16)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.Size = New System.Drawing.Size(233, 177)
        Me.Picture1.TabIndex = 4
        Me.Picture1.TabStop = True
        '
        'ckChrome
        '
        Me.ckChrome.BackColor = System.Drawing.SystemColors.Control
        Me.ckChrome.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckChrome.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckChrome.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckChrome.Location = New System.Drawing.Point(48, 136)
        Me.ckChrome.Name = "ckChrome"
        Me.ckChrome.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ckChrome.Size = New System.Drawing.Size(217, 17)
        Me.ckChrome.TabIndex = 14
        Me.ckChrome.Text = "View Chrome Bookmarks"
        Me.ckChrome.UseVisualStyleBackColor = False
        '
        'ckFF
        '
        Me.ckFF.BackColor = System.Drawing.SystemColors.Control
        Me.ckFF.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckFF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckFF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckFF.Location = New System.Drawing.Point(48, 96)
        Me.ckFF.Name = "ckFF"
        Me.ckFF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ckFF.Size = New System.Drawing.Size(217, 17)
        Me.ckFF.TabIndex = 13
        Me.ckFF.Text = "View Firefox Bookmarks"
        Me.ckFF.UseVisualStyleBackColor = False
        '
        'ckIE
        '
        Me.ckIE.BackColor = System.Drawing.SystemColors.Control
        Me.ckIE.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckIE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckIE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckIE.Location = New System.Drawing.Point(48, 56)
        Me.ckIE.Name = "ckIE"
        Me.ckIE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ckIE.Size = New System.Drawing.Size(217, 17)
        Me.ckIE.TabIndex = 12
        Me.ckIE.Text = "View Internet Explorer Bookmarks"
        Me.ckIE.UseVisualStyleBackColor = False
        '
        'ckDL
        '
        Me.ckDL.BackColor = System.Drawing.SystemColors.Control
        Me.ckDL.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckDL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckDL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckDL.Location = New System.Drawing.Point(48, 16)
        Me.ckDL.Name = "ckDL"
        Me.ckDL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ckDL.Size = New System.Drawing.Size(217, 17)
        Me.ckDL.TabIndex = 9
        Me.ckDL.Text = "View Del.icio.us Bookmarks"
        Me.ckDL.UseVisualStyleBackColor = False
        '
        'pcDL
        '
        Me.pcDL.BackColor = System.Drawing.SystemColors.Control
        Me.pcDL.Cursor = System.Windows.Forms.Cursors.Default
        Me.pcDL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pcDL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.pcDL.Location = New System.Drawing.Point(8, 16)
        Me.pcDL.Name = "pcDL"
        Me.pcDL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pcDL.Size = New System.Drawing.Size(33, 33)
        Me.pcDL.TabIndex = 8
        Me.pcDL.TabStop = False
        '
        'pcIE
        '
        Me.pcIE.BackColor = System.Drawing.SystemColors.Control
        Me.pcIE.Cursor = System.Windows.Forms.Cursors.Default
        Me.pcIE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pcIE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.pcIE.Location = New System.Drawing.Point(8, 56)
        Me.pcIE.Name = "pcIE"
        Me.pcIE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pcIE.Size = New System.Drawing.Size(33, 33)
        Me.pcIE.TabIndex = 7
        Me.pcIE.TabStop = False
        '
        'pcFF
        '
        Me.pcFF.BackColor = System.Drawing.SystemColors.Control
        Me.pcFF.Cursor = System.Windows.Forms.Cursors.Default
        Me.pcFF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pcFF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.pcFF.Location = New System.Drawing.Point(8, 96)
        Me.pcFF.Name = "pcFF"
        Me.pcFF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pcFF.Size = New System.Drawing.Size(33, 33)
        Me.pcFF.TabIndex = 6
        Me.pcFF.TabStop = False
        '
        'pcChrome
        '
        Me.pcChrome.BackColor = System.Drawing.SystemColors.Control
        Me.pcChrome.Cursor = System.Windows.Forms.Cursors.Default
        Me.pcChrome.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pcChrome.ForeColor = System.Drawing.SystemColors.WindowText
        Me.pcChrome.Location = New System.Drawing.Point(8, 136)
        Me.pcChrome.Name = "pcChrome"
        Me.pcChrome.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pcChrome.Size = New System.Drawing.Size(33, 33)
        Me.pcChrome.TabIndex = 5
        Me.pcChrome.TabStop = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 5000
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 49)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(537, 17)
        Me.Label7.TabIndex = 20
        Me.Label7.Text = "Check one or more of the boxes below, then click the ""Build Bookmark List"" button" & _
            " to build a list of bookmarks."
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(497, 17)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "You can create custom speech commands from browser bookmarks and Del.icio.us book" & _
            "marks.  "
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(457, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Instructions: "
        '
        'frmImport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(546, 318)
        Me.Controls.Add(Me.Picture3)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImport"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Create a Custom Speech Command From a Bookmark"
        Me.Picture3.ResumeLayout(False)
        Me.Picture2.ResumeLayout(False)
        Me.Picture2.PerformLayout()
        Me.Picture1.ResumeLayout(False)
        CType(Me.pcDL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcIE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcChrome, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
