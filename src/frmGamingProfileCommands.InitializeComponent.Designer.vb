Partial Class frmGamingProfileCommands
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGamingProfileCommands))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pctNew = New System.Windows.Forms.Panel()
        Me.pctKeyCombination = New System.Windows.Forms.Panel()
        Me.btnDelete2 = New System.Windows.Forms.Button()
        Me.btnCombAdvanced = New System.Windows.Forms.Button()
        Me.cboCombDuration1 = New System.Windows.Forms.ComboBox()
        Me.btnSaveCombination = New System.Windows.Forms.Button()
        Me.lblDuration2 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.pctSingleKey = New System.Windows.Forms.Panel()
        Me.btnDelete1 = New System.Windows.Forms.Button()
        Me.cboSingleDuration = New System.Windows.Forms.ComboBox()
        Me.btnSaveKey = New System.Windows.Forms.Button()
        Me._Label_2 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.pctMacro = New System.Windows.Forms.Panel()
        Me.btnDelete3 = New System.Windows.Forms.Button()
        Me.Picture = New System.Windows.Forms.PictureBox()
        Me.txtMacroCommand = New System.Windows.Forms.TextBox()
        Me.btnTroubleshootMacro = New System.Windows.Forms.Button()
        Me.btnSaveMacro = New System.Windows.Forms.Button()
        Me.lblMacroDuration1 = New System.Windows.Forms.Label()
        Me.lblMacroDuration2 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtVoiceCommand = New System.Windows.Forms.TextBox()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.pctCommandType = New System.Windows.Forms.Panel()
        Me.optSingleKey = New System.Windows.Forms.RadioButton()
        Me.optAdvancedKeystroke = New System.Windows.Forms.RadioButton()
        Me.optKeyCombination = New System.Windows.Forms.RadioButton()
        Me.optMacro = New System.Windows.Forms.RadioButton()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lstViewGaming = New System.Windows.Forms.ListView()
        Me.imgListKeyboard = New System.Windows.Forms.ImageList(Me.components)
        Me.pctMessage = New System.Windows.Forms.Panel()
        Me.lbltextmessagetitle = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.pctDefault = New System.Windows.Forms.Panel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.lblQuitCommand = New System.Windows.Forms.Label()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnPrintProfile = New System.Windows.Forms.Button()
        Me.lblInstructions = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblStartCommand = New System.Windows.Forms.Label()
        Me.pctNew.SuspendLayout()
        Me.pctKeyCombination.SuspendLayout()
        Me.pctSingleKey.SuspendLayout()
        Me.pctMacro.SuspendLayout()
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pctCommandType.SuspendLayout()
        Me.pctMessage.SuspendLayout()
        Me.pctDefault.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pctNew
        '
        Me.pctNew.BackColor = System.Drawing.Color.White
        Me.pctNew.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pctNew.Controls.Add(Me.pctKeyCombination)
        Me.pctNew.Controls.Add(Me.pctSingleKey)
        Me.pctNew.Controls.Add(Me.pctMacro)
        Me.pctNew.Controls.Add(Me.txtVoiceCommand)
        Me.pctNew.Controls.Add(Me.txtDescription)
        Me.pctNew.Controls.Add(Me.pctCommandType)
        Me.pctNew.Controls.Add(Me.Label2)
        Me.pctNew.Controls.Add(Me.Label3)
        Me.pctNew.Cursor = System.Windows.Forms.Cursors.Default
        Me.pctNew.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pctNew.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pctNew.Location = New System.Drawing.Point(393, 68)
        Me.pctNew.Name = "pctNew"
        Me.pctNew.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pctNew.Size = New System.Drawing.Size(431, 521)
        Me.pctNew.TabIndex = 4
        Me.pctNew.TabStop = True
        Me.pctNew.Visible = False
        '
        'pctKeyCombination
        '
        Me.pctKeyCombination.BackColor = System.Drawing.Color.White
        Me.pctKeyCombination.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pctKeyCombination.Controls.Add(Me.btnDelete2)
        Me.pctKeyCombination.Controls.Add(Me.btnCombAdvanced)
        Me.pctKeyCombination.Controls.Add(Me.cboCombDuration1)
        Me.pctKeyCombination.Controls.Add(Me.btnSaveCombination)
        Me.pctKeyCombination.Controls.Add(Me.lblDuration2)
        Me.pctKeyCombination.Controls.Add(Me.Label19)
        Me.pctKeyCombination.Controls.Add(Me.Label11)
        Me.pctKeyCombination.Controls.Add(Me.Label14)
        Me.pctKeyCombination.Controls.Add(Me.Label15)
        Me.pctKeyCombination.Controls.Add(Me.Label13)
        Me.pctKeyCombination.Controls.Add(Me.Label10)
        Me.pctKeyCombination.Cursor = System.Windows.Forms.Cursors.Default
        Me.pctKeyCombination.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pctKeyCombination.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pctKeyCombination.Location = New System.Drawing.Point(8, 176)
        Me.pctKeyCombination.Name = "pctKeyCombination"
        Me.pctKeyCombination.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pctKeyCombination.Size = New System.Drawing.Size(413, 337)
        Me.pctKeyCombination.TabIndex = 32
        Me.pctKeyCombination.TabStop = True
        '
        'btnDelete2
        '
        Me.btnDelete2.BackColor = System.Drawing.SystemColors.Control
        Me.btnDelete2.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnDelete2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete2.ForeColor = System.Drawing.Color.Firebrick
        Me.btnDelete2.Location = New System.Drawing.Point(169, 280)
        Me.btnDelete2.Name = "btnDelete2"
        Me.btnDelete2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnDelete2.Size = New System.Drawing.Size(57, 25)
        Me.btnDelete2.TabIndex = 2
        Me.btnDelete2.Text = "Delete"
        Me.btnDelete2.UseVisualStyleBackColor = False
        '
        'btnCombAdvanced
        '
        Me.btnCombAdvanced.BackColor = System.Drawing.SystemColors.Control
        Me.btnCombAdvanced.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCombAdvanced.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCombAdvanced.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCombAdvanced.Location = New System.Drawing.Point(296, 280)
        Me.btnCombAdvanced.Name = "btnCombAdvanced"
        Me.btnCombAdvanced.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCombAdvanced.Size = New System.Drawing.Size(87, 25)
        Me.btnCombAdvanced.TabIndex = 3
        Me.btnCombAdvanced.Text = "Troubleshoot"
        Me.btnCombAdvanced.UseVisualStyleBackColor = False
        '
        'cboCombDuration1
        '
        Me.cboCombDuration1.BackColor = System.Drawing.SystemColors.Window
        Me.cboCombDuration1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboCombDuration1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCombDuration1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboCombDuration1.Location = New System.Drawing.Point(113, 39)
        Me.cboCombDuration1.Name = "cboCombDuration1"
        Me.cboCombDuration1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboCombDuration1.Size = New System.Drawing.Size(121, 22)
        Me.cboCombDuration1.TabIndex = 0
        Me.cboCombDuration1.Text = "cboCombDuration1"
        '
        'btnSaveCombination
        '
        Me.btnSaveCombination.BackColor = System.Drawing.SystemColors.Control
        Me.btnSaveCombination.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSaveCombination.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveCombination.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSaveCombination.Location = New System.Drawing.Point(103, 280)
        Me.btnSaveCombination.Name = "btnSaveCombination"
        Me.btnSaveCombination.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSaveCombination.Size = New System.Drawing.Size(57, 25)
        Me.btnSaveCombination.TabIndex = 1
        Me.btnSaveCombination.Text = "Save"
        Me.btnSaveCombination.UseVisualStyleBackColor = False
        '
        'lblDuration2
        '
        Me.lblDuration2.BackColor = System.Drawing.Color.White
        Me.lblDuration2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDuration2.Enabled = False
        Me.lblDuration2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDuration2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDuration2.Location = New System.Drawing.Point(8, 304)
        Me.lblDuration2.Name = "lblDuration2"
        Me.lblDuration2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDuration2.Size = New System.Drawing.Size(89, 17)
        Me.lblDuration2.TabIndex = 53
        Me.lblDuration2.Text = "Instantaneous"
        Me.lblDuration2.Visible = False
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.White
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(8, 42)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(121, 22)
        Me.Label19.TabIndex = 52
        Me.Label19.Text = "Keypress Duration:"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.White
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(240, 41)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(160, 32)
        Me.Label11.TabIndex = 51
        Me.Label11.Text = "For how long should the key combination be held down?"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.White
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(8, 8)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(376, 32)
        Me.Label14.TabIndex = 36
        Me.Label14.Text = "Keystroke Combination Command - Select 2 or 3 keys in the order which they are pr" &
    "essed :"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.White
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(8, 232)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(49, 17)
        Me.Label15.TabIndex = 35
        Me.Label15.Text = "Key 3:"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.White
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(8, 176)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(49, 17)
        Me.Label13.TabIndex = 34
        Me.Label13.Text = "Key 2:"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.White
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(8, 120)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(57, 17)
        Me.Label10.TabIndex = 33
        Me.Label10.Text = "Key 1:"
        '
        'pctSingleKey
        '
        Me.pctSingleKey.BackColor = System.Drawing.Color.White
        Me.pctSingleKey.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pctSingleKey.Controls.Add(Me.btnDelete1)
        Me.pctSingleKey.Controls.Add(Me.cboSingleDuration)
        Me.pctSingleKey.Controls.Add(Me.btnSaveKey)
        Me.pctSingleKey.Controls.Add(Me._Label_2)
        Me.pctSingleKey.Controls.Add(Me.Label12)
        Me.pctSingleKey.Controls.Add(Me.Label7)
        Me.pctSingleKey.Controls.Add(Me.Label5)
        Me.pctSingleKey.Controls.Add(Me.Label8)
        Me.pctSingleKey.Cursor = System.Windows.Forms.Cursors.Default
        Me.pctSingleKey.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pctSingleKey.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pctSingleKey.Location = New System.Drawing.Point(8, 176)
        Me.pctSingleKey.Name = "pctSingleKey"
        Me.pctSingleKey.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pctSingleKey.Size = New System.Drawing.Size(413, 337)
        Me.pctSingleKey.TabIndex = 37
        Me.pctSingleKey.TabStop = True
        '
        'btnDelete1
        '
        Me.btnDelete1.BackColor = System.Drawing.SystemColors.Control
        Me.btnDelete1.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnDelete1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete1.ForeColor = System.Drawing.Color.Firebrick
        Me.btnDelete1.Location = New System.Drawing.Point(163, 164)
        Me.btnDelete1.Name = "btnDelete1"
        Me.btnDelete1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnDelete1.Size = New System.Drawing.Size(57, 25)
        Me.btnDelete1.TabIndex = 57
        Me.btnDelete1.Text = "Delete"
        Me.btnDelete1.UseVisualStyleBackColor = False
        '
        'cboSingleDuration
        '
        Me.cboSingleDuration.BackColor = System.Drawing.SystemColors.Window
        Me.cboSingleDuration.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboSingleDuration.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSingleDuration.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSingleDuration.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSingleDuration.Location = New System.Drawing.Point(100, 124)
        Me.cboSingleDuration.Name = "cboSingleDuration"
        Me.cboSingleDuration.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSingleDuration.Size = New System.Drawing.Size(273, 22)
        Me.cboSingleDuration.TabIndex = 11
        '
        'btnSaveKey
        '
        Me.btnSaveKey.BackColor = System.Drawing.SystemColors.Control
        Me.btnSaveKey.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSaveKey.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveKey.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSaveKey.Location = New System.Drawing.Point(100, 164)
        Me.btnSaveKey.Name = "btnSaveKey"
        Me.btnSaveKey.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSaveKey.Size = New System.Drawing.Size(57, 25)
        Me.btnSaveKey.TabIndex = 12
        Me.btnSaveKey.Text = "Save"
        Me.btnSaveKey.UseVisualStyleBackColor = False
        '
        '_Label_2
        '
        Me._Label_2.BackColor = System.Drawing.Color.White
        Me._Label_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label_2.Location = New System.Drawing.Point(16, 240)
        Me._Label_2.Name = "_Label_2"
        Me._Label_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label_2.Size = New System.Drawing.Size(357, 33)
        Me._Label_2.TabIndex = 56
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.White
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(8, 8)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(169, 17)
        Me.Label12.TabIndex = 41
        Me.Label12.Text = "Single Keystroke Command"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(16, 124)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(73, 17)
        Me.Label7.TabIndex = 40
        Me.Label7.Text = "How long?:"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(16, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(105, 17)
        Me.Label5.TabIndex = 39
        Me.Label5.Text = "Which Key:"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.White
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(16, 32)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(305, 17)
        Me.Label8.TabIndex = 38
        Me.Label8.Text = "Select a key and the duration that daltavo will hold the key down:"
        '
        'pctMacro
        '
        Me.pctMacro.BackColor = System.Drawing.Color.White
        Me.pctMacro.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pctMacro.Controls.Add(Me.btnDelete3)
        Me.pctMacro.Controls.Add(Me.Picture)
        Me.pctMacro.Controls.Add(Me.txtMacroCommand)
        Me.pctMacro.Controls.Add(Me.btnTroubleshootMacro)
        Me.pctMacro.Controls.Add(Me.btnSaveMacro)
        Me.pctMacro.Controls.Add(Me.lblMacroDuration1)
        Me.pctMacro.Controls.Add(Me.lblMacroDuration2)
        Me.pctMacro.Controls.Add(Me.Label18)
        Me.pctMacro.Controls.Add(Me.Label1)
        Me.pctMacro.Controls.Add(Me.Label4)
        Me.pctMacro.Controls.Add(Me.Label6)
        Me.pctMacro.Cursor = System.Windows.Forms.Cursors.Default
        Me.pctMacro.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pctMacro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pctMacro.Location = New System.Drawing.Point(8, 176)
        Me.pctMacro.Name = "pctMacro"
        Me.pctMacro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pctMacro.Size = New System.Drawing.Size(413, 337)
        Me.pctMacro.TabIndex = 0
        Me.pctMacro.TabStop = True
        '
        'btnDelete3
        '
        Me.btnDelete3.BackColor = System.Drawing.SystemColors.Control
        Me.btnDelete3.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnDelete3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete3.ForeColor = System.Drawing.Color.Firebrick
        Me.btnDelete3.Location = New System.Drawing.Point(167, 216)
        Me.btnDelete3.Name = "btnDelete3"
        Me.btnDelete3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnDelete3.Size = New System.Drawing.Size(57, 25)
        Me.btnDelete3.TabIndex = 2
        Me.btnDelete3.Text = "Delete"
        Me.btnDelete3.UseVisualStyleBackColor = False
        '
        'Picture
        '
        Me.Picture.BackColor = System.Drawing.SystemColors.Window
        Me.Picture.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Picture.Image = CType(resources.GetObject("Picture.Image"), System.Drawing.Image)
        Me.Picture.Location = New System.Drawing.Point(9, 272)
        Me.Picture.Name = "Picture"
        Me.Picture.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture.Size = New System.Drawing.Size(321, 65)
        Me.Picture.TabIndex = 57
        Me.Picture.TabStop = False
        '
        'txtMacroCommand
        '
        Me.txtMacroCommand.AcceptsReturn = True
        Me.txtMacroCommand.BackColor = System.Drawing.SystemColors.Window
        Me.txtMacroCommand.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMacroCommand.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMacroCommand.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMacroCommand.Location = New System.Drawing.Point(104, 96)
        Me.txtMacroCommand.MaxLength = 0
        Me.txtMacroCommand.Name = "txtMacroCommand"
        Me.txtMacroCommand.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMacroCommand.Size = New System.Drawing.Size(193, 20)
        Me.txtMacroCommand.TabIndex = 0
        '
        'btnTroubleshootMacro
        '
        Me.btnTroubleshootMacro.BackColor = System.Drawing.SystemColors.Control
        Me.btnTroubleshootMacro.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnTroubleshootMacro.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTroubleshootMacro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnTroubleshootMacro.Location = New System.Drawing.Point(312, 216)
        Me.btnTroubleshootMacro.Name = "btnTroubleshootMacro"
        Me.btnTroubleshootMacro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnTroubleshootMacro.Size = New System.Drawing.Size(88, 25)
        Me.btnTroubleshootMacro.TabIndex = 3
        Me.btnTroubleshootMacro.Text = "Troubleshoot"
        Me.btnTroubleshootMacro.UseVisualStyleBackColor = False
        '
        'btnSaveMacro
        '
        Me.btnSaveMacro.BackColor = System.Drawing.SystemColors.Control
        Me.btnSaveMacro.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSaveMacro.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveMacro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSaveMacro.Location = New System.Drawing.Point(104, 216)
        Me.btnSaveMacro.Name = "btnSaveMacro"
        Me.btnSaveMacro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSaveMacro.Size = New System.Drawing.Size(57, 25)
        Me.btnSaveMacro.TabIndex = 1
        Me.btnSaveMacro.Text = "Save"
        Me.btnSaveMacro.UseVisualStyleBackColor = False
        '
        'lblMacroDuration1
        '
        Me.lblMacroDuration1.BackColor = System.Drawing.Color.White
        Me.lblMacroDuration1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMacroDuration1.Enabled = False
        Me.lblMacroDuration1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMacroDuration1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMacroDuration1.Location = New System.Drawing.Point(8, 208)
        Me.lblMacroDuration1.Name = "lblMacroDuration1"
        Me.lblMacroDuration1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMacroDuration1.Size = New System.Drawing.Size(121, 17)
        Me.lblMacroDuration1.TabIndex = 55
        Me.lblMacroDuration1.Text = "Instantaneous"
        Me.lblMacroDuration1.Visible = False
        '
        'lblMacroDuration2
        '
        Me.lblMacroDuration2.BackColor = System.Drawing.Color.White
        Me.lblMacroDuration2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMacroDuration2.Enabled = False
        Me.lblMacroDuration2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMacroDuration2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMacroDuration2.Location = New System.Drawing.Point(8, 224)
        Me.lblMacroDuration2.Name = "lblMacroDuration2"
        Me.lblMacroDuration2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMacroDuration2.Size = New System.Drawing.Size(121, 17)
        Me.lblMacroDuration2.TabIndex = 54
        Me.lblMacroDuration2.Text = "Instantaneous"
        Me.lblMacroDuration2.Visible = False
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.White
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(8, 152)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(89, 33)
        Me.Label18.TabIndex = 48
        Me.Label18.Text = "Macro End Key: (usually ""enter"")"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(81, 25)
        Me.Label1.TabIndex = 45
        Me.Label1.Text = "Macro Start Key: (usually ""/"")"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(97, 25)
        Me.Label4.TabIndex = 44
        Me.Label4.Text = "Macro Action Text: (example ""sit"")"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(8, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(169, 17)
        Me.Label6.TabIndex = 43
        Me.Label6.Text = "Macro Command"
        '
        'txtVoiceCommand
        '
        Me.txtVoiceCommand.AcceptsReturn = True
        Me.txtVoiceCommand.BackColor = System.Drawing.SystemColors.Window
        Me.txtVoiceCommand.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtVoiceCommand.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVoiceCommand.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVoiceCommand.Location = New System.Drawing.Point(160, 8)
        Me.txtVoiceCommand.MaxLength = 0
        Me.txtVoiceCommand.Name = "txtVoiceCommand"
        Me.txtVoiceCommand.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtVoiceCommand.Size = New System.Drawing.Size(209, 20)
        Me.txtVoiceCommand.TabIndex = 0
        '
        'txtDescription
        '
        Me.txtDescription.AcceptsReturn = True
        Me.txtDescription.BackColor = System.Drawing.SystemColors.Window
        Me.txtDescription.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDescription.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescription.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDescription.Location = New System.Drawing.Point(160, 40)
        Me.txtDescription.MaxLength = 0
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDescription.Size = New System.Drawing.Size(209, 20)
        Me.txtDescription.TabIndex = 1
        '
        'pctCommandType
        '
        Me.pctCommandType.BackColor = System.Drawing.Color.White
        Me.pctCommandType.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pctCommandType.Controls.Add(Me.optSingleKey)
        Me.pctCommandType.Controls.Add(Me.optAdvancedKeystroke)
        Me.pctCommandType.Controls.Add(Me.optKeyCombination)
        Me.pctCommandType.Controls.Add(Me.optMacro)
        Me.pctCommandType.Controls.Add(Me.Label16)
        Me.pctCommandType.Cursor = System.Windows.Forms.Cursors.Default
        Me.pctCommandType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pctCommandType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pctCommandType.Location = New System.Drawing.Point(8, 79)
        Me.pctCommandType.Name = "pctCommandType"
        Me.pctCommandType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pctCommandType.Size = New System.Drawing.Size(413, 81)
        Me.pctCommandType.TabIndex = 29
        Me.pctCommandType.TabStop = True
        '
        'optSingleKey
        '
        Me.optSingleKey.BackColor = System.Drawing.Color.White
        Me.optSingleKey.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSingleKey.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSingleKey.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSingleKey.Location = New System.Drawing.Point(8, 24)
        Me.optSingleKey.Name = "optSingleKey"
        Me.optSingleKey.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSingleKey.Size = New System.Drawing.Size(217, 17)
        Me.optSingleKey.TabIndex = 7
        Me.optSingleKey.TabStop = True
        Me.optSingleKey.Text = "Single Keystroke (example: up arrow)"
        Me.optSingleKey.UseVisualStyleBackColor = False
        '
        'optAdvancedKeystroke
        '
        Me.optAdvancedKeystroke.BackColor = System.Drawing.Color.White
        Me.optAdvancedKeystroke.Cursor = System.Windows.Forms.Cursors.Default
        Me.optAdvancedKeystroke.Enabled = False
        Me.optAdvancedKeystroke.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAdvancedKeystroke.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optAdvancedKeystroke.Location = New System.Drawing.Point(232, 8)
        Me.optAdvancedKeystroke.Name = "optAdvancedKeystroke"
        Me.optAdvancedKeystroke.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optAdvancedKeystroke.Size = New System.Drawing.Size(141, 25)
        Me.optAdvancedKeystroke.TabIndex = 30
        Me.optAdvancedKeystroke.TabStop = True
        Me.optAdvancedKeystroke.Text = "Advanced Keystroke Combination"
        Me.optAdvancedKeystroke.UseVisualStyleBackColor = False
        Me.optAdvancedKeystroke.Visible = False
        '
        'optKeyCombination
        '
        Me.optKeyCombination.BackColor = System.Drawing.Color.White
        Me.optKeyCombination.Cursor = System.Windows.Forms.Cursors.Default
        Me.optKeyCombination.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optKeyCombination.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optKeyCombination.Location = New System.Drawing.Point(8, 40)
        Me.optKeyCombination.Name = "optKeyCombination"
        Me.optKeyCombination.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optKeyCombination.Size = New System.Drawing.Size(241, 17)
        Me.optKeyCombination.TabIndex = 8
        Me.optKeyCombination.TabStop = True
        Me.optKeyCombination.Text = "Keystroke Combination (example: shift + a)"
        Me.optKeyCombination.UseVisualStyleBackColor = False
        '
        'optMacro
        '
        Me.optMacro.BackColor = System.Drawing.Color.White
        Me.optMacro.Cursor = System.Windows.Forms.Cursors.Default
        Me.optMacro.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optMacro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optMacro.Location = New System.Drawing.Point(8, 56)
        Me.optMacro.Name = "optMacro"
        Me.optMacro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optMacro.Size = New System.Drawing.Size(225, 17)
        Me.optMacro.TabIndex = 9
        Me.optMacro.TabStop = True
        Me.optMacro.Text = "Macro Command ( example: /dance)"
        Me.optMacro.UseVisualStyleBackColor = False
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.White
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(8, 8)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(201, 25)
        Me.Label16.TabIndex = 31
        Me.Label16.Text = "Pick the type of speech command:"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(153, 33)
        Me.Label2.TabIndex = 47
        Me.Label2.Text = "Speech command trigger word or phrase:"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(137, 37)
        Me.Label3.TabIndex = 46
        Me.Label3.Text = "Describe what the speech command does:"
        '
        'lstViewGaming
        '
        Me.lstViewGaming.BackColor = System.Drawing.SystemColors.Window
        Me.lstViewGaming.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstViewGaming.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstViewGaming.FullRowSelect = True
        Me.lstViewGaming.GridLines = True
        Me.lstViewGaming.HideSelection = False
        Me.lstViewGaming.LabelEdit = True
        Me.lstViewGaming.Location = New System.Drawing.Point(151, 68)
        Me.lstViewGaming.Name = "lstViewGaming"
        Me.lstViewGaming.Size = New System.Drawing.Size(236, 520)
        Me.lstViewGaming.TabIndex = 3
        Me.lstViewGaming.UseCompatibleStateImageBehavior = False
        Me.lstViewGaming.View = System.Windows.Forms.View.Details
        '
        'imgListKeyboard
        '
        Me.imgListKeyboard.ImageStream = CType(resources.GetObject("imgListKeyboard.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgListKeyboard.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.imgListKeyboard.Images.SetKeyName(0, "")
        Me.imgListKeyboard.Images.SetKeyName(1, "")
        Me.imgListKeyboard.Images.SetKeyName(2, "")
        Me.imgListKeyboard.Images.SetKeyName(3, "")
        Me.imgListKeyboard.Images.SetKeyName(4, "")
        Me.imgListKeyboard.Images.SetKeyName(5, "")
        Me.imgListKeyboard.Images.SetKeyName(6, "")
        Me.imgListKeyboard.Images.SetKeyName(7, "")
        Me.imgListKeyboard.Images.SetKeyName(8, "")
        Me.imgListKeyboard.Images.SetKeyName(9, "")
        Me.imgListKeyboard.Images.SetKeyName(10, "")
        Me.imgListKeyboard.Images.SetKeyName(11, "")
        Me.imgListKeyboard.Images.SetKeyName(12, "")
        Me.imgListKeyboard.Images.SetKeyName(13, "")
        Me.imgListKeyboard.Images.SetKeyName(14, "")
        Me.imgListKeyboard.Images.SetKeyName(15, "")
        Me.imgListKeyboard.Images.SetKeyName(16, "")
        Me.imgListKeyboard.Images.SetKeyName(17, "")
        Me.imgListKeyboard.Images.SetKeyName(18, "")
        Me.imgListKeyboard.Images.SetKeyName(19, "")
        Me.imgListKeyboard.Images.SetKeyName(20, "")
        Me.imgListKeyboard.Images.SetKeyName(21, "")
        Me.imgListKeyboard.Images.SetKeyName(22, "")
        Me.imgListKeyboard.Images.SetKeyName(23, "")
        Me.imgListKeyboard.Images.SetKeyName(24, "")
        Me.imgListKeyboard.Images.SetKeyName(25, "")
        Me.imgListKeyboard.Images.SetKeyName(26, "")
        Me.imgListKeyboard.Images.SetKeyName(27, "")
        Me.imgListKeyboard.Images.SetKeyName(28, "")
        Me.imgListKeyboard.Images.SetKeyName(29, "")
        Me.imgListKeyboard.Images.SetKeyName(30, "")
        Me.imgListKeyboard.Images.SetKeyName(31, "")
        Me.imgListKeyboard.Images.SetKeyName(32, "")
        Me.imgListKeyboard.Images.SetKeyName(33, "")
        Me.imgListKeyboard.Images.SetKeyName(34, "")
        Me.imgListKeyboard.Images.SetKeyName(35, "")
        Me.imgListKeyboard.Images.SetKeyName(36, "")
        Me.imgListKeyboard.Images.SetKeyName(37, "")
        Me.imgListKeyboard.Images.SetKeyName(38, "")
        Me.imgListKeyboard.Images.SetKeyName(39, "")
        Me.imgListKeyboard.Images.SetKeyName(40, "")
        Me.imgListKeyboard.Images.SetKeyName(41, "")
        Me.imgListKeyboard.Images.SetKeyName(42, "")
        Me.imgListKeyboard.Images.SetKeyName(43, "")
        Me.imgListKeyboard.Images.SetKeyName(44, "")
        Me.imgListKeyboard.Images.SetKeyName(45, "")
        Me.imgListKeyboard.Images.SetKeyName(46, "")
        Me.imgListKeyboard.Images.SetKeyName(47, "")
        Me.imgListKeyboard.Images.SetKeyName(48, "")
        Me.imgListKeyboard.Images.SetKeyName(49, "")
        Me.imgListKeyboard.Images.SetKeyName(50, "")
        Me.imgListKeyboard.Images.SetKeyName(51, "")
        Me.imgListKeyboard.Images.SetKeyName(52, "")
        Me.imgListKeyboard.Images.SetKeyName(53, "")
        Me.imgListKeyboard.Images.SetKeyName(54, "")
        Me.imgListKeyboard.Images.SetKeyName(55, "")
        Me.imgListKeyboard.Images.SetKeyName(56, "")
        Me.imgListKeyboard.Images.SetKeyName(57, "")
        Me.imgListKeyboard.Images.SetKeyName(58, "")
        Me.imgListKeyboard.Images.SetKeyName(59, "")
        Me.imgListKeyboard.Images.SetKeyName(60, "")
        Me.imgListKeyboard.Images.SetKeyName(61, "")
        Me.imgListKeyboard.Images.SetKeyName(62, "")
        Me.imgListKeyboard.Images.SetKeyName(63, "")
        Me.imgListKeyboard.Images.SetKeyName(64, "")
        Me.imgListKeyboard.Images.SetKeyName(65, "")
        Me.imgListKeyboard.Images.SetKeyName(66, "")
        Me.imgListKeyboard.Images.SetKeyName(67, "")
        Me.imgListKeyboard.Images.SetKeyName(68, "")
        Me.imgListKeyboard.Images.SetKeyName(69, "")
        Me.imgListKeyboard.Images.SetKeyName(70, "")
        Me.imgListKeyboard.Images.SetKeyName(71, "")
        Me.imgListKeyboard.Images.SetKeyName(72, "")
        Me.imgListKeyboard.Images.SetKeyName(73, "")
        Me.imgListKeyboard.Images.SetKeyName(74, "")
        Me.imgListKeyboard.Images.SetKeyName(75, "")
        Me.imgListKeyboard.Images.SetKeyName(76, "")
        Me.imgListKeyboard.Images.SetKeyName(77, "")
        Me.imgListKeyboard.Images.SetKeyName(78, "")
        Me.imgListKeyboard.Images.SetKeyName(79, "")
        Me.imgListKeyboard.Images.SetKeyName(80, "")
        Me.imgListKeyboard.Images.SetKeyName(81, "")
        Me.imgListKeyboard.Images.SetKeyName(82, "")
        Me.imgListKeyboard.Images.SetKeyName(83, "")
        Me.imgListKeyboard.Images.SetKeyName(84, "")
        Me.imgListKeyboard.Images.SetKeyName(85, "")
        Me.imgListKeyboard.Images.SetKeyName(86, "")
        Me.imgListKeyboard.Images.SetKeyName(87, "")
        Me.imgListKeyboard.Images.SetKeyName(88, "")
        Me.imgListKeyboard.Images.SetKeyName(89, "")
        Me.imgListKeyboard.Images.SetKeyName(90, "")
        Me.imgListKeyboard.Images.SetKeyName(91, "")
        Me.imgListKeyboard.Images.SetKeyName(92, "")
        Me.imgListKeyboard.Images.SetKeyName(93, "")
        Me.imgListKeyboard.Images.SetKeyName(94, "")
        Me.imgListKeyboard.Images.SetKeyName(95, "pause")
        '
        'pctMessage
        '
        Me.pctMessage.BackColor = System.Drawing.Color.White
        Me.pctMessage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pctMessage.Controls.Add(Me.lbltextmessagetitle)
        Me.pctMessage.Controls.Add(Me.lblMessage)
        Me.pctMessage.Cursor = System.Windows.Forms.Cursors.Default
        Me.pctMessage.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pctMessage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pctMessage.Location = New System.Drawing.Point(393, 68)
        Me.pctMessage.Name = "pctMessage"
        Me.pctMessage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pctMessage.Size = New System.Drawing.Size(431, 521)
        Me.pctMessage.TabIndex = 49
        Me.pctMessage.TabStop = True
        Me.pctMessage.Visible = False
        '
        'lbltextmessagetitle
        '
        Me.lbltextmessagetitle.AutoSize = True
        Me.lbltextmessagetitle.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltextmessagetitle.Location = New System.Drawing.Point(5, 14)
        Me.lbltextmessagetitle.Name = "lbltextmessagetitle"
        Me.lbltextmessagetitle.Size = New System.Drawing.Size(63, 18)
        Me.lbltextmessagetitle.TabIndex = 51
        Me.lbltextmessagetitle.Text = "Label29"
        '
        'lblMessage
        '
        Me.lblMessage.BackColor = System.Drawing.Color.White
        Me.lblMessage.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMessage.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMessage.Location = New System.Drawing.Point(5, 63)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMessage.Size = New System.Drawing.Size(385, 113)
        Me.lblMessage.TabIndex = 50
        Me.lblMessage.Text = "What word or phrase activates  the voice command?"
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.White
        Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.Black
        Me.lblTitle.Location = New System.Drawing.Point(8, 5)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle.Size = New System.Drawing.Size(735, 19)
        Me.lblTitle.TabIndex = 27
        Me.lblTitle.Text = "Warhammer Profile Speech Commands"
        '
        'pctDefault
        '
        Me.pctDefault.BackColor = System.Drawing.Color.White
        Me.pctDefault.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pctDefault.Controls.Add(Me.LinkLabel1)
        Me.pctDefault.Controls.Add(Me.Label20)
        Me.pctDefault.Controls.Add(Me.Label29)
        Me.pctDefault.Controls.Add(Me.Label9)
        Me.pctDefault.Controls.Add(Me.Label17)
        Me.pctDefault.Controls.Add(Me.Label27)
        Me.pctDefault.Controls.Add(Me.Label28)
        Me.pctDefault.Controls.Add(Me.Label25)
        Me.pctDefault.Controls.Add(Me.Label26)
        Me.pctDefault.Controls.Add(Me.Label24)
        Me.pctDefault.Controls.Add(Me.Label23)
        Me.pctDefault.Controls.Add(Me.Label22)
        Me.pctDefault.Controls.Add(Me.Label21)
        Me.pctDefault.Cursor = System.Windows.Forms.Cursors.Default
        Me.pctDefault.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pctDefault.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pctDefault.Location = New System.Drawing.Point(393, 68)
        Me.pctDefault.Name = "pctDefault"
        Me.pctDefault.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pctDefault.Size = New System.Drawing.Size(431, 521)
        Me.pctDefault.TabIndex = 50
        Me.pctDefault.TabStop = True
        Me.pctDefault.Visible = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(108, 365)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(100, 15)
        Me.LinkLabel1.TabIndex = 24
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Click for details..."
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(8, 297)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(238, 18)
        Me.Label20.TabIndex = 23
        Me.Label20.Text = "Ventrilo And Other VoIP Systems"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(8, 320)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(380, 60)
        Me.Label29.TabIndex = 22
        Me.Label29.Text = resources.GetString("Label29.Text")
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(8, 395)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(69, 18)
        Me.Label9.TabIndex = 21
        Me.Label9.Text = "Final Tip"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(8, 418)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(396, 45)
        Me.Label17.TabIndex = 20
        Me.Label17.Text = "Look over the speech commands in the included gaming profiiles to " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "understand how s" &
    "peech commands work, and use them as models for" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "creating your own.  "
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(8, 246)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(411, 18)
        Me.Label27.TabIndex = 18
        Me.Label27.Text = "How To Print The Speech Commands In A Gaming Profile"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(8, 269)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(277, 15)
        Me.Label28.TabIndex = 17
        Me.Label28.Text = "Click a the ""Print Gaming Profile"" button to the left."
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(8, 147)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(239, 18)
        Me.Label25.TabIndex = 16
        Me.Label25.Text = "How To Edit A Speech Command"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(8, 170)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(413, 60)
        Me.Label26.TabIndex = 15
        Me.Label26.Text = resources.GetString("Label26.Text")
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(8, 77)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(258, 18)
        Me.Label24.TabIndex = 14
        Me.Label24.Text = "How To Delete A Speech Command"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(8, 10)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(294, 18)
        Me.Label23.TabIndex = 13
        Me.Label23.Text = "How To Create A New Speech Command"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(8, 100)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(388, 30)
        Me.Label22.TabIndex = 12
        Me.Label22.Text = "Click a speech command from the list to the left to display the speech " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "command'" &
    "s details.  On the details screen, click the ""delete"" button." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(8, 31)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(380, 30)
        Me.Label21.TabIndex = 10
        Me.Label21.Text = "Click the ""New Speech Command"" button, fill out the blank form and " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "click the ""save"" but" &
    "ton."
        '
        'lblQuitCommand
        '
        Me.lblQuitCommand.AutoSize = True
        Me.lblQuitCommand.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuitCommand.ForeColor = System.Drawing.Color.Firebrick
        Me.lblQuitCommand.Location = New System.Drawing.Point(8, 44)
        Me.lblQuitCommand.Name = "lblQuitCommand"
        Me.lblQuitCommand.Size = New System.Drawing.Size(45, 15)
        Me.lblQuitCommand.TabIndex = 19
        Me.lblQuitCommand.Text = "Label9"
        '
        'btnHelp
        '
        Me.btnHelp.BackColor = System.Drawing.SystemColors.Control
        Me.btnHelp.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnHelp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnHelp.Location = New System.Drawing.Point(8, 129)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnHelp.Size = New System.Drawing.Size(135, 25)
        Me.btnHelp.TabIndex = 2
        Me.btnHelp.Text = "Gaming Help"
        Me.btnHelp.UseVisualStyleBackColor = False
        '
        'btnNew
        '
        Me.btnNew.BackColor = System.Drawing.SystemColors.Control
        Me.btnNew.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnNew.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNew.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnNew.Location = New System.Drawing.Point(8, 67)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnNew.Size = New System.Drawing.Size(135, 25)
        Me.btnNew.TabIndex = 0
        Me.btnNew.Text = "New Speech Command"
        Me.btnNew.UseVisualStyleBackColor = False
        '
        'btnPrintProfile
        '
        Me.btnPrintProfile.BackColor = System.Drawing.SystemColors.Control
        Me.btnPrintProfile.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnPrintProfile.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintProfile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPrintProfile.Location = New System.Drawing.Point(8, 98)
        Me.btnPrintProfile.Name = "btnPrintProfile"
        Me.btnPrintProfile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnPrintProfile.Size = New System.Drawing.Size(135, 25)
        Me.btnPrintProfile.TabIndex = 1
        Me.btnPrintProfile.Text = "Print Gaming Profile"
        Me.btnPrintProfile.UseVisualStyleBackColor = False
        '
        'lblInstructions
        '
        Me.lblInstructions.AutoSize = True
        Me.lblInstructions.Location = New System.Drawing.Point(8, 177)
        Me.lblInstructions.Name = "lblInstructions"
        Me.lblInstructions.Size = New System.Drawing.Size(140, 28)
        Me.lblInstructions.TabIndex = 51
        Me.lblInstructions.Text = "Click a speech command in " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the list to view its details."
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(8, 311)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(95, 276)
        Me.PictureBox1.TabIndex = 52
        Me.PictureBox1.TabStop = False
        '
        'lblStartCommand
        '
        Me.lblStartCommand.AutoSize = True
        Me.lblStartCommand.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStartCommand.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblStartCommand.Location = New System.Drawing.Point(8, 25)
        Me.lblStartCommand.Name = "lblStartCommand"
        Me.lblStartCommand.Size = New System.Drawing.Size(45, 15)
        Me.lblStartCommand.TabIndex = 53
        Me.lblStartCommand.Text = "Label9"
        '
        'frmGamingProfileCommands
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(831, 595)
        Me.Controls.Add(Me.pctDefault)
        Me.Controls.Add(Me.pctMessage)
        Me.Controls.Add(Me.lblStartCommand)
        Me.Controls.Add(Me.pctNew)
        Me.Controls.Add(Me.lblQuitCommand)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.lblInstructions)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.btnPrintProfile)
        Me.Controls.Add(Me.lstViewGaming)
        Me.Controls.Add(Me.lblTitle)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 30)
        Me.Name = "frmGamingProfileCommands"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gaming Speech Commands:  Add, Edit, Delete"
        Me.pctNew.ResumeLayout(False)
        Me.pctNew.PerformLayout()
        Me.pctKeyCombination.ResumeLayout(False)
        Me.pctSingleKey.ResumeLayout(False)
        Me.pctMacro.ResumeLayout(False)
        Me.pctMacro.PerformLayout()
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pctCommandType.ResumeLayout(False)
        Me.pctMessage.ResumeLayout(False)
        Me.pctMessage.PerformLayout()
        Me.pctDefault.ResumeLayout(False)
        Me.pctDefault.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
