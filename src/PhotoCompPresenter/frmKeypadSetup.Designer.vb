<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKeypadSetup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lnkShowAbout = New System.Windows.Forms.LinkLabel()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.grpKeyPadMap = New System.Windows.Forms.GroupBox()
        Me.cboKey11 = New System.Windows.Forms.ComboBox()
        Me.cboKey51 = New System.Windows.Forms.ComboBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.cboKey53 = New System.Windows.Forms.ComboBox()
        Me.cboKey43 = New System.Windows.Forms.ComboBox()
        Me.cboKey42 = New System.Windows.Forms.ComboBox()
        Me.cboKey41 = New System.Windows.Forms.ComboBox()
        Me.cboKey34 = New System.Windows.Forms.ComboBox()
        Me.cboKey33 = New System.Windows.Forms.ComboBox()
        Me.cboKey32 = New System.Windows.Forms.ComboBox()
        Me.cboKey31 = New System.Windows.Forms.ComboBox()
        Me.cboKey24 = New System.Windows.Forms.ComboBox()
        Me.cboKey23 = New System.Windows.Forms.ComboBox()
        Me.cboKey44 = New System.Windows.Forms.ComboBox()
        Me.cboKey22 = New System.Windows.Forms.ComboBox()
        Me.cboKey21 = New System.Windows.Forms.ComboBox()
        Me.cboKey14 = New System.Windows.Forms.ComboBox()
        Me.cboKey13 = New System.Windows.Forms.ComboBox()
        Me.cboKey12 = New System.Windows.Forms.ComboBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmd1To5 = New System.Windows.Forms.Button()
        Me.cmd2to5 = New System.Windows.Forms.Button()
        Me.cmdMax = New System.Windows.Forms.Button()
        Me.lblMaxScore = New System.Windows.Forms.Label()
        Me.txtMaxScore = New System.Windows.Forms.TextBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlScore = New System.Windows.Forms.Panel()
        Me.btnAverageScores = New System.Windows.Forms.RadioButton()
        Me.btnSumScores = New System.Windows.Forms.RadioButton()
        Me.pnlInOut = New System.Windows.Forms.Panel()
        Me.lblSelect = New System.Windows.Forms.Label()
        Me.cboJudgeOpts = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboInOut = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grpScores = New System.Windows.Forms.GroupBox()
        Me.cboScore11 = New System.Windows.Forms.ComboBox()
        Me.cboScore51 = New System.Windows.Forms.ComboBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.cboScore53 = New System.Windows.Forms.ComboBox()
        Me.cboScore43 = New System.Windows.Forms.ComboBox()
        Me.cboScore42 = New System.Windows.Forms.ComboBox()
        Me.cboScore41 = New System.Windows.Forms.ComboBox()
        Me.cboScore34 = New System.Windows.Forms.ComboBox()
        Me.cboScore33 = New System.Windows.Forms.ComboBox()
        Me.cboScore32 = New System.Windows.Forms.ComboBox()
        Me.cboScore31 = New System.Windows.Forms.ComboBox()
        Me.cboScore24 = New System.Windows.Forms.ComboBox()
        Me.cboScore23 = New System.Windows.Forms.ComboBox()
        Me.cboScore44 = New System.Windows.Forms.ComboBox()
        Me.cboScore22 = New System.Windows.Forms.ComboBox()
        Me.cboScore21 = New System.Windows.Forms.ComboBox()
        Me.cboScore14 = New System.Windows.Forms.ComboBox()
        Me.cboScore13 = New System.Windows.Forms.ComboBox()
        Me.cboScore12 = New System.Windows.Forms.ComboBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.grpInOut = New System.Windows.Forms.GroupBox()
        Me.cboIO11 = New System.Windows.Forms.ComboBox()
        Me.cboIO51 = New System.Windows.Forms.ComboBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.cboIO53 = New System.Windows.Forms.ComboBox()
        Me.cboIO43 = New System.Windows.Forms.ComboBox()
        Me.cboIO42 = New System.Windows.Forms.ComboBox()
        Me.cboIO41 = New System.Windows.Forms.ComboBox()
        Me.cboIO34 = New System.Windows.Forms.ComboBox()
        Me.cboIO33 = New System.Windows.Forms.ComboBox()
        Me.cboIO32 = New System.Windows.Forms.ComboBox()
        Me.cboIO31 = New System.Windows.Forms.ComboBox()
        Me.cboIO24 = New System.Windows.Forms.ComboBox()
        Me.cboIO23 = New System.Windows.Forms.ComboBox()
        Me.cboIO44 = New System.Windows.Forms.ComboBox()
        Me.cboIO22 = New System.Windows.Forms.ComboBox()
        Me.cboIO21 = New System.Windows.Forms.ComboBox()
        Me.cboIO14 = New System.Windows.Forms.ComboBox()
        Me.cboIO13 = New System.Windows.Forms.ComboBox()
        Me.cboIO12 = New System.Windows.Forms.ComboBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.grpKeyPreset = New System.Windows.Forms.GroupBox()
        Me.cmdKeytopsB = New System.Windows.Forms.Button()
        Me.cmdKeytopsA = New System.Windows.Forms.Button()
        Me.grpScorePreset = New System.Windows.Forms.GroupBox()
        Me.grpIOPreset = New System.Windows.Forms.GroupBox()
        Me.cmdOutIn = New System.Windows.Forms.Button()
        Me.cmdKPtest = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnAnnounceM = New System.Windows.Forms.RadioButton()
        Me.btnAnnounceF = New System.Windows.Forms.RadioButton()
        Me.btnAnnounceNone = New System.Windows.Forms.RadioButton()
        Me.cmdVoiceTest = New System.Windows.Forms.Button()
        Me.pnlAnnounce = New System.Windows.Forms.Panel()
        Me.pnlDelay = New System.Windows.Forms.Panel()
        Me.txtAnnounceDelay = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chkAnonScoring = New System.Windows.Forms.CheckBox()
        Me.chkAutoAdvance = New System.Windows.Forms.CheckBox()
        Me.chkPrompt = New System.Windows.Forms.CheckBox()
        Me.chkZero = New System.Windows.Forms.CheckBox()
        Me.pnlOptions = New System.Windows.Forms.Panel()
        Me.pnlTest = New System.Windows.Forms.Panel()
        Me.chkIO = New System.Windows.Forms.RadioButton()
        Me.btnTestScores = New System.Windows.Forms.RadioButton()
        Me.lblTwoPresses = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.grpKeyPadMap.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlScore.SuspendLayout()
        Me.pnlInOut.SuspendLayout()
        Me.grpScores.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpInOut.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpKeyPreset.SuspendLayout()
        Me.grpScorePreset.SuspendLayout()
        Me.grpIOPreset.SuspendLayout()
        Me.pnlAnnounce.SuspendLayout()
        Me.pnlDelay.SuspendLayout()
        Me.pnlOptions.SuspendLayout()
        Me.pnlTest.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.lblTwoPresses)
        Me.Panel1.Controls.Add(Me.lnkShowAbout)
        Me.Panel1.Controls.Add(Me.cmdCancel)
        Me.Panel1.Controls.Add(Me.cmdApply)
        Me.Panel1.Location = New System.Drawing.Point(0, 509)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(933, 41)
        Me.Panel1.TabIndex = 8
        '
        'lnkShowAbout
        '
        Me.lnkShowAbout.AutoSize = True
        Me.lnkShowAbout.Location = New System.Drawing.Point(126, 12)
        Me.lnkShowAbout.Name = "lnkShowAbout"
        Me.lnkShowAbout.Size = New System.Drawing.Size(81, 13)
        Me.lnkShowAbout.TabIndex = 3
        Me.lnkShowAbout.TabStop = True
        Me.lnkShowAbout.Text = "About this page"
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(21, 7)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 0
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdApply
        '
        Me.cmdApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdApply.Location = New System.Drawing.Point(833, 7)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 2
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'grpKeyPadMap
        '
        Me.grpKeyPadMap.Controls.Add(Me.cboKey11)
        Me.grpKeyPadMap.Controls.Add(Me.cboKey51)
        Me.grpKeyPadMap.Controls.Add(Me.PictureBox3)
        Me.grpKeyPadMap.Controls.Add(Me.cboKey53)
        Me.grpKeyPadMap.Controls.Add(Me.cboKey43)
        Me.grpKeyPadMap.Controls.Add(Me.cboKey42)
        Me.grpKeyPadMap.Controls.Add(Me.cboKey41)
        Me.grpKeyPadMap.Controls.Add(Me.cboKey34)
        Me.grpKeyPadMap.Controls.Add(Me.cboKey33)
        Me.grpKeyPadMap.Controls.Add(Me.cboKey32)
        Me.grpKeyPadMap.Controls.Add(Me.cboKey31)
        Me.grpKeyPadMap.Controls.Add(Me.cboKey24)
        Me.grpKeyPadMap.Controls.Add(Me.cboKey23)
        Me.grpKeyPadMap.Controls.Add(Me.cboKey44)
        Me.grpKeyPadMap.Controls.Add(Me.cboKey22)
        Me.grpKeyPadMap.Controls.Add(Me.cboKey21)
        Me.grpKeyPadMap.Controls.Add(Me.cboKey14)
        Me.grpKeyPadMap.Controls.Add(Me.cboKey13)
        Me.grpKeyPadMap.Controls.Add(Me.cboKey12)
        Me.grpKeyPadMap.Controls.Add(Me.PictureBox1)
        Me.grpKeyPadMap.Location = New System.Drawing.Point(23, 40)
        Me.grpKeyPadMap.Name = "grpKeyPadMap"
        Me.grpKeyPadMap.Size = New System.Drawing.Size(272, 258)
        Me.grpKeyPadMap.TabIndex = 4
        Me.grpKeyPadMap.TabStop = False
        Me.grpKeyPadMap.Text = "Keypad map"
        '
        'cboKey11
        '
        Me.cboKey11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKey11.Font = New System.Drawing.Font("Arial", 15.75!)
        Me.cboKey11.FormattingEnabled = True
        Me.cboKey11.Location = New System.Drawing.Point(14, 24)
        Me.cboKey11.Name = "cboKey11"
        Me.cboKey11.Size = New System.Drawing.Size(51, 32)
        Me.cboKey11.TabIndex = 0
        Me.cboKey11.Tag = "5"
        '
        'cboKey51
        '
        Me.cboKey51.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKey51.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.cboKey51.FormattingEnabled = True
        Me.cboKey51.Location = New System.Drawing.Point(48, 215)
        Me.cboKey51.Name = "cboKey51"
        Me.cboKey51.Size = New System.Drawing.Size(48, 26)
        Me.cboKey51.TabIndex = 16
        Me.cboKey51.Tag = "0"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox3.Location = New System.Drawing.Point(14, 212)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(117, 32)
        Me.PictureBox3.TabIndex = 21
        Me.PictureBox3.TabStop = False
        '
        'cboKey53
        '
        Me.cboKey53.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKey53.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboKey53.FormattingEnabled = True
        Me.cboKey53.Location = New System.Drawing.Point(146, 212)
        Me.cboKey53.Name = "cboKey53"
        Me.cboKey53.Size = New System.Drawing.Size(51, 32)
        Me.cboKey53.TabIndex = 17
        Me.cboKey53.Tag = "14"
        '
        'cboKey43
        '
        Me.cboKey43.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKey43.Font = New System.Drawing.Font("Arial", 15.75!)
        Me.cboKey43.FormattingEnabled = True
        Me.cboKey43.Location = New System.Drawing.Point(146, 165)
        Me.cboKey43.Name = "cboKey43"
        Me.cboKey43.Size = New System.Drawing.Size(51, 32)
        Me.cboKey43.TabIndex = 14
        Me.cboKey43.Tag = "13"
        '
        'cboKey42
        '
        Me.cboKey42.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKey42.Font = New System.Drawing.Font("Arial", 15.75!)
        Me.cboKey42.FormattingEnabled = True
        Me.cboKey42.Location = New System.Drawing.Point(80, 165)
        Me.cboKey42.Name = "cboKey42"
        Me.cboKey42.Size = New System.Drawing.Size(51, 32)
        Me.cboKey42.TabIndex = 13
        Me.cboKey42.Tag = "8"
        '
        'cboKey41
        '
        Me.cboKey41.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKey41.Font = New System.Drawing.Font("Arial", 15.75!)
        Me.cboKey41.FormattingEnabled = True
        Me.cboKey41.Location = New System.Drawing.Point(14, 165)
        Me.cboKey41.Name = "cboKey41"
        Me.cboKey41.Size = New System.Drawing.Size(51, 32)
        Me.cboKey41.TabIndex = 12
        Me.cboKey41.Tag = "3"
        '
        'cboKey34
        '
        Me.cboKey34.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKey34.Font = New System.Drawing.Font("Arial", 15.75!)
        Me.cboKey34.FormattingEnabled = True
        Me.cboKey34.Location = New System.Drawing.Point(209, 118)
        Me.cboKey34.Name = "cboKey34"
        Me.cboKey34.Size = New System.Drawing.Size(51, 32)
        Me.cboKey34.TabIndex = 11
        Me.cboKey34.Tag = "17"
        '
        'cboKey33
        '
        Me.cboKey33.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKey33.Font = New System.Drawing.Font("Arial", 15.75!)
        Me.cboKey33.FormattingEnabled = True
        Me.cboKey33.Location = New System.Drawing.Point(146, 118)
        Me.cboKey33.Name = "cboKey33"
        Me.cboKey33.Size = New System.Drawing.Size(51, 32)
        Me.cboKey33.TabIndex = 10
        Me.cboKey33.Tag = "12"
        '
        'cboKey32
        '
        Me.cboKey32.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKey32.Font = New System.Drawing.Font("Arial", 15.75!)
        Me.cboKey32.FormattingEnabled = True
        Me.cboKey32.Location = New System.Drawing.Point(80, 118)
        Me.cboKey32.Name = "cboKey32"
        Me.cboKey32.Size = New System.Drawing.Size(51, 32)
        Me.cboKey32.TabIndex = 9
        Me.cboKey32.Tag = "7"
        '
        'cboKey31
        '
        Me.cboKey31.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKey31.Font = New System.Drawing.Font("Arial", 15.75!)
        Me.cboKey31.FormattingEnabled = True
        Me.cboKey31.Location = New System.Drawing.Point(14, 118)
        Me.cboKey31.Name = "cboKey31"
        Me.cboKey31.Size = New System.Drawing.Size(51, 32)
        Me.cboKey31.TabIndex = 8
        Me.cboKey31.Tag = "2"
        '
        'cboKey24
        '
        Me.cboKey24.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKey24.Font = New System.Drawing.Font("Arial", 15.75!)
        Me.cboKey24.FormattingEnabled = True
        Me.cboKey24.Location = New System.Drawing.Point(209, 71)
        Me.cboKey24.Name = "cboKey24"
        Me.cboKey24.Size = New System.Drawing.Size(51, 32)
        Me.cboKey24.TabIndex = 7
        Me.cboKey24.Tag = "16"
        '
        'cboKey23
        '
        Me.cboKey23.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKey23.Font = New System.Drawing.Font("Arial", 15.75!)
        Me.cboKey23.FormattingEnabled = True
        Me.cboKey23.Location = New System.Drawing.Point(146, 71)
        Me.cboKey23.Name = "cboKey23"
        Me.cboKey23.Size = New System.Drawing.Size(51, 32)
        Me.cboKey23.TabIndex = 6
        Me.cboKey23.Tag = "11"
        '
        'cboKey44
        '
        Me.cboKey44.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKey44.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.cboKey44.FormattingEnabled = True
        Me.cboKey44.Location = New System.Drawing.Point(210, 187)
        Me.cboKey44.Name = "cboKey44"
        Me.cboKey44.Size = New System.Drawing.Size(49, 26)
        Me.cboKey44.TabIndex = 15
        Me.cboKey44.Tag = "0"
        '
        'cboKey22
        '
        Me.cboKey22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKey22.Font = New System.Drawing.Font("Arial", 15.75!)
        Me.cboKey22.FormattingEnabled = True
        Me.cboKey22.Location = New System.Drawing.Point(80, 71)
        Me.cboKey22.Name = "cboKey22"
        Me.cboKey22.Size = New System.Drawing.Size(51, 32)
        Me.cboKey22.TabIndex = 5
        Me.cboKey22.Tag = "6"
        '
        'cboKey21
        '
        Me.cboKey21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKey21.Font = New System.Drawing.Font("Arial", 15.75!)
        Me.cboKey21.FormattingEnabled = True
        Me.cboKey21.Location = New System.Drawing.Point(14, 71)
        Me.cboKey21.Name = "cboKey21"
        Me.cboKey21.Size = New System.Drawing.Size(51, 32)
        Me.cboKey21.TabIndex = 4
        Me.cboKey21.Tag = "1"
        '
        'cboKey14
        '
        Me.cboKey14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKey14.Font = New System.Drawing.Font("Arial", 15.75!)
        Me.cboKey14.FormattingEnabled = True
        Me.cboKey14.Location = New System.Drawing.Point(209, 24)
        Me.cboKey14.Name = "cboKey14"
        Me.cboKey14.Size = New System.Drawing.Size(51, 32)
        Me.cboKey14.TabIndex = 3
        Me.cboKey14.Tag = "15"
        '
        'cboKey13
        '
        Me.cboKey13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKey13.Font = New System.Drawing.Font("Arial", 15.75!)
        Me.cboKey13.FormattingEnabled = True
        Me.cboKey13.Location = New System.Drawing.Point(146, 24)
        Me.cboKey13.Name = "cboKey13"
        Me.cboKey13.Size = New System.Drawing.Size(51, 32)
        Me.cboKey13.TabIndex = 2
        Me.cboKey13.Tag = "10"
        '
        'cboKey12
        '
        Me.cboKey12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKey12.Font = New System.Drawing.Font("Arial", 15.75!)
        Me.cboKey12.FormattingEnabled = True
        Me.cboKey12.Location = New System.Drawing.Point(80, 24)
        Me.cboKey12.Name = "cboKey12"
        Me.cboKey12.Size = New System.Drawing.Size(51, 32)
        Me.cboKey12.TabIndex = 1
        Me.cboKey12.Tag = "5"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(209, 164)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(51, 81)
        Me.PictureBox1.TabIndex = 19
        Me.PictureBox1.TabStop = False
        '
        'cmd1To5
        '
        Me.cmd1To5.Location = New System.Drawing.Point(100, 20)
        Me.cmd1To5.Name = "cmd1To5"
        Me.cmd1To5.Size = New System.Drawing.Size(75, 23)
        Me.cmd1To5.TabIndex = 3
        Me.cmd1To5.Text = "1 to 5"
        Me.cmd1To5.UseVisualStyleBackColor = True
        '
        'cmd2to5
        '
        Me.cmd2to5.Location = New System.Drawing.Point(14, 20)
        Me.cmd2to5.Name = "cmd2to5"
        Me.cmd2to5.Size = New System.Drawing.Size(75, 23)
        Me.cmd2to5.TabIndex = 4
        Me.cmd2to5.Text = "2 to 5"
        Me.cmd2to5.UseVisualStyleBackColor = True
        '
        'cmdMax
        '
        Me.cmdMax.Location = New System.Drawing.Point(184, 20)
        Me.cmdMax.Name = "cmdMax"
        Me.cmdMax.Size = New System.Drawing.Size(75, 23)
        Me.cmdMax.TabIndex = 6
        Me.cmdMax.Text = "Max score"
        Me.cmdMax.UseVisualStyleBackColor = True
        '
        'lblMaxScore
        '
        Me.lblMaxScore.AutoSize = True
        Me.lblMaxScore.Location = New System.Drawing.Point(14, 9)
        Me.lblMaxScore.Name = "lblMaxScore"
        Me.lblMaxScore.Size = New System.Drawing.Size(127, 13)
        Me.lblMaxScore.TabIndex = 0
        Me.lblMaxScore.Text = "Maximum score per judge"
        '
        'txtMaxScore
        '
        Me.txtMaxScore.Location = New System.Drawing.Point(146, 5)
        Me.txtMaxScore.Name = "txtMaxScore"
        Me.txtMaxScore.Size = New System.Drawing.Size(22, 20)
        Me.txtMaxScore.TabIndex = 1
        Me.txtMaxScore.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pnlScore
        '
        Me.pnlScore.Controls.Add(Me.btnAverageScores)
        Me.pnlScore.Controls.Add(Me.btnSumScores)
        Me.pnlScore.Controls.Add(Me.txtMaxScore)
        Me.pnlScore.Controls.Add(Me.lblMaxScore)
        Me.pnlScore.Location = New System.Drawing.Point(366, 363)
        Me.pnlScore.Name = "pnlScore"
        Me.pnlScore.Size = New System.Drawing.Size(195, 54)
        Me.pnlScore.TabIndex = 1
        '
        'btnAverageScores
        '
        Me.btnAverageScores.AutoSize = True
        Me.btnAverageScores.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAverageScores.Location = New System.Drawing.Point(100, 29)
        Me.btnAverageScores.Name = "btnAverageScores"
        Me.btnAverageScores.Size = New System.Drawing.Size(76, 17)
        Me.btnAverageScores.TabIndex = 6
        Me.btnAverageScores.TabStop = True
        Me.btnAverageScores.Text = "or average"
        Me.btnAverageScores.UseVisualStyleBackColor = True
        '
        'btnSumScores
        '
        Me.btnSumScores.AutoSize = True
        Me.btnSumScores.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSumScores.Checked = True
        Me.btnSumScores.Location = New System.Drawing.Point(17, 29)
        Me.btnSumScores.Name = "btnSumScores"
        Me.btnSumScores.Size = New System.Drawing.Size(74, 17)
        Me.btnSumScores.TabIndex = 5
        Me.btnSumScores.TabStop = True
        Me.btnSumScores.Text = "Show sum"
        Me.btnSumScores.UseVisualStyleBackColor = True
        '
        'pnlInOut
        '
        Me.pnlInOut.Controls.Add(Me.lblSelect)
        Me.pnlInOut.Controls.Add(Me.cboJudgeOpts)
        Me.pnlInOut.Controls.Add(Me.Label2)
        Me.pnlInOut.Controls.Add(Me.cboInOut)
        Me.pnlInOut.Controls.Add(Me.Label1)
        Me.pnlInOut.Location = New System.Drawing.Point(635, 363)
        Me.pnlInOut.Name = "pnlInOut"
        Me.pnlInOut.Size = New System.Drawing.Size(272, 39)
        Me.pnlInOut.TabIndex = 2
        '
        'lblSelect
        '
        Me.lblSelect.AutoSize = True
        Me.lblSelect.Location = New System.Drawing.Point(226, 5)
        Me.lblSelect.Name = "lblSelect"
        Me.lblSelect.Size = New System.Drawing.Size(43, 13)
        Me.lblSelect.TabIndex = 4
        Me.lblSelect.Text = "select it"
        '
        'cboJudgeOpts
        '
        Me.cboJudgeOpts.FormattingEnabled = True
        Me.cboJudgeOpts.Items.AddRange(New Object() {"one judge", "all judges", "a majority"})
        Me.cboJudgeOpts.Location = New System.Drawing.Point(136, 2)
        Me.cboJudgeOpts.Name = "cboJudgeOpts"
        Me.cboJudgeOpts.Size = New System.Drawing.Size(80, 21)
        Me.cboJudgeOpts.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(118, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(12, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "if"
        '
        'cboInOut
        '
        Me.cboInOut.FormattingEnabled = True
        Me.cboInOut.Items.AddRange(New Object() {"In", "Out"})
        Me.cboInOut.Location = New System.Drawing.Point(70, 3)
        Me.cboInOut.Name = "cboInOut"
        Me.cboInOut.Size = New System.Drawing.Size(42, 21)
        Me.cboInOut.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "An image is"
        '
        'grpScores
        '
        Me.grpScores.Controls.Add(Me.cboScore11)
        Me.grpScores.Controls.Add(Me.cboScore51)
        Me.grpScores.Controls.Add(Me.PictureBox2)
        Me.grpScores.Controls.Add(Me.cboScore53)
        Me.grpScores.Controls.Add(Me.cboScore43)
        Me.grpScores.Controls.Add(Me.cboScore42)
        Me.grpScores.Controls.Add(Me.cboScore41)
        Me.grpScores.Controls.Add(Me.cboScore34)
        Me.grpScores.Controls.Add(Me.cboScore33)
        Me.grpScores.Controls.Add(Me.cboScore32)
        Me.grpScores.Controls.Add(Me.cboScore31)
        Me.grpScores.Controls.Add(Me.cboScore24)
        Me.grpScores.Controls.Add(Me.cboScore23)
        Me.grpScores.Controls.Add(Me.cboScore44)
        Me.grpScores.Controls.Add(Me.cboScore22)
        Me.grpScores.Controls.Add(Me.cboScore21)
        Me.grpScores.Controls.Add(Me.cboScore14)
        Me.grpScores.Controls.Add(Me.cboScore13)
        Me.grpScores.Controls.Add(Me.cboScore12)
        Me.grpScores.Controls.Add(Me.PictureBox4)
        Me.grpScores.Location = New System.Drawing.Point(331, 40)
        Me.grpScores.Name = "grpScores"
        Me.grpScores.Size = New System.Drawing.Size(272, 258)
        Me.grpScores.TabIndex = 22
        Me.grpScores.TabStop = False
        Me.grpScores.Text = "Scoring"
        '
        'cboScore11
        '
        Me.cboScore11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboScore11.Font = New System.Drawing.Font("Arial", 15.75!)
        Me.cboScore11.FormattingEnabled = True
        Me.cboScore11.Location = New System.Drawing.Point(14, 24)
        Me.cboScore11.Name = "cboScore11"
        Me.cboScore11.Size = New System.Drawing.Size(51, 32)
        Me.cboScore11.TabIndex = 0
        Me.cboScore11.Tag = "5"
        '
        'cboScore51
        '
        Me.cboScore51.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboScore51.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.cboScore51.FormattingEnabled = True
        Me.cboScore51.Location = New System.Drawing.Point(48, 215)
        Me.cboScore51.Name = "cboScore51"
        Me.cboScore51.Size = New System.Drawing.Size(48, 26)
        Me.cboScore51.TabIndex = 16
        Me.cboScore51.Tag = "0"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox2.Location = New System.Drawing.Point(14, 212)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(117, 32)
        Me.PictureBox2.TabIndex = 21
        Me.PictureBox2.TabStop = False
        '
        'cboScore53
        '
        Me.cboScore53.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboScore53.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboScore53.FormattingEnabled = True
        Me.cboScore53.Location = New System.Drawing.Point(146, 212)
        Me.cboScore53.Name = "cboScore53"
        Me.cboScore53.Size = New System.Drawing.Size(51, 32)
        Me.cboScore53.TabIndex = 17
        Me.cboScore53.Tag = "14"
        '
        'cboScore43
        '
        Me.cboScore43.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboScore43.Font = New System.Drawing.Font("Arial", 15.75!)
        Me.cboScore43.FormattingEnabled = True
        Me.cboScore43.Location = New System.Drawing.Point(146, 165)
        Me.cboScore43.Name = "cboScore43"
        Me.cboScore43.Size = New System.Drawing.Size(51, 32)
        Me.cboScore43.TabIndex = 14
        Me.cboScore43.Tag = "13"
        '
        'cboScore42
        '
        Me.cboScore42.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboScore42.Font = New System.Drawing.Font("Arial", 15.75!)
        Me.cboScore42.FormattingEnabled = True
        Me.cboScore42.Location = New System.Drawing.Point(80, 165)
        Me.cboScore42.Name = "cboScore42"
        Me.cboScore42.Size = New System.Drawing.Size(51, 32)
        Me.cboScore42.TabIndex = 13
        Me.cboScore42.Tag = "8"
        '
        'cboScore41
        '
        Me.cboScore41.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboScore41.Font = New System.Drawing.Font("Arial", 15.75!)
        Me.cboScore41.FormattingEnabled = True
        Me.cboScore41.Location = New System.Drawing.Point(14, 165)
        Me.cboScore41.Name = "cboScore41"
        Me.cboScore41.Size = New System.Drawing.Size(51, 32)
        Me.cboScore41.TabIndex = 12
        Me.cboScore41.Tag = "3"
        '
        'cboScore34
        '
        Me.cboScore34.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboScore34.Font = New System.Drawing.Font("Arial", 15.75!)
        Me.cboScore34.FormattingEnabled = True
        Me.cboScore34.Location = New System.Drawing.Point(209, 118)
        Me.cboScore34.Name = "cboScore34"
        Me.cboScore34.Size = New System.Drawing.Size(51, 32)
        Me.cboScore34.TabIndex = 11
        Me.cboScore34.Tag = "17"
        '
        'cboScore33
        '
        Me.cboScore33.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboScore33.Font = New System.Drawing.Font("Arial", 15.75!)
        Me.cboScore33.FormattingEnabled = True
        Me.cboScore33.Location = New System.Drawing.Point(146, 118)
        Me.cboScore33.Name = "cboScore33"
        Me.cboScore33.Size = New System.Drawing.Size(51, 32)
        Me.cboScore33.TabIndex = 10
        Me.cboScore33.Tag = "12"
        '
        'cboScore32
        '
        Me.cboScore32.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboScore32.Font = New System.Drawing.Font("Arial", 15.75!)
        Me.cboScore32.FormattingEnabled = True
        Me.cboScore32.Location = New System.Drawing.Point(80, 118)
        Me.cboScore32.Name = "cboScore32"
        Me.cboScore32.Size = New System.Drawing.Size(51, 32)
        Me.cboScore32.TabIndex = 9
        Me.cboScore32.Tag = "7"
        '
        'cboScore31
        '
        Me.cboScore31.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboScore31.Font = New System.Drawing.Font("Arial", 15.75!)
        Me.cboScore31.FormattingEnabled = True
        Me.cboScore31.Location = New System.Drawing.Point(14, 118)
        Me.cboScore31.Name = "cboScore31"
        Me.cboScore31.Size = New System.Drawing.Size(51, 32)
        Me.cboScore31.TabIndex = 8
        Me.cboScore31.Tag = "2"
        '
        'cboScore24
        '
        Me.cboScore24.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboScore24.Font = New System.Drawing.Font("Arial", 15.75!)
        Me.cboScore24.FormattingEnabled = True
        Me.cboScore24.Location = New System.Drawing.Point(209, 71)
        Me.cboScore24.Name = "cboScore24"
        Me.cboScore24.Size = New System.Drawing.Size(51, 32)
        Me.cboScore24.TabIndex = 7
        Me.cboScore24.Tag = "16"
        '
        'cboScore23
        '
        Me.cboScore23.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboScore23.Font = New System.Drawing.Font("Arial", 15.75!)
        Me.cboScore23.FormattingEnabled = True
        Me.cboScore23.Location = New System.Drawing.Point(146, 71)
        Me.cboScore23.Name = "cboScore23"
        Me.cboScore23.Size = New System.Drawing.Size(51, 32)
        Me.cboScore23.TabIndex = 6
        Me.cboScore23.Tag = "11"
        '
        'cboScore44
        '
        Me.cboScore44.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboScore44.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.cboScore44.FormattingEnabled = True
        Me.cboScore44.Location = New System.Drawing.Point(210, 187)
        Me.cboScore44.Name = "cboScore44"
        Me.cboScore44.Size = New System.Drawing.Size(49, 26)
        Me.cboScore44.TabIndex = 15
        Me.cboScore44.Tag = "0"
        '
        'cboScore22
        '
        Me.cboScore22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboScore22.Font = New System.Drawing.Font("Arial", 15.75!)
        Me.cboScore22.FormattingEnabled = True
        Me.cboScore22.Location = New System.Drawing.Point(80, 71)
        Me.cboScore22.Name = "cboScore22"
        Me.cboScore22.Size = New System.Drawing.Size(51, 32)
        Me.cboScore22.TabIndex = 5
        Me.cboScore22.Tag = "6"
        '
        'cboScore21
        '
        Me.cboScore21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboScore21.Font = New System.Drawing.Font("Arial", 15.75!)
        Me.cboScore21.FormattingEnabled = True
        Me.cboScore21.Location = New System.Drawing.Point(14, 71)
        Me.cboScore21.Name = "cboScore21"
        Me.cboScore21.Size = New System.Drawing.Size(51, 32)
        Me.cboScore21.TabIndex = 4
        Me.cboScore21.Tag = "1"
        '
        'cboScore14
        '
        Me.cboScore14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboScore14.Font = New System.Drawing.Font("Arial", 15.75!)
        Me.cboScore14.FormattingEnabled = True
        Me.cboScore14.Location = New System.Drawing.Point(209, 24)
        Me.cboScore14.Name = "cboScore14"
        Me.cboScore14.Size = New System.Drawing.Size(51, 32)
        Me.cboScore14.TabIndex = 3
        Me.cboScore14.Tag = "15"
        '
        'cboScore13
        '
        Me.cboScore13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboScore13.Font = New System.Drawing.Font("Arial", 15.75!)
        Me.cboScore13.FormattingEnabled = True
        Me.cboScore13.Location = New System.Drawing.Point(146, 24)
        Me.cboScore13.Name = "cboScore13"
        Me.cboScore13.Size = New System.Drawing.Size(51, 32)
        Me.cboScore13.TabIndex = 2
        Me.cboScore13.Tag = "10"
        '
        'cboScore12
        '
        Me.cboScore12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboScore12.Font = New System.Drawing.Font("Arial", 15.75!)
        Me.cboScore12.FormattingEnabled = True
        Me.cboScore12.Location = New System.Drawing.Point(80, 24)
        Me.cboScore12.Name = "cboScore12"
        Me.cboScore12.Size = New System.Drawing.Size(51, 32)
        Me.cboScore12.TabIndex = 1
        Me.cboScore12.Tag = "5"
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox4.Location = New System.Drawing.Point(209, 164)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(51, 81)
        Me.PictureBox4.TabIndex = 19
        Me.PictureBox4.TabStop = False
        '
        'grpInOut
        '
        Me.grpInOut.Controls.Add(Me.cboIO11)
        Me.grpInOut.Controls.Add(Me.cboIO51)
        Me.grpInOut.Controls.Add(Me.PictureBox5)
        Me.grpInOut.Controls.Add(Me.cboIO53)
        Me.grpInOut.Controls.Add(Me.cboIO43)
        Me.grpInOut.Controls.Add(Me.cboIO42)
        Me.grpInOut.Controls.Add(Me.cboIO41)
        Me.grpInOut.Controls.Add(Me.cboIO34)
        Me.grpInOut.Controls.Add(Me.cboIO33)
        Me.grpInOut.Controls.Add(Me.cboIO32)
        Me.grpInOut.Controls.Add(Me.cboIO31)
        Me.grpInOut.Controls.Add(Me.cboIO24)
        Me.grpInOut.Controls.Add(Me.cboIO23)
        Me.grpInOut.Controls.Add(Me.cboIO44)
        Me.grpInOut.Controls.Add(Me.cboIO22)
        Me.grpInOut.Controls.Add(Me.cboIO21)
        Me.grpInOut.Controls.Add(Me.cboIO14)
        Me.grpInOut.Controls.Add(Me.cboIO13)
        Me.grpInOut.Controls.Add(Me.cboIO12)
        Me.grpInOut.Controls.Add(Me.PictureBox6)
        Me.grpInOut.Location = New System.Drawing.Point(635, 40)
        Me.grpInOut.Name = "grpInOut"
        Me.grpInOut.Size = New System.Drawing.Size(272, 258)
        Me.grpInOut.TabIndex = 22
        Me.grpInOut.TabStop = False
        Me.grpInOut.Text = "In/Out"
        '
        'cboIO11
        '
        Me.cboIO11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIO11.Font = New System.Drawing.Font("Arial", 15.75!)
        Me.cboIO11.FormattingEnabled = True
        Me.cboIO11.Location = New System.Drawing.Point(14, 24)
        Me.cboIO11.Name = "cboIO11"
        Me.cboIO11.Size = New System.Drawing.Size(51, 32)
        Me.cboIO11.TabIndex = 0
        Me.cboIO11.Tag = "5"
        '
        'cboIO51
        '
        Me.cboIO51.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIO51.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.cboIO51.FormattingEnabled = True
        Me.cboIO51.Location = New System.Drawing.Point(48, 215)
        Me.cboIO51.Name = "cboIO51"
        Me.cboIO51.Size = New System.Drawing.Size(48, 26)
        Me.cboIO51.TabIndex = 16
        Me.cboIO51.Tag = "0"
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.PictureBox5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox5.Location = New System.Drawing.Point(14, 212)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(117, 32)
        Me.PictureBox5.TabIndex = 21
        Me.PictureBox5.TabStop = False
        '
        'cboIO53
        '
        Me.cboIO53.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIO53.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboIO53.FormattingEnabled = True
        Me.cboIO53.Location = New System.Drawing.Point(146, 212)
        Me.cboIO53.Name = "cboIO53"
        Me.cboIO53.Size = New System.Drawing.Size(51, 32)
        Me.cboIO53.TabIndex = 17
        Me.cboIO53.Tag = "14"
        '
        'cboIO43
        '
        Me.cboIO43.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIO43.Font = New System.Drawing.Font("Arial", 15.75!)
        Me.cboIO43.FormattingEnabled = True
        Me.cboIO43.Location = New System.Drawing.Point(146, 165)
        Me.cboIO43.Name = "cboIO43"
        Me.cboIO43.Size = New System.Drawing.Size(51, 32)
        Me.cboIO43.TabIndex = 14
        Me.cboIO43.Tag = "13"
        '
        'cboIO42
        '
        Me.cboIO42.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIO42.Font = New System.Drawing.Font("Arial", 15.75!)
        Me.cboIO42.FormattingEnabled = True
        Me.cboIO42.Location = New System.Drawing.Point(80, 165)
        Me.cboIO42.Name = "cboIO42"
        Me.cboIO42.Size = New System.Drawing.Size(51, 32)
        Me.cboIO42.TabIndex = 13
        Me.cboIO42.Tag = "8"
        '
        'cboIO41
        '
        Me.cboIO41.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIO41.Font = New System.Drawing.Font("Arial", 15.75!)
        Me.cboIO41.FormattingEnabled = True
        Me.cboIO41.Location = New System.Drawing.Point(14, 165)
        Me.cboIO41.Name = "cboIO41"
        Me.cboIO41.Size = New System.Drawing.Size(51, 32)
        Me.cboIO41.TabIndex = 12
        Me.cboIO41.Tag = "3"
        '
        'cboIO34
        '
        Me.cboIO34.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIO34.Font = New System.Drawing.Font("Arial", 15.75!)
        Me.cboIO34.FormattingEnabled = True
        Me.cboIO34.Location = New System.Drawing.Point(209, 118)
        Me.cboIO34.Name = "cboIO34"
        Me.cboIO34.Size = New System.Drawing.Size(51, 32)
        Me.cboIO34.TabIndex = 11
        Me.cboIO34.Tag = "17"
        '
        'cboIO33
        '
        Me.cboIO33.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIO33.Font = New System.Drawing.Font("Arial", 15.75!)
        Me.cboIO33.FormattingEnabled = True
        Me.cboIO33.Location = New System.Drawing.Point(146, 118)
        Me.cboIO33.Name = "cboIO33"
        Me.cboIO33.Size = New System.Drawing.Size(51, 32)
        Me.cboIO33.TabIndex = 10
        Me.cboIO33.Tag = "12"
        '
        'cboIO32
        '
        Me.cboIO32.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIO32.Font = New System.Drawing.Font("Arial", 15.75!)
        Me.cboIO32.FormattingEnabled = True
        Me.cboIO32.Location = New System.Drawing.Point(80, 118)
        Me.cboIO32.Name = "cboIO32"
        Me.cboIO32.Size = New System.Drawing.Size(51, 32)
        Me.cboIO32.TabIndex = 9
        Me.cboIO32.Tag = "7"
        '
        'cboIO31
        '
        Me.cboIO31.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIO31.Font = New System.Drawing.Font("Arial", 15.75!)
        Me.cboIO31.FormattingEnabled = True
        Me.cboIO31.Location = New System.Drawing.Point(14, 118)
        Me.cboIO31.Name = "cboIO31"
        Me.cboIO31.Size = New System.Drawing.Size(51, 32)
        Me.cboIO31.TabIndex = 8
        Me.cboIO31.Tag = "2"
        '
        'cboIO24
        '
        Me.cboIO24.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIO24.Font = New System.Drawing.Font("Arial", 15.75!)
        Me.cboIO24.FormattingEnabled = True
        Me.cboIO24.Location = New System.Drawing.Point(209, 71)
        Me.cboIO24.Name = "cboIO24"
        Me.cboIO24.Size = New System.Drawing.Size(51, 32)
        Me.cboIO24.TabIndex = 7
        Me.cboIO24.Tag = "16"
        '
        'cboIO23
        '
        Me.cboIO23.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIO23.Font = New System.Drawing.Font("Arial", 15.75!)
        Me.cboIO23.FormattingEnabled = True
        Me.cboIO23.Location = New System.Drawing.Point(146, 71)
        Me.cboIO23.Name = "cboIO23"
        Me.cboIO23.Size = New System.Drawing.Size(51, 32)
        Me.cboIO23.TabIndex = 6
        Me.cboIO23.Tag = "11"
        '
        'cboIO44
        '
        Me.cboIO44.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIO44.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.cboIO44.FormattingEnabled = True
        Me.cboIO44.Location = New System.Drawing.Point(210, 187)
        Me.cboIO44.Name = "cboIO44"
        Me.cboIO44.Size = New System.Drawing.Size(49, 26)
        Me.cboIO44.TabIndex = 15
        Me.cboIO44.Tag = "0"
        '
        'cboIO22
        '
        Me.cboIO22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIO22.Font = New System.Drawing.Font("Arial", 15.75!)
        Me.cboIO22.FormattingEnabled = True
        Me.cboIO22.Location = New System.Drawing.Point(80, 71)
        Me.cboIO22.Name = "cboIO22"
        Me.cboIO22.Size = New System.Drawing.Size(51, 32)
        Me.cboIO22.TabIndex = 5
        Me.cboIO22.Tag = "6"
        '
        'cboIO21
        '
        Me.cboIO21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIO21.Font = New System.Drawing.Font("Arial", 15.75!)
        Me.cboIO21.FormattingEnabled = True
        Me.cboIO21.Location = New System.Drawing.Point(14, 71)
        Me.cboIO21.Name = "cboIO21"
        Me.cboIO21.Size = New System.Drawing.Size(51, 32)
        Me.cboIO21.TabIndex = 4
        Me.cboIO21.Tag = "1"
        '
        'cboIO14
        '
        Me.cboIO14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIO14.Font = New System.Drawing.Font("Arial", 15.75!)
        Me.cboIO14.FormattingEnabled = True
        Me.cboIO14.Location = New System.Drawing.Point(209, 24)
        Me.cboIO14.Name = "cboIO14"
        Me.cboIO14.Size = New System.Drawing.Size(51, 32)
        Me.cboIO14.TabIndex = 3
        Me.cboIO14.Tag = "15"
        '
        'cboIO13
        '
        Me.cboIO13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIO13.Font = New System.Drawing.Font("Arial", 15.75!)
        Me.cboIO13.FormattingEnabled = True
        Me.cboIO13.Location = New System.Drawing.Point(146, 24)
        Me.cboIO13.Name = "cboIO13"
        Me.cboIO13.Size = New System.Drawing.Size(51, 32)
        Me.cboIO13.TabIndex = 2
        Me.cboIO13.Tag = "10"
        '
        'cboIO12
        '
        Me.cboIO12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIO12.Font = New System.Drawing.Font("Arial", 15.75!)
        Me.cboIO12.FormattingEnabled = True
        Me.cboIO12.Location = New System.Drawing.Point(80, 24)
        Me.cboIO12.Name = "cboIO12"
        Me.cboIO12.Size = New System.Drawing.Size(51, 32)
        Me.cboIO12.TabIndex = 1
        Me.cboIO12.Tag = "5"
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.PictureBox6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox6.Location = New System.Drawing.Point(209, 164)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(51, 81)
        Me.PictureBox6.TabIndex = 19
        Me.PictureBox6.TabStop = False
        '
        'grpKeyPreset
        '
        Me.grpKeyPreset.Controls.Add(Me.cmdKeytopsB)
        Me.grpKeyPreset.Controls.Add(Me.cmdKeytopsA)
        Me.grpKeyPreset.Location = New System.Drawing.Point(21, 304)
        Me.grpKeyPreset.Name = "grpKeyPreset"
        Me.grpKeyPreset.Size = New System.Drawing.Size(275, 56)
        Me.grpKeyPreset.TabIndex = 23
        Me.grpKeyPreset.TabStop = False
        '
        'cmdKeytopsB
        '
        Me.cmdKeytopsB.Location = New System.Drawing.Point(187, 20)
        Me.cmdKeytopsB.Name = "cmdKeytopsB"
        Me.cmdKeytopsB.Size = New System.Drawing.Size(75, 23)
        Me.cmdKeytopsB.TabIndex = 1
        Me.cmdKeytopsB.Text = "Keytops B"
        Me.cmdKeytopsB.UseVisualStyleBackColor = True
        '
        'cmdKeytopsA
        '
        Me.cmdKeytopsA.Location = New System.Drawing.Point(17, 20)
        Me.cmdKeytopsA.Name = "cmdKeytopsA"
        Me.cmdKeytopsA.Size = New System.Drawing.Size(75, 23)
        Me.cmdKeytopsA.TabIndex = 0
        Me.cmdKeytopsA.Text = "Keytops A"
        Me.cmdKeytopsA.UseVisualStyleBackColor = True
        '
        'grpScorePreset
        '
        Me.grpScorePreset.Controls.Add(Me.cmd1To5)
        Me.grpScorePreset.Controls.Add(Me.cmd2to5)
        Me.grpScorePreset.Controls.Add(Me.cmdMax)
        Me.grpScorePreset.Location = New System.Drawing.Point(332, 304)
        Me.grpScorePreset.Name = "grpScorePreset"
        Me.grpScorePreset.Size = New System.Drawing.Size(272, 56)
        Me.grpScorePreset.TabIndex = 24
        Me.grpScorePreset.TabStop = False
        '
        'grpIOPreset
        '
        Me.grpIOPreset.Controls.Add(Me.cmdOutIn)
        Me.grpIOPreset.Location = New System.Drawing.Point(636, 304)
        Me.grpIOPreset.Name = "grpIOPreset"
        Me.grpIOPreset.Size = New System.Drawing.Size(272, 56)
        Me.grpIOPreset.TabIndex = 25
        Me.grpIOPreset.TabStop = False
        '
        'cmdOutIn
        '
        Me.cmdOutIn.Location = New System.Drawing.Point(102, 20)
        Me.cmdOutIn.Name = "cmdOutIn"
        Me.cmdOutIn.Size = New System.Drawing.Size(75, 23)
        Me.cmdOutIn.TabIndex = 0
        Me.cmdOutIn.Text = "Out / In"
        Me.cmdOutIn.UseVisualStyleBackColor = True
        '
        'cmdKPtest
        '
        Me.cmdKPtest.Location = New System.Drawing.Point(197, 9)
        Me.cmdKPtest.Name = "cmdKPtest"
        Me.cmdKPtest.Size = New System.Drawing.Size(82, 23)
        Me.cmdKPtest.TabIndex = 4
        Me.cmdKPtest.Text = "Test keypads"
        Me.cmdKPtest.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(375, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Do you want total scores or In/Out results to be announced by the computer..."
        '
        'btnAnnounceM
        '
        Me.btnAnnounceM.AutoSize = True
        Me.btnAnnounceM.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAnnounceM.Location = New System.Drawing.Point(39, 16)
        Me.btnAnnounceM.Name = "btnAnnounceM"
        Me.btnAnnounceM.Size = New System.Drawing.Size(96, 17)
        Me.btnAnnounceM.TabIndex = 11
        Me.btnAnnounceM.TabStop = True
        Me.btnAnnounceM.Text = "in a male voice"
        Me.btnAnnounceM.UseVisualStyleBackColor = True
        '
        'btnAnnounceF
        '
        Me.btnAnnounceF.AutoSize = True
        Me.btnAnnounceF.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAnnounceF.Location = New System.Drawing.Point(144, 16)
        Me.btnAnnounceF.Name = "btnAnnounceF"
        Me.btnAnnounceF.Size = New System.Drawing.Size(94, 17)
        Me.btnAnnounceF.TabIndex = 12
        Me.btnAnnounceF.TabStop = True
        Me.btnAnnounceF.Text = "a female voice"
        Me.btnAnnounceF.UseVisualStyleBackColor = True
        '
        'btnAnnounceNone
        '
        Me.btnAnnounceNone.AutoSize = True
        Me.btnAnnounceNone.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAnnounceNone.Location = New System.Drawing.Point(244, 16)
        Me.btnAnnounceNone.Name = "btnAnnounceNone"
        Me.btnAnnounceNone.Size = New System.Drawing.Size(65, 17)
        Me.btnAnnounceNone.TabIndex = 13
        Me.btnAnnounceNone.TabStop = True
        Me.btnAnnounceNone.Text = "not at all"
        Me.btnAnnounceNone.UseVisualStyleBackColor = True
        '
        'cmdVoiceTest
        '
        Me.cmdVoiceTest.Location = New System.Drawing.Point(319, 9)
        Me.cmdVoiceTest.Name = "cmdVoiceTest"
        Me.cmdVoiceTest.Size = New System.Drawing.Size(75, 23)
        Me.cmdVoiceTest.TabIndex = 14
        Me.cmdVoiceTest.Text = "Test sound"
        Me.cmdVoiceTest.UseVisualStyleBackColor = True
        '
        'pnlAnnounce
        '
        Me.pnlAnnounce.Controls.Add(Me.pnlDelay)
        Me.pnlAnnounce.Controls.Add(Me.btnAnnounceNone)
        Me.pnlAnnounce.Controls.Add(Me.btnAnnounceF)
        Me.pnlAnnounce.Controls.Add(Me.btnAnnounceM)
        Me.pnlAnnounce.Controls.Add(Me.Label3)
        Me.pnlAnnounce.Location = New System.Drawing.Point(449, 423)
        Me.pnlAnnounce.Name = "pnlAnnounce"
        Me.pnlAnnounce.Size = New System.Drawing.Size(459, 38)
        Me.pnlAnnounce.TabIndex = 11
        '
        'pnlDelay
        '
        Me.pnlDelay.Controls.Add(Me.txtAnnounceDelay)
        Me.pnlDelay.Controls.Add(Me.Label4)
        Me.pnlDelay.Location = New System.Drawing.Point(325, 15)
        Me.pnlDelay.Name = "pnlDelay"
        Me.pnlDelay.Size = New System.Drawing.Size(107, 22)
        Me.pnlDelay.TabIndex = 16
        Me.pnlDelay.Visible = False
        '
        'txtAnnounceDelay
        '
        Me.txtAnnounceDelay.Location = New System.Drawing.Point(32, 0)
        Me.txtAnnounceDelay.Name = "txtAnnounceDelay"
        Me.txtAnnounceDelay.Size = New System.Drawing.Size(29, 20)
        Me.txtAnnounceDelay.TabIndex = 15
        Me.txtAnnounceDelay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(4, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "after             secs"
        '
        'chkAnonScoring
        '
        Me.chkAnonScoring.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAnonScoring.Location = New System.Drawing.Point(158, 7)
        Me.chkAnonScoring.Name = "chkAnonScoring"
        Me.chkAnonScoring.Size = New System.Drawing.Size(130, 20)
        Me.chkAnonScoring.TabIndex = 2
        Me.chkAnonScoring.Text = "Anonymous scoring"
        Me.chkAnonScoring.UseVisualStyleBackColor = True
        '
        'chkAutoAdvance
        '
        Me.chkAutoAdvance.AutoSize = True
        Me.chkAutoAdvance.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAutoAdvance.Location = New System.Drawing.Point(12, 54)
        Me.chkAutoAdvance.Name = "chkAutoAdvance"
        Me.chkAutoAdvance.Size = New System.Drawing.Size(343, 17)
        Me.chkAutoAdvance.TabIndex = 3
        Me.chkAutoAdvance.Text = "Show the next image automatically once all judges have responded"
        Me.chkAutoAdvance.UseVisualStyleBackColor = True
        '
        'chkPrompt
        '
        Me.chkPrompt.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPrompt.Location = New System.Drawing.Point(12, 7)
        Me.chkPrompt.Name = "chkPrompt"
        Me.chkPrompt.Size = New System.Drawing.Size(130, 20)
        Me.chkPrompt.TabIndex = 9
        Me.chkPrompt.Text = "Prompt for scores"
        Me.chkPrompt.UseVisualStyleBackColor = True
        '
        'chkZero
        '
        Me.chkZero.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkZero.Location = New System.Drawing.Point(12, 30)
        Me.chkZero.Name = "chkZero"
        Me.chkZero.Size = New System.Drawing.Size(189, 20)
        Me.chkZero.TabIndex = 7
        Me.chkZero.Text = "Zero means judge's own image"
        Me.chkZero.UseVisualStyleBackColor = True
        '
        'pnlOptions
        '
        Me.pnlOptions.Controls.Add(Me.chkZero)
        Me.pnlOptions.Controls.Add(Me.chkPrompt)
        Me.pnlOptions.Controls.Add(Me.chkAutoAdvance)
        Me.pnlOptions.Controls.Add(Me.chkAnonScoring)
        Me.pnlOptions.Location = New System.Drawing.Point(21, 423)
        Me.pnlOptions.Name = "pnlOptions"
        Me.pnlOptions.Size = New System.Drawing.Size(375, 86)
        Me.pnlOptions.TabIndex = 12
        '
        'pnlTest
        '
        Me.pnlTest.Controls.Add(Me.cmdVoiceTest)
        Me.pnlTest.Controls.Add(Me.chkIO)
        Me.pnlTest.Controls.Add(Me.btnTestScores)
        Me.pnlTest.Controls.Add(Me.cmdKPtest)
        Me.pnlTest.Location = New System.Drawing.Point(449, 464)
        Me.pnlTest.Name = "pnlTest"
        Me.pnlTest.Size = New System.Drawing.Size(458, 45)
        Me.pnlTest.TabIndex = 26
        '
        'chkIO
        '
        Me.chkIO.AutoSize = True
        Me.chkIO.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIO.Location = New System.Drawing.Point(108, 13)
        Me.chkIO.Name = "chkIO"
        Me.chkIO.Size = New System.Drawing.Size(56, 17)
        Me.chkIO.TabIndex = 6
        Me.chkIO.Text = "In/Out"
        Me.chkIO.UseVisualStyleBackColor = True
        '
        'btnTestScores
        '
        Me.btnTestScores.AutoSize = True
        Me.btnTestScores.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnTestScores.Checked = True
        Me.btnTestScores.Location = New System.Drawing.Point(14, 12)
        Me.btnTestScores.Name = "btnTestScores"
        Me.btnTestScores.Size = New System.Drawing.Size(88, 17)
        Me.btnTestScores.TabIndex = 5
        Me.btnTestScores.TabStop = True
        Me.btnTestScores.Text = "Test - Scores"
        Me.btnTestScores.UseVisualStyleBackColor = True
        '
        'lblTwoPresses
        '
        Me.lblTwoPresses.AutoSize = True
        Me.lblTwoPresses.ForeColor = System.Drawing.Color.Red
        Me.lblTwoPresses.Location = New System.Drawing.Point(507, 12)
        Me.lblTwoPresses.Name = "lblTwoPresses"
        Me.lblTwoPresses.Size = New System.Drawing.Size(306, 13)
        Me.lblTwoPresses.TabIndex = 4
        Me.lblTwoPresses.Text = "Enter scores with two keypad key presses - score 100 with ""0*"""
        Me.lblTwoPresses.Visible = False
        '
        'frmKeypadSetup
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(933, 551)
        Me.Controls.Add(Me.pnlTest)
        Me.Controls.Add(Me.pnlAnnounce)
        Me.Controls.Add(Me.grpIOPreset)
        Me.Controls.Add(Me.grpScorePreset)
        Me.Controls.Add(Me.grpKeyPreset)
        Me.Controls.Add(Me.grpInOut)
        Me.Controls.Add(Me.grpScores)
        Me.Controls.Add(Me.pnlOptions)
        Me.Controls.Add(Me.pnlInOut)
        Me.Controls.Add(Me.pnlScore)
        Me.Controls.Add(Me.grpKeyPadMap)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmKeypadSetup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmKeypadSetup"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.grpKeyPadMap.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlScore.ResumeLayout(False)
        Me.pnlScore.PerformLayout()
        Me.pnlInOut.ResumeLayout(False)
        Me.pnlInOut.PerformLayout()
        Me.grpScores.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpInOut.ResumeLayout(False)
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpKeyPreset.ResumeLayout(False)
        Me.grpScorePreset.ResumeLayout(False)
        Me.grpIOPreset.ResumeLayout(False)
        Me.pnlAnnounce.ResumeLayout(False)
        Me.pnlAnnounce.PerformLayout()
        Me.pnlDelay.ResumeLayout(False)
        Me.pnlDelay.PerformLayout()
        Me.pnlOptions.ResumeLayout(False)
        Me.pnlOptions.PerformLayout()
        Me.pnlTest.ResumeLayout(False)
        Me.pnlTest.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdApply As System.Windows.Forms.Button
    Friend WithEvents grpKeyPadMap As System.Windows.Forms.GroupBox
    Friend WithEvents cboKey53 As System.Windows.Forms.ComboBox
    Friend WithEvents cboKey43 As System.Windows.Forms.ComboBox
    Friend WithEvents cboKey42 As System.Windows.Forms.ComboBox
    Friend WithEvents cboKey41 As System.Windows.Forms.ComboBox
    Friend WithEvents cboKey34 As System.Windows.Forms.ComboBox
    Friend WithEvents cboKey33 As System.Windows.Forms.ComboBox
    Friend WithEvents cboKey32 As System.Windows.Forms.ComboBox
    Friend WithEvents cboKey31 As System.Windows.Forms.ComboBox
    Friend WithEvents cboKey24 As System.Windows.Forms.ComboBox
    Friend WithEvents cboKey23 As System.Windows.Forms.ComboBox
    Friend WithEvents cboKey22 As System.Windows.Forms.ComboBox
    Friend WithEvents cboKey21 As System.Windows.Forms.ComboBox
    Friend WithEvents cboKey14 As System.Windows.Forms.ComboBox
    Friend WithEvents cboKey13 As System.Windows.Forms.ComboBox
    Friend WithEvents cboKey12 As System.Windows.Forms.ComboBox
    Friend WithEvents cboKey44 As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmd1To5 As System.Windows.Forms.Button
    Friend WithEvents cmd2to5 As System.Windows.Forms.Button
    Friend WithEvents cmdMax As System.Windows.Forms.Button
    Friend WithEvents lblMaxScore As System.Windows.Forms.Label
    Friend WithEvents txtMaxScore As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents cboKey51 As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlInOut As System.Windows.Forms.Panel
    Friend WithEvents pnlScore As System.Windows.Forms.Panel
    Friend WithEvents lblSelect As System.Windows.Forms.Label
    Friend WithEvents cboJudgeOpts As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboInOut As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnAverageScores As System.Windows.Forms.RadioButton
    Friend WithEvents btnSumScores As System.Windows.Forms.RadioButton
    Friend WithEvents lnkShowAbout As System.Windows.Forms.LinkLabel
    Friend WithEvents cboKey11 As System.Windows.Forms.ComboBox
    Friend WithEvents grpScores As System.Windows.Forms.GroupBox
    Friend WithEvents cboScore11 As System.Windows.Forms.ComboBox
    Friend WithEvents cboScore51 As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents cboScore53 As System.Windows.Forms.ComboBox
    Friend WithEvents cboScore43 As System.Windows.Forms.ComboBox
    Friend WithEvents cboScore42 As System.Windows.Forms.ComboBox
    Friend WithEvents cboScore41 As System.Windows.Forms.ComboBox
    Friend WithEvents cboScore34 As System.Windows.Forms.ComboBox
    Friend WithEvents cboScore33 As System.Windows.Forms.ComboBox
    Friend WithEvents cboScore32 As System.Windows.Forms.ComboBox
    Friend WithEvents cboScore31 As System.Windows.Forms.ComboBox
    Friend WithEvents cboScore24 As System.Windows.Forms.ComboBox
    Friend WithEvents cboScore23 As System.Windows.Forms.ComboBox
    Friend WithEvents cboScore44 As System.Windows.Forms.ComboBox
    Friend WithEvents cboScore22 As System.Windows.Forms.ComboBox
    Friend WithEvents cboScore21 As System.Windows.Forms.ComboBox
    Friend WithEvents cboScore14 As System.Windows.Forms.ComboBox
    Friend WithEvents cboScore13 As System.Windows.Forms.ComboBox
    Friend WithEvents cboScore12 As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents grpInOut As System.Windows.Forms.GroupBox
    Friend WithEvents cboIO11 As System.Windows.Forms.ComboBox
    Friend WithEvents cboIO51 As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents cboIO53 As System.Windows.Forms.ComboBox
    Friend WithEvents cboIO43 As System.Windows.Forms.ComboBox
    Friend WithEvents cboIO42 As System.Windows.Forms.ComboBox
    Friend WithEvents cboIO41 As System.Windows.Forms.ComboBox
    Friend WithEvents cboIO34 As System.Windows.Forms.ComboBox
    Friend WithEvents cboIO33 As System.Windows.Forms.ComboBox
    Friend WithEvents cboIO32 As System.Windows.Forms.ComboBox
    Friend WithEvents cboIO31 As System.Windows.Forms.ComboBox
    Friend WithEvents cboIO24 As System.Windows.Forms.ComboBox
    Friend WithEvents cboIO23 As System.Windows.Forms.ComboBox
    Friend WithEvents cboIO44 As System.Windows.Forms.ComboBox
    Friend WithEvents cboIO22 As System.Windows.Forms.ComboBox
    Friend WithEvents cboIO21 As System.Windows.Forms.ComboBox
    Friend WithEvents cboIO14 As System.Windows.Forms.ComboBox
    Friend WithEvents cboIO13 As System.Windows.Forms.ComboBox
    Friend WithEvents cboIO12 As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents grpKeyPreset As System.Windows.Forms.GroupBox
    Friend WithEvents cmdKeytopsB As System.Windows.Forms.Button
    Friend WithEvents cmdKeytopsA As System.Windows.Forms.Button
    Friend WithEvents grpScorePreset As System.Windows.Forms.GroupBox
    Friend WithEvents grpIOPreset As System.Windows.Forms.GroupBox
    Friend WithEvents cmdOutIn As System.Windows.Forms.Button
    Friend WithEvents cmdKPtest As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnAnnounceM As System.Windows.Forms.RadioButton
    Friend WithEvents btnAnnounceF As System.Windows.Forms.RadioButton
    Friend WithEvents btnAnnounceNone As System.Windows.Forms.RadioButton
    Friend WithEvents cmdVoiceTest As System.Windows.Forms.Button
    Friend WithEvents pnlAnnounce As System.Windows.Forms.Panel
    Friend WithEvents chkAnonScoring As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoAdvance As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrompt As System.Windows.Forms.CheckBox
    Friend WithEvents chkZero As System.Windows.Forms.CheckBox
    Friend WithEvents pnlOptions As System.Windows.Forms.Panel
    Friend WithEvents pnlTest As System.Windows.Forms.Panel
    Friend WithEvents chkIO As System.Windows.Forms.RadioButton
    Friend WithEvents btnTestScores As System.Windows.Forms.RadioButton
    Friend WithEvents pnlDelay As Panel
    Friend WithEvents Label4 As Label
    Friend WithEvents txtAnnounceDelay As TextBox
    Friend WithEvents lblTwoPresses As Label
End Class
