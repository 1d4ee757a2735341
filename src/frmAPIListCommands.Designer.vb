<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAPIListCommands
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents lblMessage As System.Windows.Forms.Label
    Public WithEvents pctMessage As System.Windows.Forms.Panel
    Public WithEvents txtUrlParam As System.Windows.Forms.TextBox
    Public WithEvents btnNew As System.Windows.Forms.Button
    Public WithEvents btnDelete As System.Windows.Forms.Button
    Public WithEvents btnPrintAPI As System.Windows.Forms.Button
    Public WithEvents cboAdditionalParameters As System.Windows.Forms.ComboBox
    Public WithEvents btnUseDefault As System.Windows.Forms.Button
    Public WithEvents optProgram As System.Windows.Forms.RadioButton
    Public WithEvents optWebsite As System.Windows.Forms.RadioButton
    Public WithEvents cmdBrowse As System.Windows.Forms.Button
    Public WithEvents txtProgram As System.Windows.Forms.TextBox
    Public WithEvents btnSave As System.Windows.Forms.Button
    Public WithEvents txtParam As System.Windows.Forms.TextBox
    Public WithEvents txtDescription As System.Windows.Forms.TextBox
    Public WithEvents txtVoiceCommand As System.Windows.Forms.TextBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents pctNew As System.Windows.Forms.Panel
    Public WithEvents lstViewAPI As System.Windows.Forms.ListView
    Public WithEvents imgListKeyboard As System.Windows.Forms.ImageList
    Public CommonDialog1Open As System.Windows.Forms.OpenFileDialog
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents lblInfo As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAPIListCommands))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pctMessage = New System.Windows.Forms.Panel
        Me.lblMessageTitle = New System.Windows.Forms.Label
        Me.lblMessage = New System.Windows.Forms.Label
        Me.pctNew = New System.Windows.Forms.Panel
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.cboAdditionalParameters = New System.Windows.Forms.ComboBox
        Me.btnUseDefault = New System.Windows.Forms.Button
        Me.optProgram = New System.Windows.Forms.RadioButton
        Me.btnDelete = New System.Windows.Forms.Button
        Me.optWebsite = New System.Windows.Forms.RadioButton
        Me.cmdBrowse = New System.Windows.Forms.Button
        Me.txtProgram = New System.Windows.Forms.TextBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.txtParam = New System.Windows.Forms.TextBox
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.txtVoiceCommand = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtUrlParam = New System.Windows.Forms.TextBox
        Me.btnNew = New System.Windows.Forms.Button
        Me.btnPrintAPI = New System.Windows.Forms.Button
        Me.lstViewAPI = New System.Windows.Forms.ListView
        Me.imgListKeyboard = New System.Windows.Forms.ImageList(Me.components)
        Me.CommonDialog1Open = New System.Windows.Forms.OpenFileDialog
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblInfo = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.pctDefault = New System.Windows.Forms.Panel
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblStartCommand = New System.Windows.Forms.Label
        Me.lblQuitCommand = New System.Windows.Forms.Label
        Me.pctMessage.SuspendLayout()
        Me.pctNew.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pctDefault.SuspendLayout()
        Me.SuspendLayout()
        '
        'pctMessage
        '
        Me.pctMessage.BackColor = System.Drawing.Color.White
        Me.pctMessage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pctMessage.Controls.Add(Me.lblMessageTitle)
        Me.pctMessage.Controls.Add(Me.lblMessage)
        Me.pctMessage.Cursor = System.Windows.Forms.Cursors.Default
        Me.pctMessage.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pctMessage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pctMessage.Location = New System.Drawing.Point(421, 124)
        Me.pctMessage.Name = "pctMessage"
        Me.pctMessage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pctMessage.Size = New System.Drawing.Size(500, 465)
        Me.pctMessage.TabIndex = 26
        Me.pctMessage.TabStop = True
        Me.pctMessage.Visible = False
        '
        'lblMessageTitle
        '
        Me.lblMessageTitle.AutoSize = True
        Me.lblMessageTitle.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessageTitle.Location = New System.Drawing.Point(4, 4)
        Me.lblMessageTitle.Name = "lblMessageTitle"
        Me.lblMessageTitle.Size = New System.Drawing.Size(38, 16)
        Me.lblMessageTitle.TabIndex = 28
        Me.lblMessageTitle.Text = "Title"
        '
        'lblMessage
        '
        Me.lblMessage.BackColor = System.Drawing.Color.White
        Me.lblMessage.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMessage.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMessage.Location = New System.Drawing.Point(4, 28)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMessage.Size = New System.Drawing.Size(487, 113)
        Me.lblMessage.TabIndex = 27
        Me.lblMessage.Text = "What word or phrase activates  the voice command?"
        '
        'pctNew
        '
        Me.pctNew.BackColor = System.Drawing.Color.White
        Me.pctNew.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pctNew.Controls.Add(Me.Label10)
        Me.pctNew.Controls.Add(Me.Label9)
        Me.pctNew.Controls.Add(Me.Label8)
        Me.pctNew.Controls.Add(Me.cboAdditionalParameters)
        Me.pctNew.Controls.Add(Me.btnUseDefault)
        Me.pctNew.Controls.Add(Me.optProgram)
        Me.pctNew.Controls.Add(Me.btnDelete)
        Me.pctNew.Controls.Add(Me.optWebsite)
        Me.pctNew.Controls.Add(Me.cmdBrowse)
        Me.pctNew.Controls.Add(Me.txtProgram)
        Me.pctNew.Controls.Add(Me.btnSave)
        Me.pctNew.Controls.Add(Me.txtParam)
        Me.pctNew.Controls.Add(Me.txtDescription)
        Me.pctNew.Controls.Add(Me.txtVoiceCommand)
        Me.pctNew.Controls.Add(Me.Label7)
        Me.pctNew.Controls.Add(Me.Label6)
        Me.pctNew.Controls.Add(Me.Label5)
        Me.pctNew.Controls.Add(Me.Label1)
        Me.pctNew.Controls.Add(Me.Label3)
        Me.pctNew.Controls.Add(Me.Label2)
        Me.pctNew.Cursor = System.Windows.Forms.Cursors.Default
        Me.pctNew.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pctNew.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pctNew.Location = New System.Drawing.Point(420, 124)
        Me.pctNew.Name = "pctNew"
        Me.pctNew.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pctNew.Size = New System.Drawing.Size(500, 465)
        Me.pctNew.TabIndex = 8
        Me.pctNew.TabStop = True
        Me.pctNew.Visible = False
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.White
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(11, 336)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(290, 32)
        Me.Label10.TabIndex = 28
        Me.Label10.Text = "Optional:  You can reset this API speech command to use the default program or UR" & _
            "L for the API speech profile: "
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Firebrick
        Me.Label9.Location = New System.Drawing.Point(12, 4)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(457, 15)
        Me.Label9.TabIndex = 27
        Me.Label9.Text = "For Advanced Users Only - Please Review The Help File Before Using This Screen"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(11, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(479, 28)
        Me.Label8.TabIndex = 26
        Me.Label8.Text = "Use this screen to add speech commands to an API profile.  Each command consists " & _
            "of a speech " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "command trigger and a param" & _
            "eter.  The parameter is passed to a program or website."
        '
        'cboAdditionalParameters
        '
        Me.cboAdditionalParameters.BackColor = System.Drawing.SystemColors.Window
        Me.cboAdditionalParameters.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboAdditionalParameters.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAdditionalParameters.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboAdditionalParameters.Location = New System.Drawing.Point(163, 433)
        Me.cboAdditionalParameters.Name = "cboAdditionalParameters"
        Me.cboAdditionalParameters.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboAdditionalParameters.Size = New System.Drawing.Size(169, 22)
        Me.cboAdditionalParameters.TabIndex = 25
        Me.cboAdditionalParameters.Visible = False
        '
        'btnUseDefault
        '
        Me.btnUseDefault.BackColor = System.Drawing.SystemColors.Control
        Me.btnUseDefault.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnUseDefault.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUseDefault.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnUseDefault.Location = New System.Drawing.Point(314, 336)
        Me.btnUseDefault.Name = "btnUseDefault"
        Me.btnUseDefault.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnUseDefault.Size = New System.Drawing.Size(176, 25)
        Me.btnUseDefault.TabIndex = 22
        Me.btnUseDefault.Text = "Reset the Default Program / URL"
        Me.btnUseDefault.UseVisualStyleBackColor = False
        '
        'optProgram
        '
        Me.optProgram.BackColor = System.Drawing.Color.White
        Me.optProgram.Checked = True
        Me.optProgram.Cursor = System.Windows.Forms.Cursors.Default
        Me.optProgram.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optProgram.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optProgram.Location = New System.Drawing.Point(163, 221)
        Me.optProgram.Name = "optProgram"
        Me.optProgram.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optProgram.Size = New System.Drawing.Size(129, 17)
        Me.optProgram.TabIndex = 21
        Me.optProgram.TabStop = True
        Me.optProgram.Text = "Program"
        Me.optProgram.UseVisualStyleBackColor = False
        Me.optProgram.Visible = False
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.SystemColors.Control
        Me.btnDelete.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnDelete.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.ForeColor = System.Drawing.Color.Firebrick
        Me.btnDelete.Location = New System.Drawing.Point(170, 388)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnDelete.Size = New System.Drawing.Size(162, 25)
        Me.btnDelete.TabIndex = 1
        Me.btnDelete.Text = "Delete API Speech Command"
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'optWebsite
        '
        Me.optWebsite.BackColor = System.Drawing.Color.White
        Me.optWebsite.Cursor = System.Windows.Forms.Cursors.Default
        Me.optWebsite.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWebsite.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optWebsite.Location = New System.Drawing.Point(163, 237)
        Me.optWebsite.Name = "optWebsite"
        Me.optWebsite.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optWebsite.Size = New System.Drawing.Size(129, 17)
        Me.optWebsite.TabIndex = 20
        Me.optWebsite.TabStop = True
        Me.optWebsite.Text = "Website"
        Me.optWebsite.UseVisualStyleBackColor = False
        Me.optWebsite.Visible = False
        '
        'cmdBrowse
        '
        Me.cmdBrowse.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBrowse.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBrowse.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBrowse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBrowse.Location = New System.Drawing.Point(435, 275)
        Me.cmdBrowse.Name = "cmdBrowse"
        Me.cmdBrowse.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdBrowse.Size = New System.Drawing.Size(55, 25)
        Me.cmdBrowse.TabIndex = 18
        Me.cmdBrowse.Text = "Browse"
        Me.cmdBrowse.UseVisualStyleBackColor = False
        '
        'txtProgram
        '
        Me.txtProgram.AcceptsReturn = True
        Me.txtProgram.BackColor = System.Drawing.SystemColors.Window
        Me.txtProgram.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtProgram.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProgram.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtProgram.Location = New System.Drawing.Point(163, 277)
        Me.txtProgram.MaxLength = 0
        Me.txtProgram.Name = "txtProgram"
        Me.txtProgram.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtProgram.Size = New System.Drawing.Size(266, 20)
        Me.txtProgram.TabIndex = 16
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.SystemColors.Control
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSave.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSave.Location = New System.Drawing.Point(14, 388)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSave.Size = New System.Drawing.Size(150, 25)
        Me.btnSave.TabIndex = 7
        Me.btnSave.Text = "Save API Speech Command"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'txtParam
        '
        Me.txtParam.AcceptsReturn = True
        Me.txtParam.BackColor = System.Drawing.SystemColors.Window
        Me.txtParam.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtParam.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtParam.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtParam.Location = New System.Drawing.Point(163, 173)
        Me.txtParam.MaxLength = 0
        Me.txtParam.Name = "txtParam"
        Me.txtParam.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtParam.Size = New System.Drawing.Size(209, 20)
        Me.txtParam.TabIndex = 6
        '
        'txtDescription
        '
        Me.txtDescription.AcceptsReturn = True
        Me.txtDescription.BackColor = System.Drawing.SystemColors.Window
        Me.txtDescription.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDescription.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescription.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDescription.Location = New System.Drawing.Point(163, 127)
        Me.txtDescription.MaxLength = 0
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDescription.Size = New System.Drawing.Size(209, 20)
        Me.txtDescription.TabIndex = 5
        '
        'txtVoiceCommand
        '
        Me.txtVoiceCommand.AcceptsReturn = True
        Me.txtVoiceCommand.BackColor = System.Drawing.SystemColors.Window
        Me.txtVoiceCommand.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtVoiceCommand.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVoiceCommand.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVoiceCommand.Location = New System.Drawing.Point(163, 79)
        Me.txtVoiceCommand.MaxLength = 0
        Me.txtVoiceCommand.Name = "txtVoiceCommand"
        Me.txtVoiceCommand.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtVoiceCommand.Size = New System.Drawing.Size(209, 20)
        Me.txtVoiceCommand.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(11, 433)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(137, 25)
        Me.Label7.TabIndex = 24
        Me.Label7.Text = "Total Parameters For This Command:"
        Me.Label7.Visible = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(11, 221)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(137, 33)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "This API speech command Triggers a:"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(11, 277)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(145, 32)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "The URL or program triggered by this command:"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(11, 173)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(145, 37)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Enter the parameter value will be passed to the program:"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(11, 127)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(137, 40)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Describe what the API speech command does:"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(11, 79)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(153, 33)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Speech command " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(trigger word or phrase):"
        '
        'txtUrlParam
        '
        Me.txtUrlParam.AcceptsReturn = True
        Me.txtUrlParam.BackColor = System.Drawing.SystemColors.Window
        Me.txtUrlParam.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUrlParam.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUrlParam.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUrlParam.Location = New System.Drawing.Point(482, 611)
        Me.txtUrlParam.MaxLength = 0
        Me.txtUrlParam.Name = "txtUrlParam"
        Me.txtUrlParam.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUrlParam.Size = New System.Drawing.Size(121, 20)
        Me.txtUrlParam.TabIndex = 13
        Me.txtUrlParam.Visible = False
        '
        'btnNew
        '
        Me.btnNew.BackColor = System.Drawing.SystemColors.Control
        Me.btnNew.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnNew.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNew.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnNew.Location = New System.Drawing.Point(5, 123)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnNew.Size = New System.Drawing.Size(131, 25)
        Me.btnNew.TabIndex = 0
        Me.btnNew.Text = "New Speech Command"
        Me.btnNew.UseVisualStyleBackColor = False
        '
        'btnPrintAPI
        '
        Me.btnPrintAPI.BackColor = System.Drawing.SystemColors.Control
        Me.btnPrintAPI.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnPrintAPI.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintAPI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPrintAPI.Location = New System.Drawing.Point(5, 153)
        Me.btnPrintAPI.Name = "btnPrintAPI"
        Me.btnPrintAPI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnPrintAPI.Size = New System.Drawing.Size(131, 25)
        Me.btnPrintAPI.TabIndex = 2
        Me.btnPrintAPI.Text = "Print API Profile"
        Me.btnPrintAPI.UseVisualStyleBackColor = False
        '
        'lstViewAPI
        '
        Me.lstViewAPI.BackColor = System.Drawing.SystemColors.Window
        Me.lstViewAPI.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstViewAPI.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstViewAPI.FullRowSelect = True
        Me.lstViewAPI.GridLines = True
        Me.lstViewAPI.HideSelection = False
        Me.lstViewAPI.LabelEdit = True
        Me.lstViewAPI.Location = New System.Drawing.Point(143, 124)
        Me.lstViewAPI.Name = "lstViewAPI"
        Me.lstViewAPI.Size = New System.Drawing.Size(277, 465)
        Me.lstViewAPI.TabIndex = 3
        Me.lstViewAPI.UseCompatibleStateImageBehavior = False
        Me.lstViewAPI.View = System.Windows.Forms.View.Details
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
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(10, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(910, 17)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "About This API"
        '
        'lblInfo
        '
        Me.lblInfo.BackColor = System.Drawing.Color.White
        Me.lblInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInfo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInfo.Location = New System.Drawing.Point(10, 63)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInfo.Size = New System.Drawing.Size(910, 57)
        Me.lblInfo.TabIndex = 14
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Location = New System.Drawing.Point(4, 183)
        Me.Button1.Name = "Button1"
        Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button1.Size = New System.Drawing.Size(132, 25)
        Me.Button1.TabIndex = 27
        Me.Button1.Text = "API Help"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(5, 312)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(94, 277)
        Me.PictureBox1.TabIndex = 28
        Me.PictureBox1.TabStop = False
        '
        'pctDefault
        '
        Me.pctDefault.BackColor = System.Drawing.Color.White
        Me.pctDefault.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pctDefault.Controls.Add(Me.Label19)
        Me.pctDefault.Controls.Add(Me.Label20)
        Me.pctDefault.Controls.Add(Me.Label17)
        Me.pctDefault.Controls.Add(Me.Label18)
        Me.pctDefault.Controls.Add(Me.Label15)
        Me.pctDefault.Controls.Add(Me.Label16)
        Me.pctDefault.Controls.Add(Me.Label13)
        Me.pctDefault.Controls.Add(Me.Label14)
        Me.pctDefault.Controls.Add(Me.Label11)
        Me.pctDefault.Controls.Add(Me.Label12)
        Me.pctDefault.Cursor = System.Windows.Forms.Cursors.Default
        Me.pctDefault.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pctDefault.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pctDefault.Location = New System.Drawing.Point(420, 124)
        Me.pctDefault.Name = "pctDefault"
        Me.pctDefault.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pctDefault.Size = New System.Drawing.Size(500, 465)
        Me.pctDefault.TabIndex = 29
        Me.pctDefault.TabStop = True
        Me.pctDefault.Visible = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(6, 334)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(117, 16)
        Me.Label19.TabIndex = 36
        Me.Label19.Text = "Print API Profile"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.White
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(6, 358)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(487, 27)
        Me.Label20.TabIndex = 35
        Me.Label20.Text = "Click ""Print API Profile"" to print all the API speech commands for this API profile" & _
            "."
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(6, 261)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(197, 16)
        Me.Label17.TabIndex = 34
        Me.Label17.Text = "Delete A Speech Command"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.White
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(6, 285)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(487, 37)
        Me.Label18.TabIndex = 33
        Me.Label18.Text = "Select a speech command from the list on this page, and the details of the speech" & _
            " command will be displaye.  On the details page, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "click the delete" & _
            " button."
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(6, 186)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(227, 16)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "Create New Speech Commands"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.White
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(6, 210)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(487, 37)
        Me.Label16.TabIndex = 31
        Me.Label16.Text = "Click the ""New Speech Command"" button each time you want to create a new API spe" & _
            "ech command."
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(6, 9)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(125, 16)
        Me.Label13.TabIndex = 30
        Me.Label13.Text = "Gaming Style API"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.White
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(6, 33)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(487, 66)
        Me.Label14.TabIndex = 29
        Me.Label14.Text = resources.GetString("Label14.Text")
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(6, 112)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(164, 16)
        Me.Label11.TabIndex = 28
        Me.Label11.Text = "Voice Search Style API"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.White
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(6, 136)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(487, 37)
        Me.Label12.TabIndex = 27
        Me.Label12.Text = "A quit command is not automatically created for this type of API, because ""Voice " & _
            "Search"" Style APIs do not need a quit command."
        '
        'lblStartCommand
        '
        Me.lblStartCommand.BackColor = System.Drawing.Color.White
        Me.lblStartCommand.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStartCommand.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStartCommand.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblStartCommand.Location = New System.Drawing.Point(10, 28)
        Me.lblStartCommand.Name = "lblStartCommand"
        Me.lblStartCommand.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStartCommand.Size = New System.Drawing.Size(910, 16)
        Me.lblStartCommand.TabIndex = 30
        '
        'lblQuitCommand
        '
        Me.lblQuitCommand.BackColor = System.Drawing.Color.White
        Me.lblQuitCommand.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblQuitCommand.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuitCommand.ForeColor = System.Drawing.Color.Firebrick
        Me.lblQuitCommand.Location = New System.Drawing.Point(10, 44)
        Me.lblQuitCommand.Name = "lblQuitCommand"
        Me.lblQuitCommand.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblQuitCommand.Size = New System.Drawing.Size(910, 19)
        Me.lblQuitCommand.TabIndex = 31
        '
        'frmAPIListCommands
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(928, 639)
        Me.Controls.Add(Me.lblQuitCommand)
        Me.Controls.Add(Me.lblStartCommand)
        Me.Controls.Add(Me.pctNew)
        Me.Controls.Add(Me.pctDefault)
        Me.Controls.Add(Me.pctMessage)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.txtUrlParam)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.btnPrintAPI)
        Me.Controls.Add(Me.lstViewAPI)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblInfo)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 30)
        Me.Name = "frmAPIListCommands"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "API Commands"
        Me.pctMessage.ResumeLayout(False)
        Me.pctMessage.PerformLayout()
        Me.pctNew.ResumeLayout(False)
        Me.pctNew.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pctDefault.ResumeLayout(False)
        Me.pctDefault.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblMessageTitle As System.Windows.Forms.Label
    Public WithEvents pctDefault As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents lblQuitCommand As System.Windows.Forms.Label
    Public WithEvents lblStartCommand As System.Windows.Forms.Label
End Class
