<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class z_frmAPINew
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
	Public WithEvents optValueDictation As System.Windows.Forms.RadioButton
	Public WithEvents optValueParameter As System.Windows.Forms.RadioButton
	Public WithEvents Picture4 As System.Windows.Forms.Panel
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdSave As System.Windows.Forms.Button
	Public CommonDialog1Open As System.Windows.Forms.OpenFileDialog
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(z_frmAPINew))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdBrowse = New System.Windows.Forms.Button()
        Me.Picture4 = New System.Windows.Forms.Panel()
        Me.optValueDictation = New System.Windows.Forms.RadioButton()
        Me.optValueParameter = New System.Windows.Forms.RadioButton()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.CommonDialog1Open = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtWebsite = New System.Windows.Forms.TextBox()
        Me.optRunURL = New System.Windows.Forms.RadioButton()
        Me.optRunProgram = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtVoiceCommand = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtQuitCommand = New System.Windows.Forms.TextBox()
        Me.OptModeGame = New System.Windows.Forms.RadioButton()
        Me.optModeSearch = New System.Windows.Forms.RadioButton()
        Me.lblQuitCommand = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtReplacementPattern = New System.Windows.Forms.TextBox()
        Me.optParamAppend = New System.Windows.Forms.RadioButton()
        Me.optParamSubstitute = New System.Windows.Forms.RadioButton()
        Me.lblReplacementPattern = New System.Windows.Forms.Label()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Picture4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdBrowse
        '
        Me.cmdBrowse.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBrowse.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBrowse.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBrowse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBrowse.Location = New System.Drawing.Point(114, 49)
        Me.cmdBrowse.Name = "cmdBrowse"
        Me.cmdBrowse.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdBrowse.Size = New System.Drawing.Size(100, 25)
        Me.cmdBrowse.TabIndex = 1
        Me.cmdBrowse.Text = "Select A Program"
        Me.ToolTip1.SetToolTip(Me.cmdBrowse, "If you selected ""Run A Program"" in the previous step, then click here to select w" & _
                "hich program to open")
        Me.cmdBrowse.UseVisualStyleBackColor = False
        Me.cmdBrowse.Visible = False
        '
        'Picture4
        '
        Me.Picture4.BackColor = System.Drawing.SystemColors.Window
        Me.Picture4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Picture4.Controls.Add(Me.optValueDictation)
        Me.Picture4.Controls.Add(Me.optValueParameter)
        Me.Picture4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Picture4.Location = New System.Drawing.Point(206, 624)
        Me.Picture4.Name = "Picture4"
        Me.Picture4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture4.Size = New System.Drawing.Size(234, 26)
        Me.Picture4.TabIndex = 22
        Me.Picture4.TabStop = True
        Me.Picture4.Visible = False
        '
        'optValueDictation
        '
        Me.optValueDictation.BackColor = System.Drawing.Color.White
        Me.optValueDictation.Cursor = System.Windows.Forms.Cursors.Default
        Me.optValueDictation.Enabled = False
        Me.optValueDictation.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optValueDictation.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optValueDictation.Location = New System.Drawing.Point(139, 3)
        Me.optValueDictation.Name = "optValueDictation"
        Me.optValueDictation.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optValueDictation.Size = New System.Drawing.Size(94, 25)
        Me.optValueDictation.TabIndex = 8
        Me.optValueDictation.TabStop = True
        Me.optValueDictation.Text = "Dictation (Use dictation to pass in parameter to program or url)"
        Me.optValueDictation.UseVisualStyleBackColor = False
        '
        'optValueParameter
        '
        Me.optValueParameter.BackColor = System.Drawing.Color.White
        Me.optValueParameter.Checked = True
        Me.optValueParameter.Cursor = System.Windows.Forms.Cursors.Default
        Me.optValueParameter.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optValueParameter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optValueParameter.Location = New System.Drawing.Point(6, 3)
        Me.optValueParameter.Name = "optValueParameter"
        Me.optValueParameter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optValueParameter.Size = New System.Drawing.Size(103, 25)
        Me.optValueParameter.TabIndex = 7
        Me.optValueParameter.TabStop = True
        Me.optValueParameter.Text = "Parameter (For each command, pre-set the parameter passed to a program or url)"
        Me.optValueParameter.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(110, 624)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(84, 33)
        Me.cmdCancel.TabIndex = 6
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Location = New System.Drawing.Point(23, 624)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSave.Size = New System.Drawing.Size(81, 33)
        Me.cmdSave.TabIndex = 5
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtWebsite)
        Me.GroupBox1.Controls.Add(Me.cmdBrowse)
        Me.GroupBox1.Controls.Add(Me.optRunURL)
        Me.GroupBox1.Controls.Add(Me.optRunProgram)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox1.Location = New System.Drawing.Point(19, 164)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(558, 168)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Step 3:  What Program/URL Will The Speech Command In Step 2 Trigger?"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Firebrick
        Me.Label6.Location = New System.Drawing.Point(16, 147)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(455, 14)
        Me.Label6.TabIndex = 33
        Me.Label6.Text = "(BE CAREFUL ENTERING THIS - and don't forget to add quotes to the program path if " & _
            "needed)"
        '
        'txtWebsite
        '
        Me.txtWebsite.AcceptsReturn = True
        Me.txtWebsite.BackColor = System.Drawing.SystemColors.Window
        Me.txtWebsite.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWebsite.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWebsite.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWebsite.Location = New System.Drawing.Point(16, 124)
        Me.txtWebsite.MaxLength = 0
        Me.txtWebsite.Name = "txtWebsite"
        Me.txtWebsite.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWebsite.Size = New System.Drawing.Size(433, 20)
        Me.txtWebsite.TabIndex = 3
        '
        'optRunURL
        '
        Me.optRunURL.BackColor = System.Drawing.Color.White
        Me.optRunURL.Cursor = System.Windows.Forms.Cursors.Default
        Me.optRunURL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRunURL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRunURL.Location = New System.Drawing.Point(16, 73)
        Me.optRunURL.Name = "optRunURL"
        Me.optRunURL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optRunURL.Size = New System.Drawing.Size(401, 25)
        Me.optRunURL.TabIndex = 2
        Me.optRunURL.TabStop = True
        Me.optRunURL.Text = "Go to a website"
        Me.optRunURL.UseVisualStyleBackColor = False
        '
        'optRunProgram
        '
        Me.optRunProgram.BackColor = System.Drawing.Color.White
        Me.optRunProgram.Checked = True
        Me.optRunProgram.Cursor = System.Windows.Forms.Cursors.Default
        Me.optRunProgram.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRunProgram.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRunProgram.Location = New System.Drawing.Point(16, 49)
        Me.optRunProgram.Name = "optRunProgram"
        Me.optRunProgram.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optRunProgram.Size = New System.Drawing.Size(401, 25)
        Me.optRunProgram.TabIndex = 0
        Me.optRunProgram.TabStop = True
        Me.optRunProgram.Text = "Run a program"
        Me.optRunProgram.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Enabled = False
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(16, 25)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(361, 21)
        Me.Label5.TabIndex = 32
        Me.Label5.Text = "You can change this later for specific API commands"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(16, 108)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(244, 17)
        Me.Label4.TabIndex = 31
        Me.Label4.Text = "Program path or website triggered:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtDescription)
        Me.GroupBox2.Controls.Add(Me.txtName)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox2.Location = New System.Drawing.Point(19, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(558, 79)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Step 1: Describe The New API Profile"
        '
        'txtDescription
        '
        Me.txtDescription.AcceptsReturn = True
        Me.txtDescription.BackColor = System.Drawing.SystemColors.Window
        Me.txtDescription.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDescription.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescription.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDescription.Location = New System.Drawing.Point(275, 51)
        Me.txtDescription.MaxLength = 0
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDescription.Size = New System.Drawing.Size(180, 20)
        Me.txtDescription.TabIndex = 1
        '
        'txtName
        '
        Me.txtName.AcceptsReturn = True
        Me.txtName.BackColor = System.Drawing.SystemColors.Window
        Me.txtName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtName.Location = New System.Drawing.Point(275, 25)
        Me.txtName.MaxLength = 0
        Me.txtName.Name = "txtName"
        Me.txtName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtName.Size = New System.Drawing.Size(180, 20)
        Me.txtName.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(137, 17)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "API profile description:"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(137, 17)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "API profile name:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtVoiceCommand)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox3.Location = New System.Drawing.Point(19, 102)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(558, 48)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Step 2:  Type The Speech Command Which Will Trigger The API Profile"
        '
        'txtVoiceCommand
        '
        Me.txtVoiceCommand.AcceptsReturn = True
        Me.txtVoiceCommand.BackColor = System.Drawing.SystemColors.Window
        Me.txtVoiceCommand.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtVoiceCommand.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVoiceCommand.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVoiceCommand.Location = New System.Drawing.Point(273, 20)
        Me.txtVoiceCommand.MaxLength = 0
        Me.txtVoiceCommand.Name = "txtVoiceCommand"
        Me.txtVoiceCommand.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtVoiceCommand.Size = New System.Drawing.Size(180, 20)
        Me.txtVoiceCommand.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(6, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(254, 20)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "Speech command:"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtQuitCommand)
        Me.GroupBox4.Controls.Add(Me.OptModeGame)
        Me.GroupBox4.Controls.Add(Me.optModeSearch)
        Me.GroupBox4.Controls.Add(Me.lblQuitCommand)
        Me.GroupBox4.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox4.Location = New System.Drawing.Point(20, 478)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(558, 137)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Step 5: Select The Method Used To Start && Stop The API Profile"
        '
        'txtQuitCommand
        '
        Me.txtQuitCommand.AcceptsReturn = True
        Me.txtQuitCommand.BackColor = System.Drawing.SystemColors.Window
        Me.txtQuitCommand.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtQuitCommand.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQuitCommand.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtQuitCommand.Location = New System.Drawing.Point(41, 68)
        Me.txtQuitCommand.MaxLength = 0
        Me.txtQuitCommand.Name = "txtQuitCommand"
        Me.txtQuitCommand.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtQuitCommand.Size = New System.Drawing.Size(281, 20)
        Me.txtQuitCommand.TabIndex = 1
        '
        'OptModeGame
        '
        Me.OptModeGame.BackColor = System.Drawing.Color.White
        Me.OptModeGame.Checked = True
        Me.OptModeGame.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptModeGame.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptModeGame.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptModeGame.Location = New System.Drawing.Point(19, 19)
        Me.OptModeGame.Name = "OptModeGame"
        Me.OptModeGame.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptModeGame.Size = New System.Drawing.Size(530, 29)
        Me.OptModeGame.TabIndex = 0
        Me.OptModeGame.TabStop = True
        Me.OptModeGame.Text = "Like a gaming profile - trigger the API, and the daltavo keeps listening to that pro" & _
            "file until you tell it to stop"
        Me.OptModeGame.UseVisualStyleBackColor = False
        '
        'optModeSearch
        '
        Me.optModeSearch.BackColor = System.Drawing.Color.White
        Me.optModeSearch.Cursor = System.Windows.Forms.Cursors.Default
        Me.optModeSearch.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optModeSearch.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optModeSearch.Location = New System.Drawing.Point(20, 97)
        Me.optModeSearch.Name = "optModeSearch"
        Me.optModeSearch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optModeSearch.Size = New System.Drawing.Size(471, 32)
        Me.optModeSearch.TabIndex = 2
        Me.optModeSearch.TabStop = True
        Me.optModeSearch.Text = "Like Voice Search - trigger the API, pass it a parameter then daltavo stops listenin" & _
            "g for the API"
        Me.optModeSearch.UseVisualStyleBackColor = False
        '
        'lblQuitCommand
        '
        Me.lblQuitCommand.BackColor = System.Drawing.Color.White
        Me.lblQuitCommand.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblQuitCommand.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuitCommand.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblQuitCommand.Location = New System.Drawing.Point(38, 51)
        Me.lblQuitCommand.Name = "lblQuitCommand"
        Me.lblQuitCommand.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblQuitCommand.Size = New System.Drawing.Size(380, 25)
        Me.lblQuitCommand.TabIndex = 31
        Me.lblQuitCommand.Text = "This speech command will exit the API profile:"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtReplacementPattern)
        Me.GroupBox5.Controls.Add(Me.optParamAppend)
        Me.GroupBox5.Controls.Add(Me.optParamSubstitute)
        Me.GroupBox5.Controls.Add(Me.lblReplacementPattern)
        Me.GroupBox5.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox5.Location = New System.Drawing.Point(20, 347)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(558, 114)
        Me.GroupBox5.TabIndex = 3
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Step 4: Select How The API Passes Information To The Program/URL Selected In Step" & _
            " 3"
        '
        'txtReplacementPattern
        '
        Me.txtReplacementPattern.AcceptsReturn = True
        Me.txtReplacementPattern.BackColor = System.Drawing.SystemColors.Window
        Me.txtReplacementPattern.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtReplacementPattern.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReplacementPattern.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtReplacementPattern.Location = New System.Drawing.Point(34, 87)
        Me.txtReplacementPattern.MaxLength = 0
        Me.txtReplacementPattern.Name = "txtReplacementPattern"
        Me.txtReplacementPattern.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtReplacementPattern.Size = New System.Drawing.Size(273, 20)
        Me.txtReplacementPattern.TabIndex = 2
        Me.txtReplacementPattern.Visible = False
        '
        'optParamAppend
        '
        Me.optParamAppend.BackColor = System.Drawing.Color.White
        Me.optParamAppend.Checked = True
        Me.optParamAppend.Cursor = System.Windows.Forms.Cursors.Default
        Me.optParamAppend.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optParamAppend.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optParamAppend.Location = New System.Drawing.Point(17, 19)
        Me.optParamAppend.Name = "optParamAppend"
        Me.optParamAppend.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optParamAppend.Size = New System.Drawing.Size(401, 25)
        Me.optParamAppend.TabIndex = 0
        Me.optParamAppend.TabStop = True
        Me.optParamAppend.Text = "It will add it to the end of a program or URL"
        Me.optParamAppend.UseVisualStyleBackColor = False
        '
        'optParamSubstitute
        '
        Me.optParamSubstitute.BackColor = System.Drawing.Color.White
        Me.optParamSubstitute.Cursor = System.Windows.Forms.Cursors.Default
        Me.optParamSubstitute.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optParamSubstitute.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optParamSubstitute.Location = New System.Drawing.Point(17, 41)
        Me.optParamSubstitute.Name = "optParamSubstitute"
        Me.optParamSubstitute.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optParamSubstitute.Size = New System.Drawing.Size(401, 25)
        Me.optParamSubstitute.TabIndex = 1
        Me.optParamSubstitute.TabStop = True
        Me.optParamSubstitute.Text = "It will replace a dummy string in the program's path or the URL"
        Me.optParamSubstitute.UseVisualStyleBackColor = False
        '
        'lblReplacementPattern
        '
        Me.lblReplacementPattern.BackColor = System.Drawing.Color.White
        Me.lblReplacementPattern.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblReplacementPattern.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReplacementPattern.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblReplacementPattern.Location = New System.Drawing.Point(34, 69)
        Me.lblReplacementPattern.Name = "lblReplacementPattern"
        Me.lblReplacementPattern.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblReplacementPattern.Size = New System.Drawing.Size(415, 19)
        Me.lblReplacementPattern.TabIndex = 30
        Me.lblReplacementPattern.Text = "Dummy string that will be replaced (this must be part of the path or URL in step " & _
            "3):"
        Me.lblReplacementPattern.Visible = False
        '
        'btnHelp
        '
        Me.btnHelp.BackColor = System.Drawing.SystemColors.Control
        Me.btnHelp.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnHelp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnHelp.Location = New System.Drawing.Point(495, 624)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnHelp.Size = New System.Drawing.Size(84, 33)
        Me.btnHelp.TabIndex = 7
        Me.btnHelp.Text = "API Help"
        Me.btnHelp.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'frmAPINew
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(585, 667)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Picture4)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 30)
        Me.Name = "frmAPINew"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Create A New API Profile"
        Me.Picture4.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents txtWebsite As System.Windows.Forms.TextBox
    Public WithEvents cmdBrowse As System.Windows.Forms.Button
    Public WithEvents optRunURL As System.Windows.Forms.RadioButton
    Public WithEvents optRunProgram As System.Windows.Forms.RadioButton
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Public WithEvents txtDescription As System.Windows.Forms.TextBox
    Public WithEvents txtName As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Public WithEvents txtVoiceCommand As System.Windows.Forms.TextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Public WithEvents txtQuitCommand As System.Windows.Forms.TextBox
    Public WithEvents OptModeGame As System.Windows.Forms.RadioButton
    Public WithEvents optModeSearch As System.Windows.Forms.RadioButton
    Public WithEvents lblQuitCommand As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Public WithEvents txtReplacementPattern As System.Windows.Forms.TextBox
    Public WithEvents optParamAppend As System.Windows.Forms.RadioButton
    Public WithEvents optParamSubstitute As System.Windows.Forms.RadioButton
    Public WithEvents lblReplacementPattern As System.Windows.Forms.Label
    Public WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
#End Region 
End Class
