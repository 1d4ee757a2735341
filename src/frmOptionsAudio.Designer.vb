<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptionsAudio
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOptionsAudio))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblBeep = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnBrowseBeep = New System.Windows.Forms.Button
        Me.optBeepNothing = New System.Windows.Forms.RadioButton
        Me.optBeepCustom = New System.Windows.Forms.RadioButton
        Me.optBeepDefault = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnTestBeep = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblIntro = New System.Windows.Forms.Label
        Me.btnIntroBrowse = New System.Windows.Forms.Button
        Me.optIntroNothing = New System.Windows.Forms.RadioButton
        Me.optIntroCustom = New System.Windows.Forms.RadioButton
        Me.optIntroDefault = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnTestIntro = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblBeep)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.btnBrowseBeep)
        Me.GroupBox1.Controls.Add(Me.optBeepNothing)
        Me.GroupBox1.Controls.Add(Me.optBeepCustom)
        Me.GroupBox1.Controls.Add(Me.optBeepDefault)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.btnTestBeep)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox1.Location = New System.Drawing.Point(99, 69)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(563, 217)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Voice Search Signal Beep"
        '
        'lblBeep
        '
        Me.lblBeep.AutoSize = True
        Me.lblBeep.ForeColor = System.Drawing.Color.Black
        Me.lblBeep.Location = New System.Drawing.Point(95, 123)
        Me.lblBeep.Name = "lblBeep"
        Me.lblBeep.Size = New System.Drawing.Size(192, 13)
        Me.lblBeep.TabIndex = 10
        Me.lblBeep.Text = "File Path Of Selected Custom WAV File"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(40, 118)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(0, 13)
        Me.Label5.TabIndex = 9
        '
        'btnBrowseBeep
        '
        Me.btnBrowseBeep.ForeColor = System.Drawing.Color.Black
        Me.btnBrowseBeep.Location = New System.Drawing.Point(40, 118)
        Me.btnBrowseBeep.Name = "btnBrowseBeep"
        Me.btnBrowseBeep.Size = New System.Drawing.Size(51, 23)
        Me.btnBrowseBeep.TabIndex = 8
        Me.btnBrowseBeep.Text = "Browse"
        Me.btnBrowseBeep.UseVisualStyleBackColor = True
        '
        'optBeepNothing
        '
        Me.optBeepNothing.AutoSize = True
        Me.optBeepNothing.ForeColor = System.Drawing.Color.Black
        Me.optBeepNothing.Location = New System.Drawing.Point(18, 142)
        Me.optBeepNothing.Name = "optBeepNothing"
        Me.optBeepNothing.Size = New System.Drawing.Size(86, 17)
        Me.optBeepNothing.TabIndex = 6
        Me.optBeepNothing.TabStop = True
        Me.optBeepNothing.Text = "does nothing"
        Me.optBeepNothing.UseVisualStyleBackColor = True
        '
        'optBeepCustom
        '
        Me.optBeepCustom.AutoSize = True
        Me.optBeepCustom.ForeColor = System.Drawing.Color.Black
        Me.optBeepCustom.Location = New System.Drawing.Point(18, 94)
        Me.optBeepCustom.Name = "optBeepCustom"
        Me.optBeepCustom.Size = New System.Drawing.Size(541, 17)
        Me.optBeepCustom.TabIndex = 5
        Me.optBeepCustom.TabStop = True
        Me.optBeepCustom.Text = "signals you that its ready for you to say the query search term by playing a cust" & _
            "om WAV file you have selected"
        Me.optBeepCustom.UseVisualStyleBackColor = True
        '
        'optBeepDefault
        '
        Me.optBeepDefault.AutoSize = True
        Me.optBeepDefault.ForeColor = System.Drawing.Color.Black
        Me.optBeepDefault.Location = New System.Drawing.Point(18, 71)
        Me.optBeepDefault.Name = "optBeepDefault"
        Me.optBeepDefault.Size = New System.Drawing.Size(471, 17)
        Me.optBeepDefault.TabIndex = 4
        Me.optBeepDefault.TabStop = True
        Me.optBeepDefault.Text = "signals you that its ready for you to say the query search term by playing the de" & _
            "fault signal beep"
        Me.optBeepDefault.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(6, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(505, 26)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "A voice search consists of three parts, the trigger speech command, the signal be" & _
            "ep, and the query term.  " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "When daltavo hears the trigge" & _
            "r speech command it..."
        '
        'btnTestBeep
        '
        Me.btnTestBeep.ForeColor = System.Drawing.Color.Black
        Me.btnTestBeep.Location = New System.Drawing.Point(18, 178)
        Me.btnTestBeep.Name = "btnTestBeep"
        Me.btnTestBeep.Size = New System.Drawing.Size(138, 23)
        Me.btnTestBeep.TabIndex = 2
        Me.btnTestBeep.Text = "Test Voice Search Sound"
        Me.btnTestBeep.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblIntro)
        Me.GroupBox2.Controls.Add(Me.btnIntroBrowse)
        Me.GroupBox2.Controls.Add(Me.optIntroNothing)
        Me.GroupBox2.Controls.Add(Me.optIntroCustom)
        Me.GroupBox2.Controls.Add(Me.optIntroDefault)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.btnTestIntro)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox2.Location = New System.Drawing.Point(99, 292)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(563, 195)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Introduction Sound File"
        '
        'lblIntro
        '
        Me.lblIntro.AutoSize = True
        Me.lblIntro.ForeColor = System.Drawing.Color.Black
        Me.lblIntro.Location = New System.Drawing.Point(95, 104)
        Me.lblIntro.Name = "lblIntro"
        Me.lblIntro.Size = New System.Drawing.Size(192, 13)
        Me.lblIntro.TabIndex = 15
        Me.lblIntro.Text = "File Path Of Selected Custom WAV File"
        '
        'btnIntroBrowse
        '
        Me.btnIntroBrowse.ForeColor = System.Drawing.Color.Black
        Me.btnIntroBrowse.Location = New System.Drawing.Point(40, 99)
        Me.btnIntroBrowse.Name = "btnIntroBrowse"
        Me.btnIntroBrowse.Size = New System.Drawing.Size(51, 23)
        Me.btnIntroBrowse.TabIndex = 14
        Me.btnIntroBrowse.Text = "Browse"
        Me.btnIntroBrowse.UseVisualStyleBackColor = True
        '
        'optIntroNothing
        '
        Me.optIntroNothing.AutoSize = True
        Me.optIntroNothing.ForeColor = System.Drawing.Color.Black
        Me.optIntroNothing.Location = New System.Drawing.Point(18, 128)
        Me.optIntroNothing.Name = "optIntroNothing"
        Me.optIntroNothing.Size = New System.Drawing.Size(86, 17)
        Me.optIntroNothing.TabIndex = 12
        Me.optIntroNothing.TabStop = True
        Me.optIntroNothing.Text = "does nothing"
        Me.optIntroNothing.UseVisualStyleBackColor = True
        '
        'optIntroCustom
        '
        Me.optIntroCustom.AutoSize = True
        Me.optIntroCustom.ForeColor = System.Drawing.Color.Black
        Me.optIntroCustom.Location = New System.Drawing.Point(18, 80)
        Me.optIntroCustom.Name = "optIntroCustom"
        Me.optIntroCustom.Size = New System.Drawing.Size(418, 17)
        Me.optIntroCustom.TabIndex = 11
        Me.optIntroCustom.TabStop = True
        Me.optIntroCustom.Text = "it plays a custom WAV file that you have selected instead of the default introduc" & _
            "tion"
        Me.optIntroCustom.UseVisualStyleBackColor = True
        '
        'optIntroDefault
        '
        Me.optIntroDefault.AutoSize = True
        Me.optIntroDefault.ForeColor = System.Drawing.Color.Black
        Me.optIntroDefault.Location = New System.Drawing.Point(18, 57)
        Me.optIntroDefault.Name = "optIntroDefault"
        Me.optIntroDefault.Size = New System.Drawing.Size(260, 17)
        Me.optIntroDefault.TabIndex = 10
        Me.optIntroDefault.TabStop = True
        Me.optIntroDefault.Text = "it plays the default ""Welcome to daltavo"" introduction"
        Me.optIntroDefault.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(6, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "When daltavo starts..."
        '
        'btnTestIntro
        '
        Me.btnTestIntro.ForeColor = System.Drawing.Color.Black
        Me.btnTestIntro.Location = New System.Drawing.Point(18, 160)
        Me.btnTestIntro.Name = "btnTestIntro"
        Me.btnTestIntro.Size = New System.Drawing.Size(138, 23)
        Me.btnTestIntro.TabIndex = 3
        Me.btnTestIntro.Text = "Test  Intro Sound File"
        Me.btnTestIntro.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(99, 506)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 4
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(180, 506)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(14, 251)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(75, 277)
        Me.PictureBox1.TabIndex = 6
        Me.PictureBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(14, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(490, 25)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Change The Sound Options In Daltavo"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(14, 33)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(649, 38)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = resources.GetString("Label4.Text")
        '
        'frmOptionsAudio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(676, 538)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmOptionsAudio"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Manage Beep, Intro, & Other Audio Options In daltavo"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnTestBeep As System.Windows.Forms.Button
    Friend WithEvents btnTestIntro As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents optBeepNothing As System.Windows.Forms.RadioButton
    Friend WithEvents optBeepCustom As System.Windows.Forms.RadioButton
    Friend WithEvents optBeepDefault As System.Windows.Forms.RadioButton
    Friend WithEvents btnBrowseBeep As System.Windows.Forms.Button
    Friend WithEvents btnIntroBrowse As System.Windows.Forms.Button
    Friend WithEvents optIntroNothing As System.Windows.Forms.RadioButton
    Friend WithEvents optIntroCustom As System.Windows.Forms.RadioButton
    Friend WithEvents optIntroDefault As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblBeep As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblIntro As System.Windows.Forms.Label
End Class
