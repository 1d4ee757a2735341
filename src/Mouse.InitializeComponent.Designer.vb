Partial Class Mouse
	Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Mouse))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdAPIDelete = New System.Windows.Forms.Button
        Me.cmdAPIAdd = New System.Windows.Forms.Button
        Me.cmdAPIHelp = New System.Windows.Forms.Button
        Me.btnAdvanced = New System.Windows.Forms.Button
        Me.ckBalloons = New System.Windows.Forms.CheckBox
        Me.Command12 = New System.Windows.Forms.Button
        Me.cmdAddChat = New System.Windows.Forms.Button
        Me.cboChatList = New System.Windows.Forms.ComboBox
        Me.ckAutoStart = New System.Windows.Forms.CheckBox
        Me.ckShowSplash = New System.Windows.Forms.CheckBox
        Me.ckShowMain = New System.Windows.Forms.CheckBox
        Me.btnApplyNewSetting = New System.Windows.Forms.Button
        Me.Picture2 = New System.Windows.Forms.PictureBox
        Me.Command10 = New System.Windows.Forms.Button
        Me.cmdAddCommand = New System.Windows.Forms.Button
        Me.cmdRemoveCommand = New System.Windows.Forms.Button
        Me.Command9 = New System.Windows.Forms.Button
        Me.Command1 = New System.Windows.Forms.Button
        Me.Command15 = New System.Windows.Forms.Button
        Me.cmdTrain = New System.Windows.Forms.Button
        Me.cmdPrint = New System.Windows.Forms.Button
        Me.BtnExit = New System.Windows.Forms.Button
        Me.btnHide = New System.Windows.Forms.Button
        Me.cmdSocialSetup = New System.Windows.Forms.Button
        Me.Command11 = New System.Windows.Forms.Button
        Me.Command5 = New System.Windows.Forms.Button
        Me.cmdSearchHelp = New System.Windows.Forms.Button
        Me.btnOption = New System.Windows.Forms.Button
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnuRegistration = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuUpgradeUpgrade = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuUpgradeActivate = New System.Windows.Forms.ToolStripMenuItem
        Me.DeactivateThisComputerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuUpgradeActivateHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTraining = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuExplainProfile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDivider = New System.Windows.Forms.ToolStripSeparator
        Me.mnuCreateProfile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSelectProfile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTrainProfile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuConfigureMic = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDivider2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuProfileSettings = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTrainTheMouse = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSurvey = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTakeSurvey = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTutorial = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDivider10 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHelpIntro = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpQuickstart = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpInstall = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpActivation = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTrainingHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpOverview = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpBasic = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuJotANote = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpStuff = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpPlaces = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpFun = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpCustom = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpMusic = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpBookmark = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpSearches = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpSocial = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuGaming = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAPI = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpOptions = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuGamingDownload = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuVoIP = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTurningOffCommands = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAudioOptions = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuWebcam = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpTips = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpMacs = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpFAQ = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpGlossary = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTroubleshootMic = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpEULA = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpIP = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDivider3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDaltavoHome = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSupport = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu_tellafriend = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTellAFriend = New System.Windows.Forms.ToolStripMenuItem
        Me.TakeASurveyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContactUsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBetaContact = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBetaHome = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBetaNews = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBetaBugs = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBetaFeedback = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBetaBug = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBetaNew = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBetaOther = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBetaSurvey = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBetaInviteFriend = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTurnOffCommands = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMoreGameProfiles = New System.Windows.Forms.ToolStripMenuItem
        Me.fmAPI = New System.Windows.Forms.Panel
        Me.Label52 = New System.Windows.Forms.Label
        Me.lstViewAPI = New System.Windows.Forms.ListView
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnPrintAPI = New System.Windows.Forms.Button
        Me.lboxApis = New System.Windows.Forms.ListBox
        Me.lblApiTrigger = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.fmcustomCommands = New System.Windows.Forms.Panel
        Me.lvwCustCommands1 = New System.Windows.Forms.ListView
        Me.lblupgrade1 = New System.Windows.Forms.Label
        Me.lblCustPrem1 = New System.Windows.Forms.Label
        Me.lblCustPrem2 = New System.Windows.Forms.Label
        Me.lblCustPrem3 = New System.Windows.Forms.Label
        Me.lblCustPrem4 = New System.Windows.Forms.Label
        Me.fmBookmarks = New System.Windows.Forms.Panel
        Me.Label51 = New System.Windows.Forms.Label
        Me.Picture4 = New System.Windows.Forms.PictureBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.fmwebCommands = New System.Windows.Forms.Panel
        Me.lstvwPlacesCommands = New System.Windows.Forms.ListView
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.fmMusic = New System.Windows.Forms.Panel
        Me.lstViewMusicSearch = New System.Windows.Forms.ListView
        Me.lstViewMusicBasic = New System.Windows.Forms.ListView
        Me.lstViewMusicOther = New System.Windows.Forms.ListView
        Me.lstViewPlay = New System.Windows.Forms.ListView
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.fmMouseConfig = New System.Windows.Forms.Panel
        Me.cmdTabControl = New System.Windows.Forms.Button
        Me.cmdSkype = New System.Windows.Forms.Button
        Me.pictJajahOuter = New System.Windows.Forms.Panel
        Me.pictjajah = New System.Windows.Forms.PictureBox
        Me.cmdJajah = New System.Windows.Forms.Button
        Me.Picture1 = New System.Windows.Forms.PictureBox
        Me.lblWebcamSelected = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.lblWebcamSelectedTitle = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Image1 = New System.Windows.Forms.PictureBox
        Me.lblIWant = New System.Windows.Forms.Label
        Me.CommonDialog1Open = New System.Windows.Forms.OpenFileDialog
        Me.fmGaming = New System.Windows.Forms.Panel
        Me.btnGamingHelp = New System.Windows.Forms.Button
        Me.btnPrintProfile = New System.Windows.Forms.Button
        Me.Command23 = New System.Windows.Forms.Button
        Me.btnDeleteProfile = New System.Windows.Forms.Button
        Me.Command20 = New System.Windows.Forms.Button
        Me.lboxGamingProfiles = New System.Windows.Forms.ListBox
        Me.lstViewGaming = New System.Windows.Forms.ListView
        Me.lblProfileTrigger = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.fmClientCommands = New System.Windows.Forms.Panel
        Me.pctClientTabImg = New System.Windows.Forms.PictureBox
        Me.lstvwClientCommands = New System.Windows.Forms.ListView
        Me.lblClientTabLabel = New System.Windows.Forms.Label
        Me.Command18 = New System.Windows.Forms.Button
        Me.Command17 = New System.Windows.Forms.Button
        Me.timerGaming = New System.Windows.Forms.Timer(Me.components)
        Me.Command16 = New System.Windows.Forms.Button
        Me.Command14 = New System.Windows.Forms.Button
        Me.Command13 = New System.Windows.Forms.Button
        Me.Command4 = New System.Windows.Forms.Button
        Me.Command3 = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.pctListeningBound = New System.Windows.Forms.Panel
        Me.pctListening = New System.Windows.Forms.PictureBox
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.fmSocial = New System.Windows.Forms.Panel
        Me.lstViewFacebook = New System.Windows.Forms.ListView
        Me.lstviewMySpace = New System.Windows.Forms.ListView
        Me.lstViewLogin = New System.Windows.Forms.ListView
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.fmFirstTime = New System.Windows.Forms.Panel
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.lblLocation = New System.Windows.Forms.Label
        Me.lblFeedback = New System.Windows.Forms.Label
        Me.lblUpgrade = New System.Windows.Forms.Label
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuMuteDaltavo = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSysTrayShow = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSysTrayClose = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.TabStrip1 = New System.Windows.Forms.TabControl
        Me.tabBasic = New System.Windows.Forms.TabPage
        Me.fmvoiceCommands = New System.Windows.Forms.Panel
        Me.tabStripBasic = New System.Windows.Forms.TabControl
        Me.tabBasicBasic = New System.Windows.Forms.TabPage
        Me.fmBasicBasic = New System.Windows.Forms.Panel
        Me.lstViewBasic = New System.Windows.Forms.ListView
        Me.lblSayTheWords = New System.Windows.Forms.Label
        Me.tabBasicJotANote = New System.Windows.Forms.TabPage
        Me.fmBasicDictation = New System.Windows.Forms.Panel
        Me.Label53 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.lstViewDictation = New System.Windows.Forms.ListView
        Me.Label47 = New System.Windows.Forms.Label
        Me._Label4_0 = New System.Windows.Forms.Label
        Me.tabStuff = New System.Windows.Forms.TabPage
        Me.fmStuff = New System.Windows.Forms.Panel
        Me.lstvwStuffCommands = New System.Windows.Forms.ListView
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.tabPlaces = New System.Windows.Forms.TabPage
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.fmFun = New System.Windows.Forms.Panel
        Me.Label8 = New System.Windows.Forms.Label
        Me.lstvwFunCommands = New System.Windows.Forms.ListView
        Me.Label33 = New System.Windows.Forms.Label
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.TabPage9 = New System.Windows.Forms.TabPage
        Me.fmSearches = New System.Windows.Forms.Panel
        Me.lstvwRegSearch = New System.Windows.Forms.ListView
        Me.lstvwSpellSearch = New System.Windows.Forms.ListView
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.TabPage10 = New System.Windows.Forms.TabPage
        Me.TabPage11 = New System.Windows.Forms.TabPage
        Me.TabPage12 = New System.Windows.Forms.TabPage
        Me.TabPage13 = New System.Windows.Forms.TabPage
        Me.TabPage14 = New System.Windows.Forms.TabPage
        Me.Button2 = New System.Windows.Forms.Button
        Me.pctCoverUpFlashForBeta = New System.Windows.Forms.PictureBox
        Me.WebBrowser6 = New System.Windows.Forms.WebBrowser
        Me.WebBrowser5 = New System.Windows.Forms.WebBrowser
        Me.WebBrowser4 = New System.Windows.Forms.WebBrowser
        Me.WebBrowser3 = New System.Windows.Forms.WebBrowser
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser
        Me.WebBrowser2 = New System.Windows.Forms.WebBrowser
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel
        CType(Me.Picture2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainMenu1.SuspendLayout()
        Me.fmAPI.SuspendLayout()
        Me.fmcustomCommands.SuspendLayout()
        Me.fmBookmarks.SuspendLayout()
        CType(Me.Picture4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmwebCommands.SuspendLayout()
        Me.fmMusic.SuspendLayout()
        Me.fmMouseConfig.SuspendLayout()
        Me.pictJajahOuter.SuspendLayout()
        CType(Me.pictjajah, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmGaming.SuspendLayout()
        Me.fmClientCommands.SuspendLayout()
        CType(Me.pctClientTabImg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pctListeningBound.SuspendLayout()
        CType(Me.pctListening, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmSocial.SuspendLayout()
        Me.fmFirstTime.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.TabStrip1.SuspendLayout()
        Me.tabBasic.SuspendLayout()
        Me.fmvoiceCommands.SuspendLayout()
        Me.tabStripBasic.SuspendLayout()
        Me.tabBasicBasic.SuspendLayout()
        Me.fmBasicBasic.SuspendLayout()
        Me.tabBasicJotANote.SuspendLayout()
        Me.fmBasicDictation.SuspendLayout()
        Me.tabStuff.SuspendLayout()
        Me.fmStuff.SuspendLayout()
        Me.tabPlaces.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.fmFun.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.fmSearches.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.TabPage13.SuspendLayout()
        Me.TabPage14.SuspendLayout()
        CType(Me.pctCoverUpFlashForBeta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdAPIDelete
        '
        Me.cmdAPIDelete.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAPIDelete.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAPIDelete.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAPIDelete.ForeColor = System.Drawing.Color.Firebrick
        Me.cmdAPIDelete.Location = New System.Drawing.Point(336, 280)
        Me.cmdAPIDelete.Name = "cmdAPIDelete"
        Me.cmdAPIDelete.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAPIDelete.Size = New System.Drawing.Size(73, 25)
        Me.cmdAPIDelete.TabIndex = 161
        Me.cmdAPIDelete.Text = "Delete API"
        Me.ToolTip1.SetToolTip(Me.cmdAPIDelete, "Delete the selected API")
        Me.cmdAPIDelete.UseVisualStyleBackColor = False
        '
        'cmdAPIAdd
        '
        Me.cmdAPIAdd.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAPIAdd.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAPIAdd.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAPIAdd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAPIAdd.Location = New System.Drawing.Point(336, 249)
        Me.cmdAPIAdd.Name = "cmdAPIAdd"
        Me.cmdAPIAdd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAPIAdd.Size = New System.Drawing.Size(73, 25)
        Me.cmdAPIAdd.TabIndex = 160
        Me.cmdAPIAdd.Text = "Add API"
        Me.ToolTip1.SetToolTip(Me.cmdAPIAdd, "Create a new API")
        Me.cmdAPIAdd.UseVisualStyleBackColor = False
        '
        'cmdAPIHelp
        '
        Me.cmdAPIHelp.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAPIHelp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAPIHelp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAPIHelp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAPIHelp.Location = New System.Drawing.Point(427, 249)
        Me.cmdAPIHelp.Name = "cmdAPIHelp"
        Me.cmdAPIHelp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAPIHelp.Size = New System.Drawing.Size(73, 25)
        Me.cmdAPIHelp.TabIndex = 159
        Me.cmdAPIHelp.Text = "API Help"
        Me.ToolTip1.SetToolTip(Me.cmdAPIHelp, "Click here for help creating custom APIs")
        Me.cmdAPIHelp.UseVisualStyleBackColor = False
        '
        'btnAdvanced
        '
        Me.btnAdvanced.BackColor = System.Drawing.SystemColors.Control
        Me.btnAdvanced.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnAdvanced.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdvanced.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAdvanced.Location = New System.Drawing.Point(3, 208)
        Me.btnAdvanced.Name = "btnAdvanced"
        Me.btnAdvanced.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnAdvanced.Size = New System.Drawing.Size(151, 25)
        Me.btnAdvanced.TabIndex = 171
        Me.btnAdvanced.Text = "Advanced"
        Me.ToolTip1.SetToolTip(Me.btnAdvanced, "Click here for help about the different settings on the options page")
        Me.btnAdvanced.UseVisualStyleBackColor = False
        Me.btnAdvanced.Visible = False
        '
        'ckBalloons
        '
        Me.ckBalloons.BackColor = System.Drawing.SystemColors.Control
        Me.ckBalloons.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckBalloons.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckBalloons.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckBalloons.Location = New System.Drawing.Point(8, 75)
        Me.ckBalloons.Name = "ckBalloons"
        Me.ckBalloons.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ckBalloons.Size = New System.Drawing.Size(201, 34)
        Me.ckBalloons.TabIndex = 146
        Me.ckBalloons.Text = "Display what daltavo hears in a balloon"
        Me.ToolTip1.SetToolTip(Me.ckBalloons, "If checked, the welcome screen will display when daltavo starts")
        Me.ckBalloons.UseVisualStyleBackColor = False
        '
        'Command12
        '
        Me.Command12.BackColor = System.Drawing.SystemColors.Control
        Me.Command12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command12.Location = New System.Drawing.Point(3, 177)
        Me.Command12.Name = "Command12"
        Me.Command12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command12.Size = New System.Drawing.Size(151, 25)
        Me.Command12.TabIndex = 172
        Me.Command12.Text = "Click For  Help"
        Me.ToolTip1.SetToolTip(Me.Command12, "Click here for help about the different settings on the options page")
        Me.Command12.UseVisualStyleBackColor = False
        '
        'cmdAddChat
        '
        Me.cmdAddChat.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAddChat.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAddChat.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAddChat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAddChat.Location = New System.Drawing.Point(264, 368)
        Me.cmdAddChat.Name = "cmdAddChat"
        Me.cmdAddChat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAddChat.Size = New System.Drawing.Size(226, 25)
        Me.cmdAddChat.TabIndex = 39
        Me.cmdAddChat.Text = "Not on the list?  Click to find your program."
        Me.ToolTip1.SetToolTip(Me.cmdAddChat, "Click here to select a program not in the webcam list.  After you select the pro" & _
                "gram, it will open whenever you say the phrase ""go webcam""")
        Me.cmdAddChat.UseVisualStyleBackColor = False
        '
        'cboChatList
        '
        Me.cboChatList.BackColor = System.Drawing.SystemColors.Window
        Me.cboChatList.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboChatList.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboChatList.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboChatList.Location = New System.Drawing.Point(80, 368)
        Me.cboChatList.Name = "cboChatList"
        Me.cboChatList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboChatList.Size = New System.Drawing.Size(177, 22)
        Me.cboChatList.TabIndex = 174
        Me.ToolTip1.SetToolTip(Me.cboChatList, resources.GetString("cboChatList.ToolTip"))
        '
        'ckAutoStart
        '
        Me.ckAutoStart.BackColor = System.Drawing.SystemColors.Control
        Me.ckAutoStart.Checked = True
        Me.ckAutoStart.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckAutoStart.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckAutoStart.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckAutoStart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckAutoStart.Location = New System.Drawing.Point(8, 46)
        Me.ckAutoStart.Name = "ckAutoStart"
        Me.ckAutoStart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ckAutoStart.Size = New System.Drawing.Size(264, 33)
        Me.ckAutoStart.TabIndex = 10
        Me.ckAutoStart.Text = "Start Automatically When the Computer Turns On"
        Me.ToolTip1.SetToolTip(Me.ckAutoStart, "If checked, the daltavo will autmatically run when the computer starts")
        Me.ckAutoStart.UseVisualStyleBackColor = False
        '
        'ckShowSplash
        '
        Me.ckShowSplash.BackColor = System.Drawing.SystemColors.Control
        Me.ckShowSplash.Checked = True
        Me.ckShowSplash.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckShowSplash.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckShowSplash.Enabled = False
        Me.ckShowSplash.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckShowSplash.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckShowSplash.Location = New System.Drawing.Point(151, 181)
        Me.ckShowSplash.Name = "ckShowSplash"
        Me.ckShowSplash.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ckShowSplash.Size = New System.Drawing.Size(249, 34)
        Me.ckShowSplash.TabIndex = 9
        Me.ckShowSplash.Text = "Display the Welcome Screen When it Starts "
        Me.ToolTip1.SetToolTip(Me.ckShowSplash, "If checked, the welcome screen will display when daltavo starts")
        Me.ckShowSplash.UseVisualStyleBackColor = False
        Me.ckShowSplash.Visible = False
        '
        'ckShowMain
        '
        Me.ckShowMain.BackColor = System.Drawing.SystemColors.Control
        Me.ckShowMain.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckShowMain.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckShowMain.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckShowMain.Location = New System.Drawing.Point(199, 207)
        Me.ckShowMain.Name = "ckShowMain"
        Me.ckShowMain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ckShowMain.Size = New System.Drawing.Size(201, 26)
        Me.ckShowMain.TabIndex = 8
        Me.ckShowMain.Text = "Display this Screen When it Starts"
        Me.ToolTip1.SetToolTip(Me.ckShowMain, "If checked, the mouse screen will display when daltavo starts")
        Me.ckShowMain.UseVisualStyleBackColor = False
        Me.ckShowMain.Visible = False
        '
        'btnApplyNewSetting
        '
        Me.btnApplyNewSetting.BackColor = System.Drawing.SystemColors.Control
        Me.btnApplyNewSetting.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnApplyNewSetting.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApplyNewSetting.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnApplyNewSetting.Location = New System.Drawing.Point(387, 248)
        Me.btnApplyNewSetting.Name = "btnApplyNewSetting"
        Me.btnApplyNewSetting.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnApplyNewSetting.Size = New System.Drawing.Size(150, 42)
        Me.btnApplyNewSetting.TabIndex = 173
        Me.btnApplyNewSetting.Text = "&Apply New Setting"
        Me.ToolTip1.SetToolTip(Me.btnApplyNewSetting, "Click here to switch your mouse between left and right-handed settings")
        Me.btnApplyNewSetting.UseVisualStyleBackColor = False
        '
        'Picture2
        '
        Me.Picture2.BackColor = System.Drawing.SystemColors.Control
        Me.Picture2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Picture2.Location = New System.Drawing.Point(392, 8)
        Me.Picture2.Name = "Picture2"
        Me.Picture2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture2.Size = New System.Drawing.Size(137, 233)
        Me.Picture2.TabIndex = 6
        Me.Picture2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Picture2, "The current left or right-handed setting for your mouse")
        '
        'Command10
        '
        Me.Command10.BackColor = System.Drawing.SystemColors.Control
        Me.Command10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command10.Location = New System.Drawing.Point(480, 256)
        Me.Command10.Name = "Command10"
        Me.Command10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command10.Size = New System.Drawing.Size(57, 25)
        Me.Command10.TabIndex = 101
        Me.Command10.Text = " Help"
        Me.ToolTip1.SetToolTip(Me.Command10, "Click here for help creating custom speech commands")
        Me.Command10.UseVisualStyleBackColor = False
        '
        'cmdAddCommand
        '
        Me.cmdAddCommand.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAddCommand.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAddCommand.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAddCommand.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAddCommand.Location = New System.Drawing.Point(296, 256)
        Me.cmdAddCommand.Name = "cmdAddCommand"
        Me.cmdAddCommand.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAddCommand.Size = New System.Drawing.Size(57, 25)
        Me.cmdAddCommand.TabIndex = 19
        Me.cmdAddCommand.Text = "Add"
        Me.ToolTip1.SetToolTip(Me.cmdAddCommand, "Create a new command")
        Me.cmdAddCommand.UseVisualStyleBackColor = False
        '
        'cmdRemoveCommand
        '
        Me.cmdRemoveCommand.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRemoveCommand.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRemoveCommand.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRemoveCommand.ForeColor = System.Drawing.Color.Firebrick
        Me.cmdRemoveCommand.Location = New System.Drawing.Point(360, 256)
        Me.cmdRemoveCommand.Name = "cmdRemoveCommand"
        Me.cmdRemoveCommand.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRemoveCommand.Size = New System.Drawing.Size(57, 25)
        Me.cmdRemoveCommand.TabIndex = 18
        Me.cmdRemoveCommand.Text = "Remove"
        Me.ToolTip1.SetToolTip(Me.cmdRemoveCommand, "Delete the selected command")
        Me.cmdRemoveCommand.UseVisualStyleBackColor = False
        '
        'Command9
        '
        Me.Command9.BackColor = System.Drawing.SystemColors.Control
        Me.Command9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command9.Location = New System.Drawing.Point(449, 263)
        Me.Command9.Name = "Command9"
        Me.Command9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command9.Size = New System.Drawing.Size(88, 42)
        Me.Command9.TabIndex = 100
        Me.Command9.Text = "Bookmark Help"
        Me.ToolTip1.SetToolTip(Me.Command9, "Click here for bookmark search and bookmark spellsearch help")
        Me.Command9.UseVisualStyleBackColor = False
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(16, 264)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(197, 41)
        Me.Command1.TabIndex = 65
        Me.Command1.Text = "Import / Create Custom Speech Commands from Bookmarks/Favorites"
        Me.ToolTip1.SetToolTip(Me.Command1, "Click here to begin the process of creating custom speech commands from browser " & _
                "bookmark/favorites and del.icio.us bookmark/favorites")
        Me.Command1.UseVisualStyleBackColor = False
        '
        'Command15
        '
        Me.Command15.BackColor = System.Drawing.SystemColors.Control
        Me.Command15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command15.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command15.Location = New System.Drawing.Point(48, 400)
        Me.Command15.Name = "Command15"
        Me.Command15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command15.Size = New System.Drawing.Size(105, 25)
        Me.Command15.TabIndex = 124
        Me.Command15.Text = "&Tutorial"
        Me.ToolTip1.SetToolTip(Me.Command15, "Click here to hide the program")
        Me.Command15.UseVisualStyleBackColor = False
        '
        'cmdTrain
        '
        Me.cmdTrain.BackColor = System.Drawing.SystemColors.Control
        Me.cmdTrain.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdTrain.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTrain.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdTrain.Location = New System.Drawing.Point(40, 3319)
        Me.cmdTrain.Name = "cmdTrain"
        Me.cmdTrain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdTrain.Size = New System.Drawing.Size(105, 25)
        Me.cmdTrain.TabIndex = 1
        Me.cmdTrain.Text = "&Train daltavo"
        Me.ToolTip1.SetToolTip(Me.cmdTrain, "Click here to train the mouse to recognize your voice - this is an important fir" & _
                "st step when you first start using this software, as it will help increase its ac" & _
                "curacy in recognizing your voice")
        Me.cmdTrain.UseVisualStyleBackColor = False
        '
        'cmdPrint
        '
        Me.cmdPrint.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPrint.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPrint.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPrint.Location = New System.Drawing.Point(48, 352)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPrint.Size = New System.Drawing.Size(105, 25)
        Me.cmdPrint.TabIndex = 0
        Me.cmdPrint.Text = "&Print Commands"
        Me.ToolTip1.SetToolTip(Me.cmdPrint, "Click here to print a handy, short list of Voice Commands that this program reco" & _
                "gnizes")
        Me.cmdPrint.UseVisualStyleBackColor = False
        '
        'BtnExit
        '
        Me.BtnExit.BackColor = System.Drawing.SystemColors.Control
        Me.BtnExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnExit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnExit.Image = CType(resources.GetObject("BtnExit.Image"), System.Drawing.Image)
        Me.BtnExit.Location = New System.Drawing.Point(48, 424)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnExit.Size = New System.Drawing.Size(105, 25)
        Me.BtnExit.TabIndex = 3
        Me.BtnExit.Text = "&Quit daltavo"
        Me.ToolTip1.SetToolTip(Me.BtnExit, "Click here to exit the program")
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'btnHide
        '
        Me.btnHide.BackColor = System.Drawing.SystemColors.Control
        Me.btnHide.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnHide.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHide.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnHide.Location = New System.Drawing.Point(48, 376)
        Me.btnHide.Name = "btnHide"
        Me.btnHide.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnHide.Size = New System.Drawing.Size(105, 25)
        Me.btnHide.TabIndex = 2
        Me.btnHide.Text = "&Hide daltavo"
        Me.ToolTip1.SetToolTip(Me.btnHide, "Click here to hide the program")
        Me.btnHide.UseVisualStyleBackColor = False
        '
        'cmdSocialSetup
        '
        Me.cmdSocialSetup.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSocialSetup.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSocialSetup.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSocialSetup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSocialSetup.Location = New System.Drawing.Point(8, 360)
        Me.cmdSocialSetup.Name = "cmdSocialSetup"
        Me.cmdSocialSetup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSocialSetup.Size = New System.Drawing.Size(137, 25)
        Me.cmdSocialSetup.TabIndex = 109
        Me.cmdSocialSetup.Text = "Setup Social Networking"
        Me.ToolTip1.SetToolTip(Me.cmdSocialSetup, "Setup daltavo so that it you can use the login speech commands")
        Me.cmdSocialSetup.UseVisualStyleBackColor = False
        '
        'Command11
        '
        Me.Command11.BackColor = System.Drawing.SystemColors.Control
        Me.Command11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command11.Location = New System.Drawing.Point(376, 322)
        Me.Command11.Name = "Command11"
        Me.Command11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command11.Size = New System.Drawing.Size(145, 25)
        Me.Command11.TabIndex = 102
        Me.Command11.Text = "Music Help"
        Me.ToolTip1.SetToolTip(Me.Command11, "Click here for help using the Music speech commands")
        Me.Command11.UseVisualStyleBackColor = False
        '
        'Command5
        '
        Me.Command5.BackColor = System.Drawing.SystemColors.Control
        Me.Command5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command5.Location = New System.Drawing.Point(259, 245)
        Me.Command5.Name = "Command5"
        Me.Command5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command5.Size = New System.Drawing.Size(121, 27)
        Me.Command5.TabIndex = 94
        Me.Command5.Text = "Search Help"
        Me.ToolTip1.SetToolTip(Me.Command5, "Click here to view standard search help")
        Me.Command5.UseVisualStyleBackColor = False
        '
        'cmdSearchHelp
        '
        Me.cmdSearchHelp.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSearchHelp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSearchHelp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSearchHelp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSearchHelp.Location = New System.Drawing.Point(256, 368)
        Me.cmdSearchHelp.Name = "cmdSearchHelp"
        Me.cmdSearchHelp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSearchHelp.Size = New System.Drawing.Size(199, 25)
        Me.cmdSearchHelp.TabIndex = 81
        Me.cmdSearchHelp.Text = "Click Here for Local Search Settings"
        Me.ToolTip1.SetToolTip(Me.cmdSearchHelp, "Click here to view and set local search settings, and for additional help about l" & _
                "ocal searches and local search settings")
        Me.cmdSearchHelp.UseVisualStyleBackColor = False
        '
        'btnOption
        '
        Me.btnOption.BackColor = System.Drawing.SystemColors.Control
        Me.btnOption.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnOption.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOption.Location = New System.Drawing.Point(3, 146)
        Me.btnOption.Name = "btnOption"
        Me.btnOption.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnOption.Size = New System.Drawing.Size(151, 25)
        Me.btnOption.TabIndex = 170
        Me.btnOption.Text = "Beep, Intro && Audio Options"
        Me.ToolTip1.SetToolTip(Me.btnOption, "Click here for help about the different settings on the options page")
        Me.btnOption.UseVisualStyleBackColor = False
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRegistration, Me.mnuTraining, Me.mnuSurvey, Me.mnuHelp, Me.mnu_tellafriend, Me.mnuBetaContact, Me.mnuTurnOffCommands, Me.mnuMoreGameProfiles})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(785, 24)
        Me.MainMenu1.TabIndex = 159
        '
        'mnuRegistration
        '
        Me.mnuRegistration.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUpgradeUpgrade, Me.mnuUpgradeActivate, Me.DeactivateThisComputerToolStripMenuItem, Me.ToolStripSeparator1, Me.mnuUpgradeActivateHelp})
        Me.mnuRegistration.Name = "mnuRegistration"
        Me.mnuRegistration.Size = New System.Drawing.Size(123, 20)
        Me.mnuRegistration.Text = "Upgrade && Activate"
        '
        'mnuUpgradeUpgrade
        '
        Me.mnuUpgradeUpgrade.Name = "mnuUpgradeUpgrade"
        Me.mnuUpgradeUpgrade.Size = New System.Drawing.Size(214, 22)
        Me.mnuUpgradeUpgrade.Text = "Purchase/Upgrade License"
        '
        'mnuUpgradeActivate
        '
        Me.mnuUpgradeActivate.Name = "mnuUpgradeActivate"
        Me.mnuUpgradeActivate.Size = New System.Drawing.Size(214, 22)
        Me.mnuUpgradeActivate.Text = "Activate daltavo"
        '
        'DeactivateThisComputerToolStripMenuItem
        '
        Me.DeactivateThisComputerToolStripMenuItem.Name = "DeactivateThisComputerToolStripMenuItem"
        Me.DeactivateThisComputerToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.DeactivateThisComputerToolStripMenuItem.Text = "Deactivate daltavo"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(211, 6)
        '
        'mnuUpgradeActivateHelp
        '
        Me.mnuUpgradeActivateHelp.Name = "mnuUpgradeActivateHelp"
        Me.mnuUpgradeActivateHelp.Size = New System.Drawing.Size(214, 22)
        Me.mnuUpgradeActivateHelp.Text = "Activation Help"
        '
        'mnuTraining
        '
        Me.mnuTraining.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuExplainProfile, Me.mnuDivider, Me.mnuCreateProfile, Me.mnuSelectProfile, Me.mnuTrainProfile, Me.mnuConfigureMic, Me.mnuDivider2, Me.mnuProfileSettings, Me.mnuTrainTheMouse})
        Me.mnuTraining.Name = "mnuTraining"
        Me.mnuTraining.Size = New System.Drawing.Size(185, 20)
        Me.mnuTraining.Text = "Training && Recognition Profiles"
        '
        'mnuExplainProfile
        '
        Me.mnuExplainProfile.Name = "mnuExplainProfile"
        Me.mnuExplainProfile.Size = New System.Drawing.Size(386, 22)
        Me.mnuExplainProfile.Text = "Help - What Is A Recognition Profile, And What Is Training?"
        '
        'mnuDivider
        '
        Me.mnuDivider.Name = "mnuDivider"
        Me.mnuDivider.Size = New System.Drawing.Size(383, 6)
        '
        'mnuCreateProfile
        '
        Me.mnuCreateProfile.Name = "mnuCreateProfile"
        Me.mnuCreateProfile.Size = New System.Drawing.Size(386, 22)
        Me.mnuCreateProfile.Text = "Create A Recognition Profile"
        '
        'mnuSelectProfile
        '
        Me.mnuSelectProfile.Name = "mnuSelectProfile"
        Me.mnuSelectProfile.Size = New System.Drawing.Size(386, 22)
        Me.mnuSelectProfile.Text = "Select A Different Recognition Profile / Change My Settings"
        '
        'mnuTrainProfile
        '
        Me.mnuTrainProfile.Name = "mnuTrainProfile"
        Me.mnuTrainProfile.Size = New System.Drawing.Size(386, 22)
        Me.mnuTrainProfile.Text = "Train A Recognition Profile"
        '
        'mnuConfigureMic
        '
        Me.mnuConfigureMic.Name = "mnuConfigureMic"
        Me.mnuConfigureMic.Size = New System.Drawing.Size(386, 22)
        Me.mnuConfigureMic.Text = "Configure Your Microphone"
        '
        'mnuDivider2
        '
        Me.mnuDivider2.Name = "mnuDivider2"
        Me.mnuDivider2.Size = New System.Drawing.Size(383, 6)
        '
        'mnuProfileSettings
        '
        Me.mnuProfileSettings.Name = "mnuProfileSettings"
        Me.mnuProfileSettings.Size = New System.Drawing.Size(386, 22)
        Me.mnuProfileSettings.Text = "Show My Current Recognition Profile"
        '
        'mnuTrainTheMouse
        '
        Me.mnuTrainTheMouse.Enabled = False
        Me.mnuTrainTheMouse.Name = "mnuTrainTheMouse"
        Me.mnuTrainTheMouse.Size = New System.Drawing.Size(386, 22)
        Me.mnuTrainTheMouse.Text = "junk--Train Daltavo"
        Me.mnuTrainTheMouse.Visible = False
        '
        'mnuSurvey
        '
        Me.mnuSurvey.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTakeSurvey})
        Me.mnuSurvey.Name = "mnuSurvey"
        Me.mnuSurvey.Size = New System.Drawing.Size(93, 20)
        Me.mnuSurvey.Text = "Questionnaire"
        Me.mnuSurvey.Visible = False
        '
        'mnuTakeSurvey
        '
        Me.mnuTakeSurvey.Name = "mnuTakeSurvey"
        Me.mnuTakeSurvey.Size = New System.Drawing.Size(246, 22)
        Me.mnuTakeSurvey.Text = "Participate In Our Questionnaire!"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTutorial, Me.mnuDivider10, Me.mnuHelpIntro, Me.mnuHelpQuickstart, Me.mnuHelpInstall, Me.mnuHelpActivation, Me.mnuTrainingHelp, Me.mnuHelpOverview, Me.mnuHelpBasic, Me.mnuJotANote, Me.mnuHelpStuff, Me.mnuHelpPlaces, Me.mnuHelpFun, Me.mnuHelpCustom, Me.mnuHelpMusic, Me.mnuHelpBookmark, Me.mnuHelpSearches, Me.mnuHelpSocial, Me.mnuGaming, Me.mnuAPI, Me.mnuHelpOptions, Me.mnuGamingDownload, Me.mnuVoIP, Me.mnuTurningOffCommands, Me.mnuAudioOptions, Me.mnuWebcam, Me.mnuHelpTips, Me.mnuHelpMacs, Me.mnuHelpFAQ, Me.mnuHelpGlossary, Me.mnuTroubleshootMic, Me.mnuHelpEULA, Me.mnuHelpIP, Me.mnuDivider3, Me.mnuAbout, Me.mnuDaltavoHome, Me.mnuSupport})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelp.Text = "Help"
        '
        'mnuTutorial
        '
        Me.mnuTutorial.Name = "mnuTutorial"
        Me.mnuTutorial.Size = New System.Drawing.Size(615, 22)
        Me.mnuTutorial.Text = "Tutorial"
        '
        'mnuDivider10
        '
        Me.mnuDivider10.Name = "mnuDivider10"
        Me.mnuDivider10.Size = New System.Drawing.Size(612, 6)
        '
        'mnuHelpIntro
        '
        Me.mnuHelpIntro.Name = "mnuHelpIntro"
        Me.mnuHelpIntro.Size = New System.Drawing.Size(615, 22)
        Me.mnuHelpIntro.Text = "Introduction"
        '
        'mnuHelpQuickstart
        '
        Me.mnuHelpQuickstart.Name = "mnuHelpQuickstart"
        Me.mnuHelpQuickstart.Size = New System.Drawing.Size(615, 22)
        Me.mnuHelpQuickstart.Text = "Quickstart Instructions"
        '
        'mnuHelpInstall
        '
        Me.mnuHelpInstall.Name = "mnuHelpInstall"
        Me.mnuHelpInstall.Size = New System.Drawing.Size(615, 22)
        Me.mnuHelpInstall.Text = "Installation && Setup"
        '
        'mnuHelpActivation
        '
        Me.mnuHelpActivation.Name = "mnuHelpActivation"
        Me.mnuHelpActivation.Size = New System.Drawing.Size(615, 22)
        Me.mnuHelpActivation.Text = "Activation"
        '
        'mnuTrainingHelp
        '
        Me.mnuTrainingHelp.Name = "mnuTrainingHelp"
        Me.mnuTrainingHelp.Size = New System.Drawing.Size(615, 22)
        Me.mnuTrainingHelp.Text = "Training"
        '
        'mnuHelpOverview
        '
        Me.mnuHelpOverview.Name = "mnuHelpOverview"
        Me.mnuHelpOverview.Size = New System.Drawing.Size(615, 22)
        Me.mnuHelpOverview.Text = "Using daltavo - Overview"
        '
        'mnuHelpBasic
        '
        Me.mnuHelpBasic.Name = "mnuHelpBasic"
        Me.mnuHelpBasic.Size = New System.Drawing.Size(615, 22)
        Me.mnuHelpBasic.Text = "Basic Tab - Speech Commands That Cause The OS To Perform Actions"
        '
        'mnuJotANote
        '
        Me.mnuJotANote.Name = "mnuJotANote"
        Me.mnuJotANote.Size = New System.Drawing.Size(615, 22)
        Me.mnuJotANote.Text = "Jot-A-Note - Dictation In daltavo"
        '
        'mnuHelpStuff
        '
        Me.mnuHelpStuff.Name = "mnuHelpStuff"
        Me.mnuHelpStuff.Size = New System.Drawing.Size(615, 22)
        Me.mnuHelpStuff.Text = "Stuff Tab - Speech Commands That Link To Websites Providing Products/Services"
        '
        'mnuHelpPlaces
        '
        Me.mnuHelpPlaces.Name = "mnuHelpPlaces"
        Me.mnuHelpPlaces.Size = New System.Drawing.Size(615, 22)
        Me.mnuHelpPlaces.Text = "Places Tab - Speech Commands That Link Very Popular Websites"
        '
        'mnuHelpFun
        '
        Me.mnuHelpFun.Name = "mnuHelpFun"
        Me.mnuHelpFun.Size = New System.Drawing.Size(615, 22)
        Me.mnuHelpFun.Text = "Fun Tab - Speech Commands That Link To Fun && Unusual Websites"
        '
        'mnuHelpCustom
        '
        Me.mnuHelpCustom.Name = "mnuHelpCustom"
        Me.mnuHelpCustom.Size = New System.Drawing.Size(615, 22)
        Me.mnuHelpCustom.Text = "Custom Tab - Create Your Own Speech Commands"
        '
        'mnuHelpMusic
        '
        Me.mnuHelpMusic.Name = "mnuHelpMusic"
        Me.mnuHelpMusic.Size = New System.Drawing.Size(615, 22)
        Me.mnuHelpMusic.Text = "Music Tab - Control iTunes by Apple Via Speech Commands"
        '
        'mnuHelpBookmark
        '
        Me.mnuHelpBookmark.Name = "mnuHelpBookmark"
        Me.mnuHelpBookmark.Size = New System.Drawing.Size(615, 22)
        Me.mnuHelpBookmark.Text = "Bookmark Tab - Create Your Own Speech Commands From Your Browser Bookmarks, && S" & _
            "earch Them!"
        '
        'mnuHelpSearches
        '
        Me.mnuHelpSearches.Name = "mnuHelpSearches"
        Me.mnuHelpSearches.Size = New System.Drawing.Size(615, 22)
        Me.mnuHelpSearches.Text = "Searches Tab - Search The Internet By Talking To Your PC"
        '
        'mnuHelpSocial
        '
        Me.mnuHelpSocial.Name = "mnuHelpSocial"
        Me.mnuHelpSocial.Size = New System.Drawing.Size(615, 22)
        Me.mnuHelpSocial.Text = "Social Tab - Log Into && Navigate Facebook && MySpace Using Speech Commands"
        '
        'mnuGaming
        '
        Me.mnuGaming.Name = "mnuGaming"
        Me.mnuGaming.Size = New System.Drawing.Size(615, 22)
        Me.mnuGaming.Text = "Gaming Tab - Using daltavo with Games && Other Applications"
        '
        'mnuAPI
        '
        Me.mnuAPI.Name = "mnuAPI"
        Me.mnuAPI.Size = New System.Drawing.Size(615, 22)
        Me.mnuAPI.Text = "API Tab - Using the daltavo API to connect to other programs and websites"
        '
        'mnuHelpOptions
        '
        Me.mnuHelpOptions.Name = "mnuHelpOptions"
        Me.mnuHelpOptions.Size = New System.Drawing.Size(615, 22)
        Me.mnuHelpOptions.Text = "Options Tab"
        '
        'mnuGamingDownload
        '
        Me.mnuGamingDownload.Name = "mnuGamingDownload"
        Me.mnuGamingDownload.Size = New System.Drawing.Size(615, 22)
        Me.mnuGamingDownload.Text = "Download More Gaming Profiles"
        '
        'mnuVoIP
        '
        Me.mnuVoIP.Name = "mnuVoIP"
        Me.mnuVoIP.Size = New System.Drawing.Size(615, 22)
        Me.mnuVoIP.Text = "Using Ventrilo And VoIP"
        '
        'mnuTurningOffCommands
        '
        Me.mnuTurningOffCommands.Name = "mnuTurningOffCommands"
        Me.mnuTurningOffCommands.Size = New System.Drawing.Size(615, 22)
        Me.mnuTurningOffCommands.Text = "Turning Voice Commands Off And On"
        '
        'mnuAudioOptions
        '
        Me.mnuAudioOptions.Name = "mnuAudioOptions"
        Me.mnuAudioOptions.Size = New System.Drawing.Size(615, 22)
        Me.mnuAudioOptions.Text = "Audio Options - Chaning The Intro And Beep"
        '
        'mnuWebcam
        '
        Me.mnuWebcam.Name = "mnuWebcam"
        Me.mnuWebcam.Size = New System.Drawing.Size(615, 22)
        Me.mnuWebcam.Text = "Controlling Webcam Programs"
        '
        'mnuHelpTips
        '
        Me.mnuHelpTips.Name = "mnuHelpTips"
        Me.mnuHelpTips.Size = New System.Drawing.Size(615, 22)
        Me.mnuHelpTips.Text = "Tips && Tricks"
        '
        'mnuHelpMacs
        '
        Me.mnuHelpMacs.Name = "mnuHelpMacs"
        Me.mnuHelpMacs.Size = New System.Drawing.Size(615, 22)
        Me.mnuHelpMacs.Text = "Using daltavo On Macs"
        '
        'mnuHelpFAQ
        '
        Me.mnuHelpFAQ.Name = "mnuHelpFAQ"
        Me.mnuHelpFAQ.Size = New System.Drawing.Size(615, 22)
        Me.mnuHelpFAQ.Text = "Frequently Asked Questions"
        '
        'mnuHelpGlossary
        '
        Me.mnuHelpGlossary.Name = "mnuHelpGlossary"
        Me.mnuHelpGlossary.Size = New System.Drawing.Size(615, 22)
        Me.mnuHelpGlossary.Text = "Glossary Of Terms"
        '
        'mnuTroubleshootMic
        '
        Me.mnuTroubleshootMic.Name = "mnuTroubleshootMic"
        Me.mnuTroubleshootMic.Size = New System.Drawing.Size(615, 22)
        Me.mnuTroubleshootMic.Text = "Troubleshoot Microphone Problems"
        '
        'mnuHelpEULA
        '
        Me.mnuHelpEULA.Name = "mnuHelpEULA"
        Me.mnuHelpEULA.Size = New System.Drawing.Size(615, 22)
        Me.mnuHelpEULA.Text = "License Agreement - End User License Agreement (EULA)"
        '
        'mnuHelpIP
        '
        Me.mnuHelpIP.Name = "mnuHelpIP"
        Me.mnuHelpIP.Size = New System.Drawing.Size(615, 22)
        Me.mnuHelpIP.Text = "Copyright/Patent"
        '
        'mnuDivider3
        '
        Me.mnuDivider3.Name = "mnuDivider3"
        Me.mnuDivider3.Size = New System.Drawing.Size(612, 6)
        '
        'mnuAbout
        '
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Size = New System.Drawing.Size(615, 22)
        Me.mnuAbout.Text = "About daltavo"
        '
        'mnuDaltavoHome
        '
        Me.mnuDaltavoHome.Name = "mnuDaltavoHome"
        Me.mnuDaltavoHome.Size = New System.Drawing.Size(615, 22)
        Me.mnuDaltavoHome.Text = "Daltavo Homepage"
        '
        'mnuSupport
        '
        Me.mnuSupport.Name = "mnuSupport"
        Me.mnuSupport.Size = New System.Drawing.Size(615, 22)
        Me.mnuSupport.Text = "Support / Contact Us"
        '
        'mnu_tellafriend
        '
        Me.mnu_tellafriend.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTellAFriend, Me.TakeASurveyToolStripMenuItem, Me.ContactUsToolStripMenuItem})
        Me.mnu_tellafriend.Name = "mnu_tellafriend"
        Me.mnu_tellafriend.Size = New System.Drawing.Size(140, 20)
        Me.mnu_tellafriend.Text = "Feedback/Tell A Friend"
        '
        'mnuTellAFriend
        '
        Me.mnuTellAFriend.Name = "mnuTellAFriend"
        Me.mnuTellAFriend.Size = New System.Drawing.Size(148, 22)
        Me.mnuTellAFriend.Text = "Tell A Friend"
        '
        'TakeASurveyToolStripMenuItem
        '
        Me.TakeASurveyToolStripMenuItem.Name = "TakeASurveyToolStripMenuItem"
        Me.TakeASurveyToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.TakeASurveyToolStripMenuItem.Text = "Take A Survey"
        '
        'ContactUsToolStripMenuItem
        '
        Me.ContactUsToolStripMenuItem.Name = "ContactUsToolStripMenuItem"
        Me.ContactUsToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.ContactUsToolStripMenuItem.Text = "Contact Us"
        '
        'mnuBetaContact
        '
        Me.mnuBetaContact.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBetaHome, Me.mnuBetaNews, Me.mnuBetaBugs, Me.mnuBetaFeedback, Me.mnuBetaSurvey, Me.mnuBetaInviteFriend})
        Me.mnuBetaContact.Name = "mnuBetaContact"
        Me.mnuBetaContact.Size = New System.Drawing.Size(162, 20)
        Me.mnuBetaContact.Text = "Beta News, Bugs, Feedback"
        '
        'mnuBetaHome
        '
        Me.mnuBetaHome.Name = "mnuBetaHome"
        Me.mnuBetaHome.Size = New System.Drawing.Size(240, 22)
        Me.mnuBetaHome.Text = "Beta Home Page"
        '
        'mnuBetaNews
        '
        Me.mnuBetaNews.Name = "mnuBetaNews"
        Me.mnuBetaNews.Size = New System.Drawing.Size(240, 22)
        Me.mnuBetaNews.Text = "FAQ"
        '
        'mnuBetaBugs
        '
        Me.mnuBetaBugs.Name = "mnuBetaBugs"
        Me.mnuBetaBugs.Size = New System.Drawing.Size(240, 22)
        Me.mnuBetaBugs.Text = "Known Bugs"
        '
        'mnuBetaFeedback
        '
        Me.mnuBetaFeedback.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBetaBug, Me.mnuBetaNew, Me.mnuBetaOther})
        Me.mnuBetaFeedback.Name = "mnuBetaFeedback"
        Me.mnuBetaFeedback.Size = New System.Drawing.Size(240, 22)
        Me.mnuBetaFeedback.Text = "Feedback"
        '
        'mnuBetaBug
        '
        Me.mnuBetaBug.Name = "mnuBetaBug"
        Me.mnuBetaBug.Size = New System.Drawing.Size(279, 22)
        Me.mnuBetaBug.Text = "Report A Bug"
        '
        'mnuBetaNew
        '
        Me.mnuBetaNew.Name = "mnuBetaNew"
        Me.mnuBetaNew.Size = New System.Drawing.Size(279, 22)
        Me.mnuBetaNew.Text = "Suggest A New Feature / Improvement"
        '
        'mnuBetaOther
        '
        Me.mnuBetaOther.Name = "mnuBetaOther"
        Me.mnuBetaOther.Size = New System.Drawing.Size(279, 22)
        Me.mnuBetaOther.Text = "Other Reason"
        '
        'mnuBetaSurvey
        '
        Me.mnuBetaSurvey.Name = "mnuBetaSurvey"
        Me.mnuBetaSurvey.Size = New System.Drawing.Size(240, 22)
        Me.mnuBetaSurvey.Text = "Beta Survey"
        '
        'mnuBetaInviteFriend
        '
        Me.mnuBetaInviteFriend.Name = "mnuBetaInviteFriend"
        Me.mnuBetaInviteFriend.Size = New System.Drawing.Size(240, 22)
        Me.mnuBetaInviteFriend.Text = "Invite A Friend To Join The Beta"
        '
        'mnuTurnOffCommands
        '
        Me.mnuTurnOffCommands.Name = "mnuTurnOffCommands"
        Me.mnuTurnOffCommands.Size = New System.Drawing.Size(129, 20)
        Me.mnuTurnOffCommands.Text = "Turn Off Commands"
        '
        'mnuMoreGameProfiles
        '
        Me.mnuMoreGameProfiles.Name = "mnuMoreGameProfiles"
        Me.mnuMoreGameProfiles.Size = New System.Drawing.Size(144, 20)
        Me.mnuMoreGameProfiles.Text = "Get More Game Profiles"
        '
        'fmAPI
        '
        Me.fmAPI.BackColor = System.Drawing.SystemColors.Control
        Me.fmAPI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fmAPI.Controls.Add(Me.Label52)
        Me.fmAPI.Controls.Add(Me.lstViewAPI)
        Me.fmAPI.Controls.Add(Me.Label4)
        Me.fmAPI.Controls.Add(Me.btnPrintAPI)
        Me.fmAPI.Controls.Add(Me.lboxApis)
        Me.fmAPI.Controls.Add(Me.cmdAPIDelete)
        Me.fmAPI.Controls.Add(Me.cmdAPIAdd)
        Me.fmAPI.Controls.Add(Me.cmdAPIHelp)
        Me.fmAPI.Controls.Add(Me.lblApiTrigger)
        Me.fmAPI.Controls.Add(Me.Label50)
        Me.fmAPI.Controls.Add(Me.Label49)
        Me.fmAPI.Controls.Add(Me.Label48)
        Me.fmAPI.Controls.Add(Me.Label45)
        Me.fmAPI.Controls.Add(Me.Label44)
        Me.fmAPI.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmAPI.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fmAPI.ForeColor = System.Drawing.SystemColors.WindowText
        Me.fmAPI.Location = New System.Drawing.Point(3, 3)
        Me.fmAPI.Name = "fmAPI"
        Me.fmAPI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fmAPI.Size = New System.Drawing.Size(545, 401)
        Me.fmAPI.TabIndex = 158
        Me.fmAPI.TabStop = True
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.SystemColors.Control
        Me.Label52.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label52.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label52.Location = New System.Drawing.Point(169, 5)
        Me.Label52.Name = "Label52"
        Me.Label52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label52.Size = New System.Drawing.Size(161, 17)
        Me.Label52.TabIndex = 172
        Me.Label52.Text = "Speech Commands In Profile"
        '
        'lstViewAPI
        '
        Me.lstViewAPI.BackColor = System.Drawing.SystemColors.Window
        Me.lstViewAPI.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstViewAPI.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstViewAPI.FullRowSelect = True
        Me.lstViewAPI.GridLines = True
        Me.lstViewAPI.LabelEdit = True
        Me.lstViewAPI.Location = New System.Drawing.Point(168, 24)
        Me.lstViewAPI.Name = "lstViewAPI"
        Me.lstViewAPI.Size = New System.Drawing.Size(161, 369)
        Me.lstViewAPI.TabIndex = 171
        Me.lstViewAPI.UseCompatibleStateImageBehavior = False
        Me.lstViewAPI.View = System.Windows.Forms.View.Details
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Firebrick
        Me.Label4.Location = New System.Drawing.Point(336, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(156, 30)
        Me.Label4.TabIndex = 170
        Me.Label4.Text = "For Advanced Users Only - " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "First  Review The Help File " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'btnPrintAPI
        '
        Me.btnPrintAPI.BackColor = System.Drawing.SystemColors.Control
        Me.btnPrintAPI.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnPrintAPI.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintAPI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPrintAPI.Location = New System.Drawing.Point(336, 313)
        Me.btnPrintAPI.Name = "btnPrintAPI"
        Me.btnPrintAPI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnPrintAPI.Size = New System.Drawing.Size(73, 25)
        Me.btnPrintAPI.TabIndex = 169
        Me.btnPrintAPI.Text = "Print API"
        Me.btnPrintAPI.UseVisualStyleBackColor = False
        '
        'lboxApis
        '
        Me.lboxApis.BackColor = System.Drawing.SystemColors.Window
        Me.lboxApis.Cursor = System.Windows.Forms.Cursors.Default
        Me.lboxApis.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lboxApis.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lboxApis.ItemHeight = 14
        Me.lboxApis.Location = New System.Drawing.Point(8, 24)
        Me.lboxApis.Name = "lboxApis"
        Me.lboxApis.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lboxApis.Size = New System.Drawing.Size(153, 312)
        Me.lboxApis.TabIndex = 167
        '
        'lblApiTrigger
        '
        Me.lblApiTrigger.BackColor = System.Drawing.SystemColors.Control
        Me.lblApiTrigger.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblApiTrigger.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblApiTrigger.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblApiTrigger.Location = New System.Drawing.Point(8, 339)
        Me.lblApiTrigger.Name = "lblApiTrigger"
        Me.lblApiTrigger.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblApiTrigger.Size = New System.Drawing.Size(154, 54)
        Me.lblApiTrigger.TabIndex = 168
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.SystemColors.Control
        Me.Label50.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label50.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label50.Location = New System.Drawing.Point(339, 190)
        Me.Label50.Name = "Label50"
        Me.Label50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label50.Size = New System.Drawing.Size(198, 64)
        Me.Label50.TabIndex = 166
        Me.Label50.Text = "Add, ediit or delete speech commands to an API Profile by double clicking on an A" & _
            "PI Profile in the list." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.SystemColors.Control
        Me.Label49.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label49.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label49.Location = New System.Drawing.Point(336, 157)
        Me.Label49.Name = "Label49"
        Me.Label49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label49.Size = New System.Drawing.Size(201, 33)
        Me.Label49.TabIndex = 165
        Me.Label49.Text = "To delete an API Profile, click on the API in the list && then click 'Delete API'" & _
            "."
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.SystemColors.Control
        Me.Label48.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label48.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label48.Location = New System.Drawing.Point(336, 133)
        Me.Label48.Name = "Label48"
        Me.Label48.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label48.Size = New System.Drawing.Size(201, 16)
        Me.Label48.TabIndex = 164
        Me.Label48.Text = "To add a new API, click 'Add'."
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.SystemColors.Control
        Me.Label45.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label45.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label45.Location = New System.Drawing.Point(8, 5)
        Me.Label45.Name = "Label45"
        Me.Label45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label45.Size = New System.Drawing.Size(153, 17)
        Me.Label45.TabIndex = 163
        Me.Label45.Text = "API Profiles"
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.SystemColors.Control
        Me.Label44.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label44.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label44.Location = New System.Drawing.Point(336, 71)
        Me.Label44.Name = "Label44"
        Me.Label44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label44.Size = New System.Drawing.Size(198, 65)
        Me.Label44.TabIndex = 162
        Me.Label44.Text = "You can add APIs which allow you to control other programs and websites using co" & _
            "mmand line paramters and website query strings."
        '
        'fmcustomCommands
        '
        Me.fmcustomCommands.BackColor = System.Drawing.SystemColors.Control
        Me.fmcustomCommands.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fmcustomCommands.Controls.Add(Me.Command10)
        Me.fmcustomCommands.Controls.Add(Me.cmdAddCommand)
        Me.fmcustomCommands.Controls.Add(Me.cmdRemoveCommand)
        Me.fmcustomCommands.Controls.Add(Me.lvwCustCommands1)
        Me.fmcustomCommands.Controls.Add(Me.lblupgrade1)
        Me.fmcustomCommands.Controls.Add(Me.lblCustPrem1)
        Me.fmcustomCommands.Controls.Add(Me.lblCustPrem2)
        Me.fmcustomCommands.Controls.Add(Me.lblCustPrem3)
        Me.fmcustomCommands.Controls.Add(Me.lblCustPrem4)
        Me.fmcustomCommands.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmcustomCommands.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fmcustomCommands.ForeColor = System.Drawing.SystemColors.WindowText
        Me.fmcustomCommands.Location = New System.Drawing.Point(3, 3)
        Me.fmcustomCommands.Name = "fmcustomCommands"
        Me.fmcustomCommands.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fmcustomCommands.Size = New System.Drawing.Size(545, 401)
        Me.fmcustomCommands.TabIndex = 17
        Me.fmcustomCommands.TabStop = True
        '
        'lvwCustCommands1
        '
        Me.lvwCustCommands1.BackColor = System.Drawing.SystemColors.Window
        Me.lvwCustCommands1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvwCustCommands1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lvwCustCommands1.FullRowSelect = True
        Me.lvwCustCommands1.GridLines = True
        Me.lvwCustCommands1.LabelEdit = True
        Me.lvwCustCommands1.Location = New System.Drawing.Point(8, 24)
        Me.lvwCustCommands1.Name = "lvwCustCommands1"
        Me.lvwCustCommands1.Size = New System.Drawing.Size(281, 369)
        Me.lvwCustCommands1.TabIndex = 20
        Me.lvwCustCommands1.UseCompatibleStateImageBehavior = False
        Me.lvwCustCommands1.View = System.Windows.Forms.View.Details
        '
        'lblupgrade1
        '
        Me.lblupgrade1.BackColor = System.Drawing.SystemColors.Control
        Me.lblupgrade1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblupgrade1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblupgrade1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblupgrade1.Location = New System.Drawing.Point(296, 40)
        Me.lblupgrade1.Name = "lblupgrade1"
        Me.lblupgrade1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblupgrade1.Size = New System.Drawing.Size(241, 46)
        Me.lblupgrade1.TabIndex = 29
        Me.lblupgrade1.Text = "You can add 75 custom speech commands.  daltavo comes with a few included just to g" & _
            "ive you a taste of how you can use this feature. "
        '
        'lblCustPrem1
        '
        Me.lblCustPrem1.BackColor = System.Drawing.SystemColors.Control
        Me.lblCustPrem1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCustPrem1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustPrem1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCustPrem1.Location = New System.Drawing.Point(8, 8)
        Me.lblCustPrem1.Name = "lblCustPrem1"
        Me.lblCustPrem1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCustPrem1.Size = New System.Drawing.Size(425, 17)
        Me.lblCustPrem1.TabIndex = 24
        Me.lblCustPrem1.Text = "You create the speech command and decide where it takes you..."
        '
        'lblCustPrem2
        '
        Me.lblCustPrem2.BackColor = System.Drawing.SystemColors.Control
        Me.lblCustPrem2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCustPrem2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustPrem2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCustPrem2.Location = New System.Drawing.Point(296, 93)
        Me.lblCustPrem2.Name = "lblCustPrem2"
        Me.lblCustPrem2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCustPrem2.Size = New System.Drawing.Size(233, 33)
        Me.lblCustPrem2.TabIndex = 23
        Me.lblCustPrem2.Text = "To add a new custom speech command, click 'Add'."
        '
        'lblCustPrem3
        '
        Me.lblCustPrem3.BackColor = System.Drawing.SystemColors.Control
        Me.lblCustPrem3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCustPrem3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustPrem3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCustPrem3.Location = New System.Drawing.Point(296, 131)
        Me.lblCustPrem3.Name = "lblCustPrem3"
        Me.lblCustPrem3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCustPrem3.Size = New System.Drawing.Size(201, 52)
        Me.lblCustPrem3.TabIndex = 22
        Me.lblCustPrem3.Text = "To delete a custom speech command, click on the speech command && then click 'rem" & _
            "ove'."
        '
        'lblCustPrem4
        '
        Me.lblCustPrem4.BackColor = System.Drawing.SystemColors.Control
        Me.lblCustPrem4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCustPrem4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustPrem4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCustPrem4.Location = New System.Drawing.Point(296, 183)
        Me.lblCustPrem4.Name = "lblCustPrem4"
        Me.lblCustPrem4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCustPrem4.Size = New System.Drawing.Size(225, 53)
        Me.lblCustPrem4.TabIndex = 21
        Me.lblCustPrem4.Text = "The commands cannot be edited.  To make a change you must delete the old command " & _
            "and a new one."
        '
        'fmBookmarks
        '
        Me.fmBookmarks.BackColor = System.Drawing.SystemColors.Control
        Me.fmBookmarks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fmBookmarks.Controls.Add(Me.Label51)
        Me.fmBookmarks.Controls.Add(Me.Command9)
        Me.fmBookmarks.Controls.Add(Me.Picture4)
        Me.fmBookmarks.Controls.Add(Me.Command1)
        Me.fmBookmarks.Controls.Add(Me.Label24)
        Me.fmBookmarks.Controls.Add(Me.Label18)
        Me.fmBookmarks.Controls.Add(Me.Label15)
        Me.fmBookmarks.Controls.Add(Me.Label14)
        Me.fmBookmarks.Controls.Add(Me.Label13)
        Me.fmBookmarks.Controls.Add(Me.Label9)
        Me.fmBookmarks.Controls.Add(Me.Label6)
        Me.fmBookmarks.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmBookmarks.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fmBookmarks.ForeColor = System.Drawing.SystemColors.WindowText
        Me.fmBookmarks.Location = New System.Drawing.Point(3, 3)
        Me.fmBookmarks.Name = "fmBookmarks"
        Me.fmBookmarks.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fmBookmarks.Size = New System.Drawing.Size(545, 401)
        Me.fmBookmarks.TabIndex = 64
        Me.fmBookmarks.TabStop = True
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.SystemColors.Control
        Me.Label51.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label51.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label51.Location = New System.Drawing.Point(8, 6)
        Me.Label51.Name = "Label51"
        Me.Label51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label51.Size = New System.Drawing.Size(409, 25)
        Me.Label51.TabIndex = 101
        Me.Label51.Text = "Search && Import Browser Bookmarks/Favorites"
        '
        'Picture4
        '
        Me.Picture4.BackColor = System.Drawing.SystemColors.Control
        Me.Picture4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Picture4.Location = New System.Drawing.Point(48, 314)
        Me.Picture4.Name = "Picture4"
        Me.Picture4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture4.Size = New System.Drawing.Size(145, 73)
        Me.Picture4.TabIndex = 66
        Me.Picture4.TabStop = False
        Me.Picture4.Visible = False
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.SystemColors.Control
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(16, 158)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(473, 33)
        Me.Label24.TabIndex = 83
        Me.Label24.Text = "With daltavo you can search Internet Explorer and Firefox browser bookmarks for a f" & _
            "avorite.  This can be a regular search or a spell search."
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(16, 221)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(505, 41)
        Me.Label18.TabIndex = 72
        Me.Label18.Text = "Click the button below and follow the directions to create custom speech commands" & _
            " from your browser's bookmarks/favorites. Works with Internet Explorer, Firefox," & _
            " and Del.icio.us.com."
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(16, 94)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(521, 57)
        Me.Label15.TabIndex = 71
        Me.Label15.Text = resources.GetString("Label15.Text")
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(16, 205)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(409, 25)
        Me.Label14.TabIndex = 70
        Me.Label14.Text = "Import / Create Custom Speech Commands for Bookmarks/Favorites"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(16, 78)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(257, 17)
        Me.Label13.TabIndex = 69
        Me.Label13.Text = "Search Bookmarks/Favorites by Voice"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(8, 424)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(305, 17)
        Me.Label9.TabIndex = 68
        Me.Label9.Text = "Copyright 2006   SynoLix, Inc. All Rights Reserved"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(16, 34)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(497, 33)
        Me.Label6.TabIndex = 67
        Me.Label6.Text = "With daltavo you can create custom speech commands from your browser's bookmarks/fa" & _
            "vorites and also search or spellsearch your browser's bookmarks/favorites by voi" & _
            "ce."
        '
        'fmwebCommands
        '
        Me.fmwebCommands.BackColor = System.Drawing.SystemColors.Control
        Me.fmwebCommands.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fmwebCommands.Controls.Add(Me.lstvwPlacesCommands)
        Me.fmwebCommands.Controls.Add(Me.Label2)
        Me.fmwebCommands.Controls.Add(Me.Label17)
        Me.fmwebCommands.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmwebCommands.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fmwebCommands.ForeColor = System.Drawing.SystemColors.WindowText
        Me.fmwebCommands.Location = New System.Drawing.Point(3, 3)
        Me.fmwebCommands.Name = "fmwebCommands"
        Me.fmwebCommands.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fmwebCommands.Size = New System.Drawing.Size(545, 401)
        Me.fmwebCommands.TabIndex = 15
        Me.fmwebCommands.TabStop = True
        '
        'lstvwPlacesCommands
        '
        Me.lstvwPlacesCommands.BackColor = System.Drawing.SystemColors.Window
        Me.lstvwPlacesCommands.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstvwPlacesCommands.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstvwPlacesCommands.FullRowSelect = True
        Me.lstvwPlacesCommands.GridLines = True
        Me.lstvwPlacesCommands.LabelEdit = True
        Me.lstvwPlacesCommands.Location = New System.Drawing.Point(8, 48)
        Me.lstvwPlacesCommands.Name = "lstvwPlacesCommands"
        Me.lstvwPlacesCommands.Size = New System.Drawing.Size(505, 345)
        Me.lstvwPlacesCommands.TabIndex = 26
        Me.lstvwPlacesCommands.UseCompatibleStateImageBehavior = False
        Me.lstvwPlacesCommands.View = System.Windows.Forms.View.List
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(41, 17)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "Places"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(8, 8)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(321, 25)
        Me.Label17.TabIndex = 16
        Me.Label17.Text = "Web Commands:  Say it and do it..."
        '
        'fmMusic
        '
        Me.fmMusic.BackColor = System.Drawing.SystemColors.Control
        Me.fmMusic.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fmMusic.Controls.Add(Me.Command11)
        Me.fmMusic.Controls.Add(Me.lstViewMusicSearch)
        Me.fmMusic.Controls.Add(Me.lstViewMusicBasic)
        Me.fmMusic.Controls.Add(Me.lstViewMusicOther)
        Me.fmMusic.Controls.Add(Me.lstViewPlay)
        Me.fmMusic.Controls.Add(Me.Label5)
        Me.fmMusic.Controls.Add(Me.Label10)
        Me.fmMusic.Controls.Add(Me.Label82)
        Me.fmMusic.Controls.Add(Me.Label41)
        Me.fmMusic.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmMusic.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fmMusic.ForeColor = System.Drawing.SystemColors.WindowText
        Me.fmMusic.Location = New System.Drawing.Point(3, 3)
        Me.fmMusic.Name = "fmMusic"
        Me.fmMusic.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fmMusic.Size = New System.Drawing.Size(545, 401)
        Me.fmMusic.TabIndex = 47
        Me.fmMusic.TabStop = True
        '
        'lstViewMusicSearch
        '
        Me.lstViewMusicSearch.BackColor = System.Drawing.SystemColors.Window
        Me.lstViewMusicSearch.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstViewMusicSearch.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstViewMusicSearch.FullRowSelect = True
        Me.lstViewMusicSearch.GridLines = True
        Me.lstViewMusicSearch.LabelEdit = True
        Me.lstViewMusicSearch.Location = New System.Drawing.Point(376, 24)
        Me.lstViewMusicSearch.Name = "lstViewMusicSearch"
        Me.lstViewMusicSearch.Size = New System.Drawing.Size(151, 160)
        Me.lstViewMusicSearch.TabIndex = 60
        Me.lstViewMusicSearch.UseCompatibleStateImageBehavior = False
        Me.lstViewMusicSearch.View = System.Windows.Forms.View.Details
        '
        'lstViewMusicBasic
        '
        Me.lstViewMusicBasic.BackColor = System.Drawing.SystemColors.Window
        Me.lstViewMusicBasic.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstViewMusicBasic.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstViewMusicBasic.FullRowSelect = True
        Me.lstViewMusicBasic.GridLines = True
        Me.lstViewMusicBasic.LabelEdit = True
        Me.lstViewMusicBasic.Location = New System.Drawing.Point(8, 152)
        Me.lstViewMusicBasic.Name = "lstViewMusicBasic"
        Me.lstViewMusicBasic.Size = New System.Drawing.Size(321, 209)
        Me.lstViewMusicBasic.TabIndex = 61
        Me.lstViewMusicBasic.UseCompatibleStateImageBehavior = False
        Me.lstViewMusicBasic.View = System.Windows.Forms.View.Details
        '
        'lstViewMusicOther
        '
        Me.lstViewMusicOther.BackColor = System.Drawing.SystemColors.Window
        Me.lstViewMusicOther.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstViewMusicOther.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstViewMusicOther.FullRowSelect = True
        Me.lstViewMusicOther.GridLines = True
        Me.lstViewMusicOther.LabelEdit = True
        Me.lstViewMusicOther.Location = New System.Drawing.Point(376, 234)
        Me.lstViewMusicOther.Name = "lstViewMusicOther"
        Me.lstViewMusicOther.Size = New System.Drawing.Size(151, 70)
        Me.lstViewMusicOther.TabIndex = 77
        Me.lstViewMusicOther.UseCompatibleStateImageBehavior = False
        Me.lstViewMusicOther.View = System.Windows.Forms.View.Details
        '
        'lstViewPlay
        '
        Me.lstViewPlay.BackColor = System.Drawing.SystemColors.Window
        Me.lstViewPlay.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstViewPlay.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstViewPlay.FullRowSelect = True
        Me.lstViewPlay.GridLines = True
        Me.lstViewPlay.LabelEdit = True
        Me.lstViewPlay.Location = New System.Drawing.Point(8, 24)
        Me.lstViewPlay.Name = "lstViewPlay"
        Me.lstViewPlay.Size = New System.Drawing.Size(321, 129)
        Me.lstViewPlay.TabIndex = 78
        Me.lstViewPlay.UseCompatibleStateImageBehavior = False
        Me.lstViewPlay.View = System.Windows.Forms.View.Details
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(400, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(137, 17)
        Me.Label5.TabIndex = 62
        Me.Label5.Text = "Music Searches"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(8, 360)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(529, 40)
        Me.Label10.TabIndex = 50
        Me.Label10.Text = resources.GetString("Label10.Text")
        '
        'Label82
        '
        Me.Label82.BackColor = System.Drawing.SystemColors.Control
        Me.Label82.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label82.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label82.Location = New System.Drawing.Point(8, 8)
        Me.Label82.Name = "Label82"
        Me.Label82.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label82.Size = New System.Drawing.Size(329, 17)
        Me.Label82.TabIndex = 49
        Me.Label82.Text = "Say the Word(s) on the Left and the Action on the Right Will Happen"
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.SystemColors.Control
        Me.Label41.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label41.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label41.Location = New System.Drawing.Point(8, 424)
        Me.Label41.Name = "Label41"
        Me.Label41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label41.Size = New System.Drawing.Size(329, 17)
        Me.Label41.TabIndex = 48
        Me.Label41.Text = "Copyright 2006   SynoLix, Inc. All Rights Reserved"
        '
        'fmMouseConfig
        '
        Me.fmMouseConfig.BackColor = System.Drawing.SystemColors.Control
        Me.fmMouseConfig.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fmMouseConfig.Controls.Add(Me.btnOption)
        Me.fmMouseConfig.Controls.Add(Me.cmdTabControl)
        Me.fmMouseConfig.Controls.Add(Me.btnAdvanced)
        Me.fmMouseConfig.Controls.Add(Me.ckBalloons)
        Me.fmMouseConfig.Controls.Add(Me.Command12)
        Me.fmMouseConfig.Controls.Add(Me.cmdSkype)
        Me.fmMouseConfig.Controls.Add(Me.pictJajahOuter)
        Me.fmMouseConfig.Controls.Add(Me.cmdJajah)
        Me.fmMouseConfig.Controls.Add(Me.Picture1)
        Me.fmMouseConfig.Controls.Add(Me.cmdAddChat)
        Me.fmMouseConfig.Controls.Add(Me.cboChatList)
        Me.fmMouseConfig.Controls.Add(Me.ckAutoStart)
        Me.fmMouseConfig.Controls.Add(Me.ckShowSplash)
        Me.fmMouseConfig.Controls.Add(Me.ckShowMain)
        Me.fmMouseConfig.Controls.Add(Me.btnApplyNewSetting)
        Me.fmMouseConfig.Controls.Add(Me.Picture2)
        Me.fmMouseConfig.Controls.Add(Me.lblWebcamSelected)
        Me.fmMouseConfig.Controls.Add(Me.Label20)
        Me.fmMouseConfig.Controls.Add(Me.lblWebcamSelectedTitle)
        Me.fmMouseConfig.Controls.Add(Me.Label3)
        Me.fmMouseConfig.Controls.Add(Me.Image1)
        Me.fmMouseConfig.Controls.Add(Me.lblIWant)
        Me.fmMouseConfig.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmMouseConfig.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fmMouseConfig.ForeColor = System.Drawing.SystemColors.WindowText
        Me.fmMouseConfig.Location = New System.Drawing.Point(3, 3)
        Me.fmMouseConfig.Name = "fmMouseConfig"
        Me.fmMouseConfig.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fmMouseConfig.Size = New System.Drawing.Size(545, 401)
        Me.fmMouseConfig.TabIndex = 5
        Me.fmMouseConfig.TabStop = True
        '
        'cmdTabControl
        '
        Me.cmdTabControl.BackColor = System.Drawing.SystemColors.Control
        Me.cmdTabControl.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdTabControl.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTabControl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdTabControl.Location = New System.Drawing.Point(3, 115)
        Me.cmdTabControl.Name = "cmdTabControl"
        Me.cmdTabControl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdTabControl.Size = New System.Drawing.Size(151, 25)
        Me.cmdTabControl.TabIndex = 169
        Me.cmdTabControl.Text = "Turn Off Voice Commands"
        Me.cmdTabControl.UseVisualStyleBackColor = False
        '
        'cmdSkype
        '
        Me.cmdSkype.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSkype.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSkype.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSkype.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSkype.Location = New System.Drawing.Point(464, 328)
        Me.cmdSkype.Name = "cmdSkype"
        Me.cmdSkype.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSkype.Size = New System.Drawing.Size(65, 33)
        Me.cmdSkype.TabIndex = 58
        Me.cmdSkype.Text = "Setup Skype"
        Me.cmdSkype.UseVisualStyleBackColor = False
        Me.cmdSkype.Visible = False
        '
        'pictJajahOuter
        '
        Me.pictJajahOuter.BackColor = System.Drawing.SystemColors.Control
        Me.pictJajahOuter.Controls.Add(Me.pictjajah)
        Me.pictJajahOuter.Cursor = System.Windows.Forms.Cursors.Default
        Me.pictJajahOuter.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pictJajahOuter.ForeColor = System.Drawing.SystemColors.WindowText
        Me.pictJajahOuter.Location = New System.Drawing.Point(208, 240)
        Me.pictJajahOuter.Name = "pictJajahOuter"
        Me.pictJajahOuter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pictJajahOuter.Size = New System.Drawing.Size(145, 73)
        Me.pictJajahOuter.TabIndex = 45
        Me.pictJajahOuter.TabStop = True
        Me.pictJajahOuter.Visible = False
        '
        'pictjajah
        '
        Me.pictjajah.BackColor = System.Drawing.SystemColors.Control
        Me.pictjajah.Cursor = System.Windows.Forms.Cursors.Default
        Me.pictjajah.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pictjajah.ForeColor = System.Drawing.SystemColors.WindowText
        Me.pictjajah.Image = CType(resources.GetObject("pictjajah.Image"), System.Drawing.Image)
        Me.pictjajah.Location = New System.Drawing.Point(24, 16)
        Me.pictjajah.Name = "pictjajah"
        Me.pictjajah.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pictjajah.Size = New System.Drawing.Size(97, 41)
        Me.pictjajah.TabIndex = 46
        Me.pictjajah.TabStop = False
        '
        'cmdJajah
        '
        Me.cmdJajah.BackColor = System.Drawing.SystemColors.Control
        Me.cmdJajah.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdJajah.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdJajah.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdJajah.Location = New System.Drawing.Point(448, 296)
        Me.cmdJajah.Name = "cmdJajah"
        Me.cmdJajah.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdJajah.Size = New System.Drawing.Size(89, 25)
        Me.cmdJajah.TabIndex = 44
        Me.cmdJajah.Text = "Update Your Jajah Info"
        Me.cmdJajah.UseVisualStyleBackColor = False
        Me.cmdJajah.Visible = False
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Control
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Image = CType(resources.GetObject("Picture1.Image"), System.Drawing.Image)
        Me.Picture1.Location = New System.Drawing.Point(8, 304)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.Size = New System.Drawing.Size(65, 89)
        Me.Picture1.TabIndex = 40
        Me.Picture1.TabStop = False
        '
        'lblWebcamSelected
        '
        Me.lblWebcamSelected.BackColor = System.Drawing.SystemColors.Control
        Me.lblWebcamSelected.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWebcamSelected.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebcamSelected.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWebcamSelected.Location = New System.Drawing.Point(80, 327)
        Me.lblWebcamSelected.Name = "lblWebcamSelected"
        Me.lblWebcamSelected.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWebcamSelected.Size = New System.Drawing.Size(449, 17)
        Me.lblWebcamSelected.TabIndex = 123
        Me.lblWebcamSelected.Text = "Label1"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(80, 352)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(177, 17)
        Me.Label20.TabIndex = 114
        Me.Label20.Text = "Select A Webcam/Chat Program: "
        '
        'lblWebcamSelectedTitle
        '
        Me.lblWebcamSelectedTitle.BackColor = System.Drawing.SystemColors.Control
        Me.lblWebcamSelectedTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWebcamSelectedTitle.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebcamSelectedTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWebcamSelectedTitle.Location = New System.Drawing.Point(80, 305)
        Me.lblWebcamSelectedTitle.Name = "lblWebcamSelectedTitle"
        Me.lblWebcamSelectedTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWebcamSelectedTitle.Size = New System.Drawing.Size(129, 17)
        Me.lblWebcamSelectedTitle.TabIndex = 41
        Me.lblWebcamSelectedTitle.Text = "" & Global.Microsoft.VisualBasic.ChrW(34) & "Get Webcam" & Global.Microsoft.VisualBasic.ChrW(34) & "..."
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 424)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(305, 17)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Copyright 2006   SynoLix, Inc. All Rights Reserved"
        '
        'Image1
        '
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
        Me.Image1.Location = New System.Drawing.Point(8, 8)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(32, 32)
        Me.Image1.TabIndex = 170
        Me.Image1.TabStop = False
        '
        'lblIWant
        '
        Me.lblIWant.BackColor = System.Drawing.SystemColors.Control
        Me.lblIWant.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIWant.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIWant.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIWant.Location = New System.Drawing.Point(40, 24)
        Me.lblIWant.Name = "lblIWant"
        Me.lblIWant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIWant.Size = New System.Drawing.Size(145, 17)
        Me.lblIWant.TabIndex = 11
        Me.lblIWant.Text = "I want daltavo to...."
        '
        'fmGaming
        '
        Me.fmGaming.BackColor = System.Drawing.SystemColors.Control
        Me.fmGaming.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fmGaming.Controls.Add(Me.btnGamingHelp)
        Me.fmGaming.Controls.Add(Me.btnPrintProfile)
        Me.fmGaming.Controls.Add(Me.Command23)
        Me.fmGaming.Controls.Add(Me.btnDeleteProfile)
        Me.fmGaming.Controls.Add(Me.Command20)
        Me.fmGaming.Controls.Add(Me.lboxGamingProfiles)
        Me.fmGaming.Controls.Add(Me.lstViewGaming)
        Me.fmGaming.Controls.Add(Me.lblProfileTrigger)
        Me.fmGaming.Controls.Add(Me.Label46)
        Me.fmGaming.Controls.Add(Me.Label42)
        Me.fmGaming.Controls.Add(Me.Label39)
        Me.fmGaming.Controls.Add(Me.Label38)
        Me.fmGaming.Controls.Add(Me.Label37)
        Me.fmGaming.Controls.Add(Me.Label32)
        Me.fmGaming.Controls.Add(Me.Label1)
        Me.fmGaming.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmGaming.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fmGaming.ForeColor = System.Drawing.SystemColors.WindowText
        Me.fmGaming.Location = New System.Drawing.Point(3, 3)
        Me.fmGaming.Name = "fmGaming"
        Me.fmGaming.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fmGaming.Size = New System.Drawing.Size(545, 401)
        Me.fmGaming.TabIndex = 126
        Me.fmGaming.TabStop = True
        '
        'btnGamingHelp
        '
        Me.btnGamingHelp.BackColor = System.Drawing.SystemColors.Control
        Me.btnGamingHelp.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnGamingHelp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGamingHelp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnGamingHelp.Location = New System.Drawing.Point(447, 338)
        Me.btnGamingHelp.Name = "btnGamingHelp"
        Me.btnGamingHelp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnGamingHelp.Size = New System.Drawing.Size(89, 25)
        Me.btnGamingHelp.TabIndex = 156
        Me.btnGamingHelp.Text = "Gaming Help"
        Me.btnGamingHelp.UseVisualStyleBackColor = False
        '
        'btnPrintProfile
        '
        Me.btnPrintProfile.BackColor = System.Drawing.SystemColors.Control
        Me.btnPrintProfile.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnPrintProfile.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintProfile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPrintProfile.Location = New System.Drawing.Point(447, 365)
        Me.btnPrintProfile.Name = "btnPrintProfile"
        Me.btnPrintProfile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnPrintProfile.Size = New System.Drawing.Size(89, 25)
        Me.btnPrintProfile.TabIndex = 148
        Me.btnPrintProfile.Text = "Print Profile"
        Me.btnPrintProfile.UseVisualStyleBackColor = False
        '
        'Command23
        '
        Me.Command23.BackColor = System.Drawing.SystemColors.Control
        Me.Command23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command23.ForeColor = System.Drawing.Color.Black
        Me.Command23.Location = New System.Drawing.Point(332, 218)
        Me.Command23.Name = "Command23"
        Me.Command23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command23.Size = New System.Drawing.Size(205, 25)
        Me.Command23.TabIndex = 135
        Me.Command23.Text = "Get More / Share  Game Profiles!"
        Me.Command23.UseVisualStyleBackColor = False
        '
        'btnDeleteProfile
        '
        Me.btnDeleteProfile.BackColor = System.Drawing.SystemColors.Control
        Me.btnDeleteProfile.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnDeleteProfile.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteProfile.ForeColor = System.Drawing.Color.Firebrick
        Me.btnDeleteProfile.Location = New System.Drawing.Point(336, 365)
        Me.btnDeleteProfile.Name = "btnDeleteProfile"
        Me.btnDeleteProfile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnDeleteProfile.Size = New System.Drawing.Size(89, 25)
        Me.btnDeleteProfile.TabIndex = 134
        Me.btnDeleteProfile.Text = "Delete Profile"
        Me.btnDeleteProfile.UseVisualStyleBackColor = False
        '
        'Command20
        '
        Me.Command20.BackColor = System.Drawing.SystemColors.Control
        Me.Command20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command20.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command20.Location = New System.Drawing.Point(336, 338)
        Me.Command20.Name = "Command20"
        Me.Command20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command20.Size = New System.Drawing.Size(89, 25)
        Me.Command20.TabIndex = 133
        Me.Command20.Text = "New Profile"
        Me.Command20.UseVisualStyleBackColor = False
        '
        'lboxGamingProfiles
        '
        Me.lboxGamingProfiles.BackColor = System.Drawing.SystemColors.Window
        Me.lboxGamingProfiles.Cursor = System.Windows.Forms.Cursors.Default
        Me.lboxGamingProfiles.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lboxGamingProfiles.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lboxGamingProfiles.ItemHeight = 14
        Me.lboxGamingProfiles.Location = New System.Drawing.Point(0, 24)
        Me.lboxGamingProfiles.Name = "lboxGamingProfiles"
        Me.lboxGamingProfiles.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lboxGamingProfiles.Size = New System.Drawing.Size(153, 312)
        Me.lboxGamingProfiles.TabIndex = 130
        '
        'lstViewGaming
        '
        Me.lstViewGaming.BackColor = System.Drawing.SystemColors.Window
        Me.lstViewGaming.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstViewGaming.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstViewGaming.FullRowSelect = True
        Me.lstViewGaming.GridLines = True
        Me.lstViewGaming.LabelEdit = True
        Me.lstViewGaming.Location = New System.Drawing.Point(168, 24)
        Me.lstViewGaming.Name = "lstViewGaming"
        Me.lstViewGaming.Size = New System.Drawing.Size(161, 369)
        Me.lstViewGaming.TabIndex = 129
        Me.lstViewGaming.UseCompatibleStateImageBehavior = False
        Me.lstViewGaming.View = System.Windows.Forms.View.Details
        '
        'lblProfileTrigger
        '
        Me.lblProfileTrigger.BackColor = System.Drawing.SystemColors.Control
        Me.lblProfileTrigger.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProfileTrigger.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProfileTrigger.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblProfileTrigger.Location = New System.Drawing.Point(8, 344)
        Me.lblProfileTrigger.Name = "lblProfileTrigger"
        Me.lblProfileTrigger.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProfileTrigger.Size = New System.Drawing.Size(153, 49)
        Me.lblProfileTrigger.TabIndex = 143
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.SystemColors.Control
        Me.Label46.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label46.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label46.Location = New System.Drawing.Point(336, 8)
        Me.Label46.Name = "Label46"
        Me.Label46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label46.Size = New System.Drawing.Size(169, 17)
        Me.Label46.TabIndex = 140
        Me.Label46.Text = "daltavo Gameplay"
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.SystemColors.Control
        Me.Label42.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label42.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Location = New System.Drawing.Point(335, 252)
        Me.Label42.Name = "Label42"
        Me.Label42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label42.Size = New System.Drawing.Size(201, 55)
        Me.Label42.TabIndex = 139
        Me.Label42.Text = "Share your profile with others, plus find new game and application profiles to do" & _
            "wnload."
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.SystemColors.Control
        Me.Label39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label39.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Location = New System.Drawing.Point(336, 124)
        Me.Label39.Name = "Label39"
        Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label39.Size = New System.Drawing.Size(201, 69)
        Me.Label39.TabIndex = 138
        Me.Label39.Text = "Click a profile to see a list of the speech commands for that profile.  Double-cl" & _
            "ick a profile to add, edit, or delete  the speech commands in the profile."
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.SystemColors.Control
        Me.Label38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label38.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.Location = New System.Drawing.Point(336, 64)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label38.Size = New System.Drawing.Size(201, 69)
        Me.Label38.TabIndex = 137
        Me.Label38.Text = "When you turn on a profile, daltavo only listens for the speech commands in that pr" & _
            "ofile. See green text for voice commands to turn on a profile."
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.SystemColors.Control
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label37.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(336, 32)
        Me.Label37.Name = "Label37"
        Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label37.Size = New System.Drawing.Size(201, 32)
        Me.Label37.TabIndex = 136
        Me.Label37.Text = "A profile is a list of speech commands for a particular game or application."
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.SystemColors.Control
        Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label32.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(168, 8)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label32.Size = New System.Drawing.Size(161, 17)
        Me.Label32.TabIndex = 132
        Me.Label32.Text = "Speech Commands In Profile"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(161, 17)
        Me.Label1.TabIndex = 131
        Me.Label1.Text = "Game/Application Profiles"
        '
        'fmClientCommands
        '
        Me.fmClientCommands.BackColor = System.Drawing.SystemColors.Control
        Me.fmClientCommands.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fmClientCommands.Controls.Add(Me.pctClientTabImg)
        Me.fmClientCommands.Controls.Add(Me.lstvwClientCommands)
        Me.fmClientCommands.Controls.Add(Me.lblClientTabLabel)
        Me.fmClientCommands.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmClientCommands.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fmClientCommands.ForeColor = System.Drawing.SystemColors.WindowText
        Me.fmClientCommands.Location = New System.Drawing.Point(3, 3)
        Me.fmClientCommands.Name = "fmClientCommands"
        Me.fmClientCommands.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fmClientCommands.Size = New System.Drawing.Size(545, 401)
        Me.fmClientCommands.TabIndex = 34
        Me.fmClientCommands.TabStop = True
        '
        'pctClientTabImg
        '
        Me.pctClientTabImg.BackColor = System.Drawing.SystemColors.Control
        Me.pctClientTabImg.Cursor = System.Windows.Forms.Cursors.Default
        Me.pctClientTabImg.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pctClientTabImg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pctClientTabImg.Location = New System.Drawing.Point(368, 296)
        Me.pctClientTabImg.Name = "pctClientTabImg"
        Me.pctClientTabImg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pctClientTabImg.Size = New System.Drawing.Size(169, 89)
        Me.pctClientTabImg.TabIndex = 37
        Me.pctClientTabImg.TabStop = False
        '
        'lstvwClientCommands
        '
        Me.lstvwClientCommands.BackColor = System.Drawing.SystemColors.Window
        Me.lstvwClientCommands.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstvwClientCommands.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstvwClientCommands.FullRowSelect = True
        Me.lstvwClientCommands.GridLines = True
        Me.lstvwClientCommands.LabelEdit = True
        Me.lstvwClientCommands.Location = New System.Drawing.Point(8, 8)
        Me.lstvwClientCommands.Name = "lstvwClientCommands"
        Me.lstvwClientCommands.Size = New System.Drawing.Size(353, 369)
        Me.lstvwClientCommands.TabIndex = 35
        Me.lstvwClientCommands.UseCompatibleStateImageBehavior = False
        Me.lstvwClientCommands.View = System.Windows.Forms.View.Details
        '
        'lblClientTabLabel
        '
        Me.lblClientTabLabel.BackColor = System.Drawing.SystemColors.Control
        Me.lblClientTabLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblClientTabLabel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClientTabLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblClientTabLabel.Location = New System.Drawing.Point(368, 16)
        Me.lblClientTabLabel.Name = "lblClientTabLabel"
        Me.lblClientTabLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblClientTabLabel.Size = New System.Drawing.Size(169, 105)
        Me.lblClientTabLabel.TabIndex = 36
        Me.lblClientTabLabel.Text = "Label18"
        '
        'Command18
        '
        Me.Command18.BackColor = System.Drawing.SystemColors.Control
        Me.Command18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command18.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command18.Location = New System.Drawing.Point(48, 328)
        Me.Command18.Name = "Command18"
        Me.Command18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command18.Size = New System.Drawing.Size(49, 33)
        Me.Command18.TabIndex = 128
        Me.Command18.Text = "Command18"
        Me.Command18.UseVisualStyleBackColor = False
        Me.Command18.Visible = False
        '
        'Command17
        '
        Me.Command17.BackColor = System.Drawing.SystemColors.Control
        Me.Command17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command17.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command17.Location = New System.Drawing.Point(8, 328)
        Me.Command17.Name = "Command17"
        Me.Command17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command17.Size = New System.Drawing.Size(33, 33)
        Me.Command17.TabIndex = 127
        Me.Command17.Text = "Command17"
        Me.Command17.UseVisualStyleBackColor = False
        Me.Command17.Visible = False
        '
        'timerGaming
        '
        Me.timerGaming.Enabled = True
        Me.timerGaming.Interval = 250
        '
        'Command16
        '
        Me.Command16.BackColor = System.Drawing.SystemColors.Control
        Me.Command16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command16.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command16.Location = New System.Drawing.Point(152, 352)
        Me.Command16.Name = "Command16"
        Me.Command16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command16.Size = New System.Drawing.Size(49, 33)
        Me.Command16.TabIndex = 125
        Me.Command16.Text = "Command16"
        Me.Command16.UseVisualStyleBackColor = False
        Me.Command16.Visible = False
        '
        'Command14
        '
        Me.Command14.BackColor = System.Drawing.SystemColors.Control
        Me.Command14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command14.Location = New System.Drawing.Point(24, 384)
        Me.Command14.Name = "Command14"
        Me.Command14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command14.Size = New System.Drawing.Size(25, 33)
        Me.Command14.TabIndex = 112
        Me.Command14.Text = "Command14"
        Me.Command14.UseVisualStyleBackColor = False
        Me.Command14.Visible = False
        '
        'Command13
        '
        Me.Command13.BackColor = System.Drawing.SystemColors.Control
        Me.Command13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command13.Location = New System.Drawing.Point(92, 288)
        Me.Command13.Name = "Command13"
        Me.Command13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command13.Size = New System.Drawing.Size(62, 29)
        Me.Command13.TabIndex = 111
        Me.Command13.Text = "Command13"
        Me.Command13.UseVisualStyleBackColor = False
        Me.Command13.Visible = False
        '
        'Command4
        '
        Me.Command4.BackColor = System.Drawing.SystemColors.Control
        Me.Command4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command4.Location = New System.Drawing.Point(24, 360)
        Me.Command4.Name = "Command4"
        Me.Command4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command4.Size = New System.Drawing.Size(25, 25)
        Me.Command4.TabIndex = 80
        Me.Command4.Text = "kill"
        Me.Command4.UseVisualStyleBackColor = False
        Me.Command4.Visible = False
        '
        'Command3
        '
        Me.Command3.BackColor = System.Drawing.SystemColors.Control
        Me.Command3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command3.Location = New System.Drawing.Point(152, 400)
        Me.Command3.Name = "Command3"
        Me.Command3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command3.Size = New System.Drawing.Size(41, 25)
        Me.Command3.TabIndex = 79
        Me.Command3.Text = "Create"
        Me.Command3.UseVisualStyleBackColor = False
        Me.Command3.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 13000
        '
        'pctListeningBound
        '
        Me.pctListeningBound.BackColor = System.Drawing.Color.White
        Me.pctListeningBound.Controls.Add(Me.pctListening)
        Me.pctListeningBound.Cursor = System.Windows.Forms.Cursors.Default
        Me.pctListeningBound.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pctListeningBound.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pctListeningBound.Location = New System.Drawing.Point(0, 224)
        Me.pctListeningBound.Name = "pctListeningBound"
        Me.pctListeningBound.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pctListeningBound.Size = New System.Drawing.Size(201, 49)
        Me.pctListeningBound.TabIndex = 42
        Me.pctListeningBound.TabStop = True
        '
        'pctListening
        '
        Me.pctListening.BackColor = System.Drawing.SystemColors.Window
        Me.pctListening.Cursor = System.Windows.Forms.Cursors.Default
        Me.pctListening.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pctListening.ForeColor = System.Drawing.SystemColors.WindowText
        Me.pctListening.Image = CType(resources.GetObject("pctListening.Image"), System.Drawing.Image)
        Me.pctListening.Location = New System.Drawing.Point(14, 11)
        Me.pctListening.Name = "pctListening"
        Me.pctListening.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pctListening.Size = New System.Drawing.Size(169, 36)
        Me.pctListening.TabIndex = 43
        Me.pctListening.TabStop = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        '
        'fmSocial
        '
        Me.fmSocial.BackColor = System.Drawing.SystemColors.Control
        Me.fmSocial.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fmSocial.Controls.Add(Me.cmdSocialSetup)
        Me.fmSocial.Controls.Add(Me.lstViewFacebook)
        Me.fmSocial.Controls.Add(Me.lstviewMySpace)
        Me.fmSocial.Controls.Add(Me.lstViewLogin)
        Me.fmSocial.Controls.Add(Me.Label43)
        Me.fmSocial.Controls.Add(Me.Label40)
        Me.fmSocial.Controls.Add(Me.Label31)
        Me.fmSocial.Controls.Add(Me.Label30)
        Me.fmSocial.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmSocial.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fmSocial.ForeColor = System.Drawing.SystemColors.WindowText
        Me.fmSocial.Location = New System.Drawing.Point(3, 3)
        Me.fmSocial.Name = "fmSocial"
        Me.fmSocial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fmSocial.Size = New System.Drawing.Size(545, 401)
        Me.fmSocial.TabIndex = 105
        Me.fmSocial.TabStop = True
        '
        'lstViewFacebook
        '
        Me.lstViewFacebook.BackColor = System.Drawing.SystemColors.Window
        Me.lstViewFacebook.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstViewFacebook.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstViewFacebook.FullRowSelect = True
        Me.lstViewFacebook.GridLines = True
        Me.lstViewFacebook.LabelEdit = True
        Me.lstViewFacebook.Location = New System.Drawing.Point(8, 88)
        Me.lstViewFacebook.Name = "lstViewFacebook"
        Me.lstViewFacebook.Size = New System.Drawing.Size(172, 265)
        Me.lstViewFacebook.TabIndex = 107
        Me.lstViewFacebook.UseCompatibleStateImageBehavior = False
        Me.lstViewFacebook.View = System.Windows.Forms.View.Details
        '
        'lstviewMySpace
        '
        Me.lstviewMySpace.BackColor = System.Drawing.SystemColors.Window
        Me.lstviewMySpace.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstviewMySpace.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstviewMySpace.FullRowSelect = True
        Me.lstviewMySpace.GridLines = True
        Me.lstviewMySpace.LabelEdit = True
        Me.lstviewMySpace.Location = New System.Drawing.Point(184, 88)
        Me.lstviewMySpace.Name = "lstviewMySpace"
        Me.lstviewMySpace.Size = New System.Drawing.Size(172, 265)
        Me.lstviewMySpace.TabIndex = 106
        Me.lstviewMySpace.UseCompatibleStateImageBehavior = False
        Me.lstviewMySpace.View = System.Windows.Forms.View.Details
        '
        'lstViewLogin
        '
        Me.lstViewLogin.BackColor = System.Drawing.SystemColors.Window
        Me.lstViewLogin.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstViewLogin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstViewLogin.FullRowSelect = True
        Me.lstViewLogin.GridLines = True
        Me.lstViewLogin.LabelEdit = True
        Me.lstViewLogin.Location = New System.Drawing.Point(360, 88)
        Me.lstViewLogin.Name = "lstViewLogin"
        Me.lstViewLogin.Size = New System.Drawing.Size(164, 265)
        Me.lstViewLogin.TabIndex = 110
        Me.lstViewLogin.UseCompatibleStateImageBehavior = False
        Me.lstViewLogin.View = System.Windows.Forms.View.Details
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.SystemColors.Control
        Me.Label43.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label43.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label43.Location = New System.Drawing.Point(16, 64)
        Me.Label43.Name = "Label43"
        Me.Label43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label43.Size = New System.Drawing.Size(505, 17)
        Me.Label43.TabIndex = 145
        Me.Label43.Text = "To login to Myspace say ""login to Myspace"". "
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.SystemColors.Control
        Me.Label40.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label40.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Location = New System.Drawing.Point(16, 48)
        Me.Label40.Name = "Label40"
        Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label40.Size = New System.Drawing.Size(505, 17)
        Me.Label40.TabIndex = 144
        Me.Label40.Text = "To login to Facebook say ""go Facebook home""... then say ""login to Facebook""."
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.SystemColors.Control
        Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label31.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(16, 32)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label31.Size = New System.Drawing.Size(505, 17)
        Me.Label31.TabIndex = 113
        Me.Label31.Text = "First click the ""Setup Social Networking"" button and enter your emails and passwo" & _
            "rds."
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.SystemColors.Control
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(16, 8)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(505, 17)
        Me.Label30.TabIndex = 108
        Me.Label30.Text = "Login to and navigate Myspace and Facebook by using the speech commands below. "
        '
        'fmFirstTime
        '
        Me.fmFirstTime.BackColor = System.Drawing.SystemColors.Control
        Me.fmFirstTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fmFirstTime.Controls.Add(Me.LinkLabel2)
        Me.fmFirstTime.Controls.Add(Me.LinkLabel1)
        Me.fmFirstTime.Controls.Add(Me.Label34)
        Me.fmFirstTime.Controls.Add(Me.Label56)
        Me.fmFirstTime.Controls.Add(Me.Label59)
        Me.fmFirstTime.Controls.Add(Me.Label64)
        Me.fmFirstTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmFirstTime.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fmFirstTime.ForeColor = System.Drawing.SystemColors.WindowText
        Me.fmFirstTime.Location = New System.Drawing.Point(8, 4)
        Me.fmFirstTime.Name = "fmFirstTime"
        Me.fmFirstTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fmFirstTime.Size = New System.Drawing.Size(545, 401)
        Me.fmFirstTime.TabIndex = 51
        Me.fmFirstTime.TabStop = True
        Me.fmFirstTime.Visible = False
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.Location = New System.Drawing.Point(9, 207)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(268, 22)
        Me.LinkLabel2.TabIndex = 59
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Click Here To Begin Using daltavo"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(11, 247)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(221, 22)
        Me.LinkLabel1.TabIndex = 58
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Click Here To Setup  daltavo"
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.SystemColors.Control
        Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label34.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(8, 424)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(329, 17)
        Me.Label34.TabIndex = 57
        Me.Label34.Text = "Copyright 2006   SynoLix, Inc. All Rights Reserved"
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.SystemColors.Control
        Me.Label56.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label56.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label56.Location = New System.Drawing.Point(8, 48)
        Me.Label56.Name = "Label56"
        Me.Label56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label56.Size = New System.Drawing.Size(505, 73)
        Me.Label56.TabIndex = 56
        Me.Label56.Text = resources.GetString("Label56.Text")
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.SystemColors.Control
        Me.Label59.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label59.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label59.Location = New System.Drawing.Point(8, 120)
        Me.Label59.Name = "Label59"
        Me.Label59.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label59.Size = New System.Drawing.Size(257, 81)
        Me.Label59.TabIndex = 55
        Me.Label59.Text = resources.GetString("Label59.Text")
        '
        'Label64
        '
        Me.Label64.BackColor = System.Drawing.SystemColors.Control
        Me.Label64.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label64.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label64.Location = New System.Drawing.Point(8, 8)
        Me.Label64.Name = "Label64"
        Me.Label64.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label64.Size = New System.Drawing.Size(217, 25)
        Me.Label64.TabIndex = 54
        Me.Label64.Text = "Welcome To daltavo!"
        Me.Label64.Visible = False
        '
        'lblLocation
        '
        Me.lblLocation.BackColor = System.Drawing.Color.White
        Me.lblLocation.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLocation.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLocation.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLocation.Location = New System.Drawing.Point(0, 320)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLocation.Size = New System.Drawing.Size(201, 25)
        Me.lblLocation.TabIndex = 73
        Me.lblLocation.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblFeedback
        '
        Me.lblFeedback.BackColor = System.Drawing.Color.White
        Me.lblFeedback.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFeedback.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFeedback.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFeedback.Location = New System.Drawing.Point(0, 280)
        Me.lblFeedback.Name = "lblFeedback"
        Me.lblFeedback.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFeedback.Size = New System.Drawing.Size(193, 33)
        Me.lblFeedback.TabIndex = 63
        Me.lblFeedback.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblUpgrade
        '
        Me.lblUpgrade.BackColor = System.Drawing.Color.White
        Me.lblUpgrade.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUpgrade.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUpgrade.ForeColor = System.Drawing.Color.Blue
        Me.lblUpgrade.Location = New System.Drawing.Point(34, 280)
        Me.lblUpgrade.Name = "lblUpgrade"
        Me.lblUpgrade.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUpgrade.Size = New System.Drawing.Size(120, 17)
        Me.lblUpgrade.TabIndex = 27
        Me.lblUpgrade.Text = "Click Here To Upgrade!"
        Me.lblUpgrade.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblUpgrade.Visible = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMuteDaltavo, Me.mnuSysTrayShow, Me.mnuSysTrayClose})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(218, 70)
        '
        'mnuMuteDaltavo
        '
        Me.mnuMuteDaltavo.Name = "mnuMuteDaltavo"
        Me.mnuMuteDaltavo.Size = New System.Drawing.Size(217, 22)
        Me.mnuMuteDaltavo.Text = "Mute / Activate Microphone"
        '
        'mnuSysTrayShow
        '
        Me.mnuSysTrayShow.Name = "mnuSysTrayShow"
        Me.mnuSysTrayShow.Size = New System.Drawing.Size(217, 22)
        Me.mnuSysTrayShow.Text = "Show Daltavo"
        '
        'mnuSysTrayClose
        '
        Me.mnuSysTrayClose.Name = "mnuSysTrayClose"
        Me.mnuSysTrayClose.Size = New System.Drawing.Size(217, 22)
        Me.mnuSysTrayClose.Text = "Close Daltavo"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "NotifyIcon1"
        Me.NotifyIcon1.Visible = True
        '
        'TabStrip1
        '
        Me.TabStrip1.Controls.Add(Me.tabBasic)
        Me.TabStrip1.Controls.Add(Me.tabStuff)
        Me.TabStrip1.Controls.Add(Me.tabPlaces)
        Me.TabStrip1.Controls.Add(Me.TabPage4)
        Me.TabStrip1.Controls.Add(Me.TabPage5)
        Me.TabStrip1.Controls.Add(Me.TabPage6)
        Me.TabStrip1.Controls.Add(Me.TabPage7)
        Me.TabStrip1.Controls.Add(Me.TabPage8)
        Me.TabStrip1.Controls.Add(Me.TabPage9)
        Me.TabStrip1.Controls.Add(Me.TabPage10)
        Me.TabStrip1.Controls.Add(Me.TabPage11)
        Me.TabStrip1.Controls.Add(Me.TabPage12)
        Me.TabStrip1.Controls.Add(Me.TabPage13)
        Me.TabStrip1.Controls.Add(Me.TabPage14)
        Me.TabStrip1.Location = New System.Drawing.Point(208, 27)
        Me.TabStrip1.Name = "TabStrip1"
        Me.TabStrip1.SelectedIndex = 0
        Me.TabStrip1.Size = New System.Drawing.Size(581, 443)
        Me.TabStrip1.TabIndex = 160
        '
        'tabBasic
        '
        Me.tabBasic.Controls.Add(Me.fmvoiceCommands)
        Me.tabBasic.Location = New System.Drawing.Point(4, 23)
        Me.tabBasic.Name = "tabBasic"
        Me.tabBasic.Padding = New System.Windows.Forms.Padding(3)
        Me.tabBasic.Size = New System.Drawing.Size(573, 416)
        Me.tabBasic.TabIndex = 0
        Me.tabBasic.Text = "Basic"
        Me.tabBasic.UseVisualStyleBackColor = True
        '
        'fmvoiceCommands
        '
        Me.fmvoiceCommands.BackColor = System.Drawing.SystemColors.Control
        Me.fmvoiceCommands.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fmvoiceCommands.Controls.Add(Me.tabStripBasic)
        Me.fmvoiceCommands.Controls.Add(Me._Label4_0)
        Me.fmvoiceCommands.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmvoiceCommands.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fmvoiceCommands.ForeColor = System.Drawing.SystemColors.WindowText
        Me.fmvoiceCommands.Location = New System.Drawing.Point(3, 4)
        Me.fmvoiceCommands.Name = "fmvoiceCommands"
        Me.fmvoiceCommands.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fmvoiceCommands.Size = New System.Drawing.Size(545, 401)
        Me.fmvoiceCommands.TabIndex = 15
        Me.fmvoiceCommands.TabStop = True
        '
        'tabStripBasic
        '
        Me.tabStripBasic.Controls.Add(Me.tabBasicBasic)
        Me.tabStripBasic.Controls.Add(Me.tabBasicJotANote)
        Me.tabStripBasic.Location = New System.Drawing.Point(6, 3)
        Me.tabStripBasic.Name = "tabStripBasic"
        Me.tabStripBasic.SelectedIndex = 0
        Me.tabStripBasic.Size = New System.Drawing.Size(534, 391)
        Me.tabStripBasic.TabIndex = 162
        '
        'tabBasicBasic
        '
        Me.tabBasicBasic.BackColor = System.Drawing.SystemColors.Control
        Me.tabBasicBasic.Controls.Add(Me.fmBasicBasic)
        Me.tabBasicBasic.Location = New System.Drawing.Point(4, 23)
        Me.tabBasicBasic.Name = "tabBasicBasic"
        Me.tabBasicBasic.Padding = New System.Windows.Forms.Padding(3)
        Me.tabBasicBasic.Size = New System.Drawing.Size(526, 364)
        Me.tabBasicBasic.TabIndex = 0
        Me.tabBasicBasic.Text = "Basic Commands"
        '
        'fmBasicBasic
        '
        Me.fmBasicBasic.BackColor = System.Drawing.SystemColors.Control
        Me.fmBasicBasic.Controls.Add(Me.lstViewBasic)
        Me.fmBasicBasic.Controls.Add(Me.lblSayTheWords)
        Me.fmBasicBasic.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmBasicBasic.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fmBasicBasic.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fmBasicBasic.Location = New System.Drawing.Point(6, 9)
        Me.fmBasicBasic.Name = "fmBasicBasic"
        Me.fmBasicBasic.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fmBasicBasic.Size = New System.Drawing.Size(524, 359)
        Me.fmBasicBasic.TabIndex = 153
        Me.fmBasicBasic.TabStop = True
        '
        'lstViewBasic
        '
        Me.lstViewBasic.BackColor = System.Drawing.SystemColors.Window
        Me.lstViewBasic.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstViewBasic.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstViewBasic.FullRowSelect = True
        Me.lstViewBasic.GridLines = True
        Me.lstViewBasic.LabelEdit = True
        Me.lstViewBasic.Location = New System.Drawing.Point(5, 28)
        Me.lstViewBasic.Name = "lstViewBasic"
        Me.lstViewBasic.Size = New System.Drawing.Size(513, 329)
        Me.lstViewBasic.TabIndex = 155
        Me.lstViewBasic.UseCompatibleStateImageBehavior = False
        Me.lstViewBasic.View = System.Windows.Forms.View.Details
        '
        'lblSayTheWords
        '
        Me.lblSayTheWords.BackColor = System.Drawing.SystemColors.Control
        Me.lblSayTheWords.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSayTheWords.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSayTheWords.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSayTheWords.Location = New System.Drawing.Point(3, 8)
        Me.lblSayTheWords.Name = "lblSayTheWords"
        Me.lblSayTheWords.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSayTheWords.Size = New System.Drawing.Size(366, 17)
        Me.lblSayTheWords.TabIndex = 152
        Me.lblSayTheWords.Text = "Say the Word(s) on the Left and the Action on the Right Will Happen"
        '
        'tabBasicJotANote
        '
        Me.tabBasicJotANote.BackColor = System.Drawing.SystemColors.Control
        Me.tabBasicJotANote.Controls.Add(Me.fmBasicDictation)
        Me.tabBasicJotANote.Location = New System.Drawing.Point(4, 23)
        Me.tabBasicJotANote.Name = "tabBasicJotANote"
        Me.tabBasicJotANote.Padding = New System.Windows.Forms.Padding(3)
        Me.tabBasicJotANote.Size = New System.Drawing.Size(526, 364)
        Me.tabBasicJotANote.TabIndex = 1
        Me.tabBasicJotANote.Text = "Jot-A-Note Commands"
        '
        'fmBasicDictation
        '
        Me.fmBasicDictation.BackColor = System.Drawing.SystemColors.Control
        Me.fmBasicDictation.Controls.Add(Me.Label53)
        Me.fmBasicDictation.Controls.Add(Me.Button1)
        Me.fmBasicDictation.Controls.Add(Me.lstViewDictation)
        Me.fmBasicDictation.Controls.Add(Me.Label47)
        Me.fmBasicDictation.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmBasicDictation.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fmBasicDictation.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fmBasicDictation.Location = New System.Drawing.Point(6, 9)
        Me.fmBasicDictation.Name = "fmBasicDictation"
        Me.fmBasicDictation.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fmBasicDictation.Size = New System.Drawing.Size(514, 339)
        Me.fmBasicDictation.TabIndex = 163
        Me.fmBasicDictation.TabStop = True
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(410, 28)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(113, 70)
        Me.Label53.TabIndex = 160
        Me.Label53.Text = "Change the word(s) " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "used to trigger an " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "action by double " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "clicking on it in the list " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to the left."
        Me.Label53.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(392, 1)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 28)
        Me.Button1.TabIndex = 159
        Me.Button1.Text = "Transcribe"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'lstViewDictation
        '
        Me.lstViewDictation.BackColor = System.Drawing.SystemColors.Window
        Me.lstViewDictation.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstViewDictation.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstViewDictation.FullRowSelect = True
        Me.lstViewDictation.GridLines = True
        Me.lstViewDictation.LabelEdit = True
        Me.lstViewDictation.Location = New System.Drawing.Point(5, 28)
        Me.lstViewDictation.Name = "lstViewDictation"
        Me.lstViewDictation.Size = New System.Drawing.Size(399, 329)
        Me.lstViewDictation.TabIndex = 158
        Me.lstViewDictation.UseCompatibleStateImageBehavior = False
        Me.lstViewDictation.View = System.Windows.Forms.View.Details
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.SystemColors.Control
        Me.Label47.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label47.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label47.Location = New System.Drawing.Point(3, 8)
        Me.Label47.Name = "Label47"
        Me.Label47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label47.Size = New System.Drawing.Size(383, 17)
        Me.Label47.TabIndex = 155
        Me.Label47.Text = "Say the Word(s) on the Left and the Action on the Right Will Happen"
        '
        '_Label4_0
        '
        Me._Label4_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label4_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label4_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label4_0.Location = New System.Drawing.Point(8, 424)
        Me._Label4_0.Name = "_Label4_0"
        Me._Label4_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label4_0.Size = New System.Drawing.Size(329, 17)
        Me._Label4_0.TabIndex = 14
        Me._Label4_0.Text = "Copyright 2006   SynoLix, Inc. All Rights Reserved"
        '
        'tabStuff
        '
        Me.tabStuff.Controls.Add(Me.fmStuff)
        Me.tabStuff.Location = New System.Drawing.Point(4, 23)
        Me.tabStuff.Name = "tabStuff"
        Me.tabStuff.Padding = New System.Windows.Forms.Padding(3)
        Me.tabStuff.Size = New System.Drawing.Size(573, 416)
        Me.tabStuff.TabIndex = 1
        Me.tabStuff.Text = "Stuff"
        Me.tabStuff.UseVisualStyleBackColor = True
        '
        'fmStuff
        '
        Me.fmStuff.BackColor = System.Drawing.SystemColors.Control
        Me.fmStuff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fmStuff.Controls.Add(Me.lstvwStuffCommands)
        Me.fmStuff.Controls.Add(Me.Label36)
        Me.fmStuff.Controls.Add(Me.Label35)
        Me.fmStuff.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmStuff.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fmStuff.ForeColor = System.Drawing.SystemColors.WindowText
        Me.fmStuff.Location = New System.Drawing.Point(3, 3)
        Me.fmStuff.Name = "fmStuff"
        Me.fmStuff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fmStuff.Size = New System.Drawing.Size(545, 401)
        Me.fmStuff.TabIndex = 118
        Me.fmStuff.TabStop = True
        '
        'lstvwStuffCommands
        '
        Me.lstvwStuffCommands.BackColor = System.Drawing.SystemColors.Window
        Me.lstvwStuffCommands.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstvwStuffCommands.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstvwStuffCommands.FullRowSelect = True
        Me.lstvwStuffCommands.GridLines = True
        Me.lstvwStuffCommands.LabelEdit = True
        Me.lstvwStuffCommands.Location = New System.Drawing.Point(8, 48)
        Me.lstvwStuffCommands.Name = "lstvwStuffCommands"
        Me.lstvwStuffCommands.Size = New System.Drawing.Size(505, 345)
        Me.lstvwStuffCommands.TabIndex = 118
        Me.lstvwStuffCommands.UseCompatibleStateImageBehavior = False
        Me.lstvwStuffCommands.View = System.Windows.Forms.View.List
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.SystemColors.Control
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label36.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(8, 8)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(321, 25)
        Me.Label36.TabIndex = 117
        Me.Label36.Text = "Web Commands:  Say it and do it..."
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.SystemColors.Control
        Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label35.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(8, 32)
        Me.Label35.Name = "Label35"
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label35.Size = New System.Drawing.Size(41, 17)
        Me.Label35.TabIndex = 116
        Me.Label35.Text = "Stuff"
        '
        'tabPlaces
        '
        Me.tabPlaces.Controls.Add(Me.fmwebCommands)
        Me.tabPlaces.Location = New System.Drawing.Point(4, 23)
        Me.tabPlaces.Name = "tabPlaces"
        Me.tabPlaces.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPlaces.Size = New System.Drawing.Size(573, 416)
        Me.tabPlaces.TabIndex = 2
        Me.tabPlaces.Text = "Places"
        Me.tabPlaces.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.fmFun)
        Me.TabPage4.Location = New System.Drawing.Point(4, 23)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(573, 416)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Fun"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'fmFun
        '
        Me.fmFun.BackColor = System.Drawing.SystemColors.Control
        Me.fmFun.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fmFun.Controls.Add(Me.Label8)
        Me.fmFun.Controls.Add(Me.lstvwFunCommands)
        Me.fmFun.Controls.Add(Me.Label33)
        Me.fmFun.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmFun.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fmFun.ForeColor = System.Drawing.SystemColors.WindowText
        Me.fmFun.Location = New System.Drawing.Point(3, 3)
        Me.fmFun.Name = "fmFun"
        Me.fmFun.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fmFun.Size = New System.Drawing.Size(545, 401)
        Me.fmFun.TabIndex = 155
        Me.fmFun.TabStop = True
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(8, 32)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(73, 17)
        Me.Label8.TabIndex = 122
        Me.Label8.Text = "Pure Fun"
        '
        'lstvwFunCommands
        '
        Me.lstvwFunCommands.BackColor = System.Drawing.SystemColors.Window
        Me.lstvwFunCommands.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstvwFunCommands.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstvwFunCommands.FullRowSelect = True
        Me.lstvwFunCommands.LabelEdit = True
        Me.lstvwFunCommands.Location = New System.Drawing.Point(11, 52)
        Me.lstvwFunCommands.Name = "lstvwFunCommands"
        Me.lstvwFunCommands.Size = New System.Drawing.Size(464, 251)
        Me.lstvwFunCommands.TabIndex = 121
        Me.lstvwFunCommands.UseCompatibleStateImageBehavior = False
        Me.lstvwFunCommands.View = System.Windows.Forms.View.List
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.SystemColors.Control
        Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label33.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(8, 9)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(321, 25)
        Me.Label33.TabIndex = 120
        Me.Label33.Text = "Web Commands:  Say it and do it..."
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.fmcustomCommands)
        Me.TabPage5.Location = New System.Drawing.Point(4, 23)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(573, 416)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Custom"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.fmClientCommands)
        Me.TabPage6.Location = New System.Drawing.Point(4, 23)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(573, 416)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Client Tab"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.fmMusic)
        Me.TabPage7.Location = New System.Drawing.Point(4, 23)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(573, 416)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Music"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.fmBookmarks)
        Me.TabPage8.Location = New System.Drawing.Point(4, 23)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(573, 416)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "Bookmarks"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.fmSearches)
        Me.TabPage9.Location = New System.Drawing.Point(4, 23)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(573, 416)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "Searches"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'fmSearches
        '
        Me.fmSearches.BackColor = System.Drawing.SystemColors.Control
        Me.fmSearches.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fmSearches.Controls.Add(Me.Command5)
        Me.fmSearches.Controls.Add(Me.cmdSearchHelp)
        Me.fmSearches.Controls.Add(Me.lstvwRegSearch)
        Me.fmSearches.Controls.Add(Me.lstvwSpellSearch)
        Me.fmSearches.Controls.Add(Me.Label12)
        Me.fmSearches.Controls.Add(Me.Label29)
        Me.fmSearches.Controls.Add(Me.Label23)
        Me.fmSearches.Controls.Add(Me.Label28)
        Me.fmSearches.Controls.Add(Me.Label27)
        Me.fmSearches.Controls.Add(Me.Label26)
        Me.fmSearches.Controls.Add(Me.Label21)
        Me.fmSearches.Controls.Add(Me.Label19)
        Me.fmSearches.Controls.Add(Me.Label16)
        Me.fmSearches.Controls.Add(Me.Label11)
        Me.fmSearches.Controls.Add(Me.Label22)
        Me.fmSearches.Controls.Add(Me.Label7)
        Me.fmSearches.Controls.Add(Me.Label25)
        Me.fmSearches.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmSearches.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fmSearches.ForeColor = System.Drawing.SystemColors.WindowText
        Me.fmSearches.Location = New System.Drawing.Point(3, 3)
        Me.fmSearches.Name = "fmSearches"
        Me.fmSearches.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fmSearches.Size = New System.Drawing.Size(545, 401)
        Me.fmSearches.TabIndex = 76
        Me.fmSearches.TabStop = True
        '
        'lstvwRegSearch
        '
        Me.lstvwRegSearch.BackColor = System.Drawing.SystemColors.Window
        Me.lstvwRegSearch.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstvwRegSearch.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstvwRegSearch.FullRowSelect = True
        Me.lstvwRegSearch.GridLines = True
        Me.lstvwRegSearch.LabelEdit = True
        Me.lstvwRegSearch.Location = New System.Drawing.Point(0, 24)
        Me.lstvwRegSearch.Name = "lstvwRegSearch"
        Me.lstvwRegSearch.Size = New System.Drawing.Size(127, 369)
        Me.lstvwRegSearch.TabIndex = 84
        Me.lstvwRegSearch.UseCompatibleStateImageBehavior = False
        Me.lstvwRegSearch.View = System.Windows.Forms.View.Details
        '
        'lstvwSpellSearch
        '
        Me.lstvwSpellSearch.BackColor = System.Drawing.SystemColors.Window
        Me.lstvwSpellSearch.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstvwSpellSearch.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstvwSpellSearch.FullRowSelect = True
        Me.lstvwSpellSearch.GridLines = True
        Me.lstvwSpellSearch.LabelEdit = True
        Me.lstvwSpellSearch.Location = New System.Drawing.Point(128, 24)
        Me.lstvwSpellSearch.Name = "lstvwSpellSearch"
        Me.lstvwSpellSearch.Size = New System.Drawing.Size(127, 369)
        Me.lstvwSpellSearch.TabIndex = 85
        Me.lstvwSpellSearch.UseCompatibleStateImageBehavior = False
        Me.lstvwSpellSearch.View = System.Windows.Forms.View.Details
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(256, 336)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(273, 33)
        Me.Label12.TabIndex = 104
        Me.Label12.Text = "Note: You must set your location prior to making a local search or local spellsea" & _
            "rch."
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.SystemColors.Control
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(256, 298)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(273, 33)
        Me.Label29.TabIndex = 98
        Me.Label29.Text = "Vista Version Only Note: See help file for info on using punctuation in spellsear" & _
            "ches."
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.SystemColors.Control
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(256, 8)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(273, 17)
        Me.Label23.TabIndex = 93
        Me.Label23.Text = "Examples of Searches for the phrase ""Blue"""
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.SystemColors.Control
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(256, 79)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(273, 17)
        Me.Label28.TabIndex = 92
        Me.Label28.Text = "Spellsearch:"
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.SystemColors.Control
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(256, 132)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(273, 17)
        Me.Label27.TabIndex = 91
        Me.Label27.Text = "Local Search:"
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.SystemColors.Control
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(256, 190)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(113, 17)
        Me.Label26.TabIndex = 90
        Me.Label26.Text = "Local Spellsearch:"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(256, 35)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(273, 17)
        Me.Label21.TabIndex = 89
        Me.Label21.Text = "Standard Search:"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(256, 209)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(284, 33)
        Me.Label19.TabIndex = 88
        Me.Label19.Text = "Say ""local spellsearch Yahoo (PC beeps, you spell) B-l-u-e""."
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(256, 149)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(273, 41)
        Me.Label16.TabIndex = 87
        Me.Label16.Text = "Say ""local search Yahoo (PC then beeps then you say) Blue"""
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(256, 101)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(273, 21)
        Me.Label11.TabIndex = 86
        Me.Label11.Text = "Say ""spellsearch Yahoo (PC beeps, you spell) B-l-u-e"""
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(256, 53)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(273, 33)
        Me.Label22.TabIndex = 82
        Me.Label22.Text = "Say ""search Yahoo (PC beeps, then you say) Blue"""
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(169, 17)
        Me.Label7.TabIndex = 76
        Me.Label7.Text = "Fun Search Commands"
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.SystemColors.Control
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(8, 424)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(305, 17)
        Me.Label25.TabIndex = 75
        Me.Label25.Text = "Copyright 2006   SynoLix, Inc. All Rights Reserved"
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.fmSocial)
        Me.TabPage10.Location = New System.Drawing.Point(4, 23)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(573, 416)
        Me.TabPage10.TabIndex = 9
        Me.TabPage10.Text = "Social"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.fmGaming)
        Me.TabPage11.Location = New System.Drawing.Point(4, 23)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Size = New System.Drawing.Size(573, 416)
        Me.TabPage11.TabIndex = 10
        Me.TabPage11.Text = "Gaming"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.fmAPI)
        Me.TabPage12.Location = New System.Drawing.Point(4, 23)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Size = New System.Drawing.Size(573, 416)
        Me.TabPage12.TabIndex = 11
        Me.TabPage12.Text = "API"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'TabPage13
        '
        Me.TabPage13.Controls.Add(Me.fmMouseConfig)
        Me.TabPage13.Location = New System.Drawing.Point(4, 23)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Size = New System.Drawing.Size(573, 416)
        Me.TabPage13.TabIndex = 12
        Me.TabPage13.Text = "Options"
        Me.TabPage13.UseVisualStyleBackColor = True
        '
        'TabPage14
        '
        Me.TabPage14.Controls.Add(Me.fmFirstTime)
        Me.TabPage14.Location = New System.Drawing.Point(4, 23)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Size = New System.Drawing.Size(573, 416)
        Me.TabPage14.TabIndex = 13
        Me.TabPage14.Text = "Welcome"
        Me.TabPage14.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(11, 288)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 161
        Me.Button2.Text = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'pctCoverUpFlashForBeta
        '
        Me.pctCoverUpFlashForBeta.BackgroundImage = My.Resources.Resources.beta_share2
        Me.pctCoverUpFlashForBeta.Location = New System.Drawing.Point(205, 472)
        Me.pctCoverUpFlashForBeta.Name = "pctCoverUpFlashForBeta"
        Me.pctCoverUpFlashForBeta.Size = New System.Drawing.Size(579, 72)
        Me.pctCoverUpFlashForBeta.TabIndex = 162
        Me.pctCoverUpFlashForBeta.TabStop = False
        Me.pctCoverUpFlashForBeta.Visible = False
        '
        'WebBrowser6
        '
        Me.WebBrowser6.Location = New System.Drawing.Point(0, 368)
        Me.WebBrowser6.Name = "WebBrowser6"
        Me.WebBrowser6.Size = New System.Drawing.Size(25, 73)
        Me.WebBrowser6.TabIndex = 59
        Me.WebBrowser6.Visible = False
        '
        'WebBrowser5
        '
        Me.WebBrowser5.Location = New System.Drawing.Point(205, 472)
        Me.WebBrowser5.Name = "WebBrowser5"
        Me.WebBrowser5.Size = New System.Drawing.Size(579, 72)
        Me.WebBrowser5.TabIndex = 33
        Me.WebBrowser5.TabStop = False
        '
        'WebBrowser4
        '
        Me.WebBrowser4.Location = New System.Drawing.Point(490, 472)
        Me.WebBrowser4.Name = "WebBrowser4"
        Me.WebBrowser4.Size = New System.Drawing.Size(280, 65)
        Me.WebBrowser4.TabIndex = 32
        Me.WebBrowser4.TabStop = False
        '
        'WebBrowser3
        '
        Me.WebBrowser3.Location = New System.Drawing.Point(208, 472)
        Me.WebBrowser3.Name = "WebBrowser3"
        Me.WebBrowser3.Size = New System.Drawing.Size(280, 65)
        Me.WebBrowser3.TabIndex = 31
        Me.WebBrowser3.TabStop = False
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 32)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(193, 185)
        Me.WebBrowser1.TabIndex = 25
        '
        'WebBrowser2
        '
        Me.WebBrowser2.Location = New System.Drawing.Point(0, 453)
        Me.WebBrowser2.Name = "WebBrowser2"
        Me.WebBrowser2.ScrollBarsEnabled = False
        Me.WebBrowser2.Size = New System.Drawing.Size(193, 97)
        Me.WebBrowser2.TabIndex = 30
        Me.WebBrowser2.TabStop = False
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Location = New System.Drawing.Point(268, 500)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(58, 14)
        Me.LinkLabel3.TabIndex = 163
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "LinkLabel3"
        '
        'Mouse
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(785, 538)
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.LinkLabel3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Command18)
        Me.Controls.Add(Me.Command17)
        Me.Controls.Add(Me.Command16)
        Me.Controls.Add(Me.Command15)
        Me.Controls.Add(Me.Command14)
        Me.Controls.Add(Me.Command4)
        Me.Controls.Add(Me.Command13)
        Me.Controls.Add(Me.Command3)
        Me.Controls.Add(Me.WebBrowser6)
        Me.Controls.Add(Me.TabStrip1)
        Me.Controls.Add(Me.pctListeningBound)
        Me.Controls.Add(Me.WebBrowser5)
        Me.Controls.Add(Me.WebBrowser4)
        Me.Controls.Add(Me.WebBrowser3)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.cmdTrain)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.btnHide)
        Me.Controls.Add(Me.lblLocation)
        Me.Controls.Add(Me.WebBrowser2)
        Me.Controls.Add(Me.lblFeedback)
        Me.Controls.Add(Me.lblUpgrade)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.pctCoverUpFlashForBeta)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(17, 42)
        Me.MaximizeBox = False
        Me.Name = "Mouse"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "daltavo Speech Recognition Software - (c) 2006-11 SynoLix, Inc. All Right" & _
            "s Reserved. Patent Pending."
        CType(Me.Picture2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.fmAPI.ResumeLayout(False)
        Me.fmAPI.PerformLayout()
        Me.fmcustomCommands.ResumeLayout(False)
        Me.fmBookmarks.ResumeLayout(False)
        CType(Me.Picture4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmwebCommands.ResumeLayout(False)
        Me.fmMusic.ResumeLayout(False)
        Me.fmMouseConfig.ResumeLayout(False)
        Me.pictJajahOuter.ResumeLayout(False)
        CType(Me.pictjajah, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmGaming.ResumeLayout(False)
        Me.fmClientCommands.ResumeLayout(False)
        CType(Me.pctClientTabImg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pctListeningBound.ResumeLayout(False)
        CType(Me.pctListening, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmSocial.ResumeLayout(False)
        Me.fmFirstTime.ResumeLayout(False)
        Me.fmFirstTime.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.TabStrip1.ResumeLayout(False)
        Me.tabBasic.ResumeLayout(False)
        Me.fmvoiceCommands.ResumeLayout(False)
        Me.tabStripBasic.ResumeLayout(False)
        Me.tabBasicBasic.ResumeLayout(False)
        Me.fmBasicBasic.ResumeLayout(False)
        Me.tabBasicJotANote.ResumeLayout(False)
        Me.fmBasicDictation.ResumeLayout(False)
        Me.fmBasicDictation.PerformLayout()
        Me.tabStuff.ResumeLayout(False)
        Me.fmStuff.ResumeLayout(False)
        Me.tabPlaces.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.fmFun.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage9.ResumeLayout(False)
        Me.fmSearches.ResumeLayout(False)
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage11.ResumeLayout(False)
        Me.TabPage12.ResumeLayout(False)
        Me.TabPage13.ResumeLayout(False)
        Me.TabPage14.ResumeLayout(False)
        CType(Me.pctCoverUpFlashForBeta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
