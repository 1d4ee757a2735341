<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportExportProfile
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
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportExportProfile))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabStrip1 = New System.Windows.Forms.TabControl
        Me.Import = New System.Windows.Forms.TabPage
        Me.pctGet = New System.Windows.Forms.Panel
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser
        Me.Share = New System.Windows.Forms.TabPage
        Me.pctShare = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboGenre = New System.Windows.Forms.ComboBox
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.txtProfilePassword = New System.Windows.Forms.TextBox
        Me.txtProfileKeywords = New System.Windows.Forms.TextBox
        Me.txtProfileDescription = New System.Windows.Forms.TextBox
        Me.txtProfileSummary = New System.Windows.Forms.TextBox
        Me.txtProfileName = New System.Windows.Forms.TextBox
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.btnShare = New System.Windows.Forms.Button
        Me.lboxGamingProfiles = New System.Windows.Forms.ListBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.TabStrip1.SuspendLayout()
        Me.Import.SuspendLayout()
        Me.pctGet.SuspendLayout()
        Me.Share.SuspendLayout()
        Me.pctShare.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabStrip1
        '
        Me.TabStrip1.Alignment = System.Windows.Forms.TabAlignment.Left
        Me.TabStrip1.Controls.Add(Me.Import)
        Me.TabStrip1.Controls.Add(Me.Share)
        Me.TabStrip1.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.TabStrip1.ItemSize = New System.Drawing.Size(25, 100)
        Me.TabStrip1.Location = New System.Drawing.Point(8, 31)
        Me.TabStrip1.Multiline = True
        Me.TabStrip1.Name = "TabStrip1"
        Me.TabStrip1.SelectedIndex = 0
        Me.TabStrip1.Size = New System.Drawing.Size(894, 625)
        Me.TabStrip1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabStrip1.TabIndex = 1
        '
        'Import
        '
        Me.Import.Controls.Add(Me.pctGet)
        Me.Import.Location = New System.Drawing.Point(104, 4)
        Me.Import.Name = "Import"
        Me.Import.Padding = New System.Windows.Forms.Padding(3)
        Me.Import.Size = New System.Drawing.Size(786, 617)
        Me.Import.TabIndex = 0
        Me.Import.Text = "Get More Profiles"
        Me.Import.UseVisualStyleBackColor = True
        '
        'pctGet
        '
        Me.pctGet.BackColor = System.Drawing.SystemColors.Control
        Me.pctGet.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pctGet.Controls.Add(Me.WebBrowser1)
        Me.pctGet.Cursor = System.Windows.Forms.Cursors.Default
        Me.pctGet.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pctGet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pctGet.Location = New System.Drawing.Point(0, 0)
        Me.pctGet.Name = "pctGet"
        Me.pctGet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pctGet.Size = New System.Drawing.Size(786, 617)
        Me.pctGet.TabIndex = 19
        Me.pctGet.TabStop = True
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 1)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(784, 614)
        Me.WebBrowser1.TabIndex = 17
        '
        'Share
        '
        Me.Share.Controls.Add(Me.pctShare)
        Me.Share.Location = New System.Drawing.Point(104, 4)
        Me.Share.Name = "Share"
        Me.Share.Padding = New System.Windows.Forms.Padding(3)
        Me.Share.Size = New System.Drawing.Size(786, 617)
        Me.Share.TabIndex = 1
        Me.Share.Text = "Share A Profile"
        Me.Share.UseVisualStyleBackColor = True
        '
        'pctShare
        '
        Me.pctShare.BackColor = System.Drawing.SystemColors.Control
        Me.pctShare.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pctShare.Controls.Add(Me.Label1)
        Me.pctShare.Controls.Add(Me.cboGenre)
        Me.pctShare.Controls.Add(Me.LinkLabel1)
        Me.pctShare.Controls.Add(Me.txtProfilePassword)
        Me.pctShare.Controls.Add(Me.txtProfileKeywords)
        Me.pctShare.Controls.Add(Me.txtProfileDescription)
        Me.pctShare.Controls.Add(Me.txtProfileSummary)
        Me.pctShare.Controls.Add(Me.txtProfileName)
        Me.pctShare.Controls.Add(Me.txtEmail)
        Me.pctShare.Controls.Add(Me.btnShare)
        Me.pctShare.Controls.Add(Me.lboxGamingProfiles)
        Me.pctShare.Controls.Add(Me.Label15)
        Me.pctShare.Controls.Add(Me.Label14)
        Me.pctShare.Controls.Add(Me.Label13)
        Me.pctShare.Controls.Add(Me.Label11)
        Me.pctShare.Controls.Add(Me.Label4)
        Me.pctShare.Controls.Add(Me.Label10)
        Me.pctShare.Controls.Add(Me.Label9)
        Me.pctShare.Controls.Add(Me.Label8)
        Me.pctShare.Controls.Add(Me.Label7)
        Me.pctShare.Controls.Add(Me.Label3)
        Me.pctShare.Cursor = System.Windows.Forms.Cursors.Default
        Me.pctShare.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pctShare.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pctShare.Location = New System.Drawing.Point(0, 0)
        Me.pctShare.Name = "pctShare"
        Me.pctShare.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pctShare.Size = New System.Drawing.Size(727, 441)
        Me.pctShare.TabIndex = 18
        Me.pctShare.TabStop = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(184, 330)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(90, 25)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Program Genre:"
        '
        'cboGenre
        '
        Me.cboGenre.FormattingEnabled = True
        Me.cboGenre.Location = New System.Drawing.Point(280, 331)
        Me.cboGenre.Name = "cboGenre"
        Me.cboGenre.Size = New System.Drawing.Size(313, 22)
        Me.cboGenre.TabIndex = 6
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(184, 87)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(160, 14)
        Me.LinkLabel1.TabIndex = 1
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Click here to create an account."
        '
        'txtProfilePassword
        '
        Me.txtProfilePassword.AcceptsReturn = True
        Me.txtProfilePassword.BackColor = System.Drawing.SystemColors.Window
        Me.txtProfilePassword.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtProfilePassword.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProfilePassword.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtProfilePassword.Location = New System.Drawing.Point(280, 136)
        Me.txtProfilePassword.MaxLength = 0
        Me.txtProfilePassword.Name = "txtProfilePassword"
        Me.txtProfilePassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtProfilePassword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtProfilePassword.Size = New System.Drawing.Size(153, 20)
        Me.txtProfilePassword.TabIndex = 2
        '
        'txtProfileKeywords
        '
        Me.txtProfileKeywords.AcceptsReturn = True
        Me.txtProfileKeywords.BackColor = System.Drawing.SystemColors.Window
        Me.txtProfileKeywords.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtProfileKeywords.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProfileKeywords.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtProfileKeywords.Location = New System.Drawing.Point(280, 364)
        Me.txtProfileKeywords.MaxLength = 0
        Me.txtProfileKeywords.Name = "txtProfileKeywords"
        Me.txtProfileKeywords.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtProfileKeywords.Size = New System.Drawing.Size(313, 20)
        Me.txtProfileKeywords.TabIndex = 7
        '
        'txtProfileDescription
        '
        Me.txtProfileDescription.AcceptsReturn = True
        Me.txtProfileDescription.BackColor = System.Drawing.SystemColors.Window
        Me.txtProfileDescription.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtProfileDescription.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProfileDescription.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtProfileDescription.Location = New System.Drawing.Point(280, 256)
        Me.txtProfileDescription.MaxLength = 0
        Me.txtProfileDescription.Multiline = True
        Me.txtProfileDescription.Name = "txtProfileDescription"
        Me.txtProfileDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtProfileDescription.Size = New System.Drawing.Size(313, 65)
        Me.txtProfileDescription.TabIndex = 5
        '
        'txtProfileSummary
        '
        Me.txtProfileSummary.AcceptsReturn = True
        Me.txtProfileSummary.BackColor = System.Drawing.SystemColors.Window
        Me.txtProfileSummary.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtProfileSummary.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProfileSummary.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtProfileSummary.Location = New System.Drawing.Point(280, 224)
        Me.txtProfileSummary.MaxLength = 0
        Me.txtProfileSummary.Name = "txtProfileSummary"
        Me.txtProfileSummary.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtProfileSummary.Size = New System.Drawing.Size(313, 20)
        Me.txtProfileSummary.TabIndex = 4
        '
        'txtProfileName
        '
        Me.txtProfileName.AcceptsReturn = True
        Me.txtProfileName.BackColor = System.Drawing.SystemColors.Window
        Me.txtProfileName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtProfileName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProfileName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtProfileName.Location = New System.Drawing.Point(280, 192)
        Me.txtProfileName.MaxLength = 0
        Me.txtProfileName.Name = "txtProfileName"
        Me.txtProfileName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtProfileName.Size = New System.Drawing.Size(313, 20)
        Me.txtProfileName.TabIndex = 3
        '
        'txtEmail
        '
        Me.txtEmail.AcceptsReturn = True
        Me.txtEmail.BackColor = System.Drawing.SystemColors.Window
        Me.txtEmail.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEmail.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEmail.Location = New System.Drawing.Point(280, 104)
        Me.txtEmail.MaxLength = 0
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEmail.Size = New System.Drawing.Size(153, 20)
        Me.txtEmail.TabIndex = 1
        '
        'btnShare
        '
        Me.btnShare.BackColor = System.Drawing.SystemColors.Control
        Me.btnShare.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnShare.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShare.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnShare.Location = New System.Drawing.Point(280, 395)
        Me.btnShare.Name = "btnShare"
        Me.btnShare.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnShare.Size = New System.Drawing.Size(78, 33)
        Me.btnShare.TabIndex = 8
        Me.btnShare.Text = "Share Profile"
        Me.btnShare.UseVisualStyleBackColor = False
        '
        'lboxGamingProfiles
        '
        Me.lboxGamingProfiles.BackColor = System.Drawing.SystemColors.Window
        Me.lboxGamingProfiles.Cursor = System.Windows.Forms.Cursors.Default
        Me.lboxGamingProfiles.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lboxGamingProfiles.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lboxGamingProfiles.ItemHeight = 14
        Me.lboxGamingProfiles.Location = New System.Drawing.Point(16, 8)
        Me.lboxGamingProfiles.Name = "lboxGamingProfiles"
        Me.lboxGamingProfiles.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lboxGamingProfiles.Size = New System.Drawing.Size(153, 312)
        Me.lboxGamingProfiles.TabIndex = 0
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(184, 144)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(97, 17)
        Me.Label15.TabIndex = 26
        Me.Label15.Text = "Password:"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(184, 364)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(89, 50)
        Me.Label14.TabIndex = 25
        Me.Label14.Text = "Category / Keyword Tags:"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(184, 168)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(409, 17)
        Me.Label13.TabIndex = 24
        Me.Label13.Text = "The information below will be listed on the website with the download link:"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(184, 72)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(430, 17)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "You will need to create an account before you can share your first profile."
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(184, 256)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(81, 39)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "Profile Full Description:"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(184, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(535, 48)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = resources.GetString("Label10.Text")
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(184, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(409, 17)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Share Your Gaming/Application  Profile With The World"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(184, 232)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(89, 17)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Profile Summary:"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(184, 200)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(81, 17)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Profile Name:"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(184, 112)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(81, 25)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Email:"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(110, 9)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(60, 19)
        Me.lblTitle.TabIndex = 11
        Me.lblTitle.Text = "Label5"
        '
        'frmImportExportProfile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(906, 657)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.TabStrip1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 30)
        Me.Name = "frmImportExportProfile"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Get And Share More Gaming/Application  Profiles -  (c) 2006-11 Voice Tech Group," & _
            " Inc. All Rights Reserved. Patent Pending."
        Me.TabStrip1.ResumeLayout(False)
        Me.Import.ResumeLayout(False)
        Me.pctGet.ResumeLayout(False)
        Me.Share.ResumeLayout(False)
        Me.pctShare.ResumeLayout(False)
        Me.pctShare.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabStrip1 As System.Windows.Forms.TabControl
    Friend WithEvents Import As System.Windows.Forms.TabPage
    Friend WithEvents Share As System.Windows.Forms.TabPage
    Public WithEvents pctShare As System.Windows.Forms.Panel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Public WithEvents txtProfilePassword As System.Windows.Forms.TextBox
    Public WithEvents txtProfileKeywords As System.Windows.Forms.TextBox
    Public WithEvents txtProfileDescription As System.Windows.Forms.TextBox
    Public WithEvents txtProfileSummary As System.Windows.Forms.TextBox
    Public WithEvents txtProfileName As System.Windows.Forms.TextBox
    Public WithEvents txtEmail As System.Windows.Forms.TextBox
    Public WithEvents btnShare As System.Windows.Forms.Button
    Public WithEvents lboxGamingProfiles As System.Windows.Forms.ListBox
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents pctGet As System.Windows.Forms.Panel
    Public WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboGenre As System.Windows.Forms.ComboBox
#End Region
End Class
