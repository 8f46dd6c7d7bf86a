<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDisplayControl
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
        Me.components = New System.ComponentModel.Container()
        Me.lblEvaluationOnly = New System.Windows.Forms.Label()
        Me.lblTitleDescLit = New System.Windows.Forms.Label()
        Me.lblEntrantLiteral = New System.Windows.Forms.Label()
        Me.lblTitleDesc = New System.Windows.Forms.Label()
        Me.lblEntrant = New System.Windows.Forms.Label()
        Me.cmdEnd = New System.Windows.Forms.Button()
        Me.lblShowTitle = New System.Windows.Forms.Label()
        Me.lblClockTime = New System.Windows.Forms.Label()
        Me.lblImageSeq = New System.Windows.Forms.Label()
        Me.pnlNumberPad = New System.Windows.Forms.Panel()
        Me.lblEnd = New System.Windows.Forms.Label()
        Me.lblGoto = New System.Windows.Forms.Label()
        Me.pnlCaptions = New System.Windows.Forms.Panel()
        Me.lblEntryIDLiteral = New System.Windows.Forms.Label()
        Me.lblKeyHelp = New System.Windows.Forms.LinkLabel()
        Me.pnlControl = New System.Windows.Forms.Panel()
        Me.lblRescore = New System.Windows.Forms.Label()
        Me.lblNext = New System.Windows.Forms.Label()
        Me.lblPrevious = New System.Windows.Forms.Label()
        Me.pnlScore = New System.Windows.Forms.Panel()
        Me.lblRank = New System.Windows.Forms.Label()
        Me.txtRank = New System.Windows.Forms.TextBox()
        Me.txtScore = New System.Windows.Forms.TextBox()
        Me.lblScore = New System.Windows.Forms.Label()
        Me.lblHeldBack = New System.Windows.Forms.Label()
        Me.pnlAward = New System.Windows.Forms.Panel()
        Me.lblAwards = New System.Windows.Forms.Label()
        Me.cboAwards = New System.Windows.Forms.ComboBox()
        Me.lblEntryID = New System.Windows.Forms.Label()
        Me.lblHBC = New System.Windows.Forms.Label()
        Me.pnlComposite = New System.Windows.Forms.Panel()
        Me.cmImage = New cmImage.CMimage()
        Me.pnlClockTime = New System.Windows.Forms.Panel()
        Me.lblEstEnd = New System.Windows.Forms.Label()
        Me.pnlGenre = New System.Windows.Forms.Panel()
        Me.cboGenre = New System.Windows.Forms.ComboBox()
        Me.lblDisqualify = New System.Windows.Forms.Label()
        Me.chkPreview = New System.Windows.Forms.CheckBox()
        Me.cmiNext = New cmImage.CMimage()
        Me.lblEntNext = New System.Windows.Forms.Label()
        Me.grpNext = New System.Windows.Forms.Panel()
        Me.cmdBackground = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlCaptions.SuspendLayout()
        Me.pnlControl.SuspendLayout()
        Me.pnlScore.SuspendLayout()
        Me.pnlAward.SuspendLayout()
        CType(Me.cmImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlClockTime.SuspendLayout()
        Me.pnlGenre.SuspendLayout()
        CType(Me.cmiNext, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpNext.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblEvaluationOnly
        '
        Me.lblEvaluationOnly.Font = New System.Drawing.Font("Arial", 36.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEvaluationOnly.ForeColor = System.Drawing.Color.Red
        Me.lblEvaluationOnly.Location = New System.Drawing.Point(472, 158)
        Me.lblEvaluationOnly.Name = "lblEvaluationOnly"
        Me.lblEvaluationOnly.Size = New System.Drawing.Size(392, 55)
        Me.lblEvaluationOnly.TabIndex = 6
        Me.lblEvaluationOnly.Text = "Evaluation only"
        Me.lblEvaluationOnly.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitleDescLit
        '
        Me.lblTitleDescLit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTitleDescLit.AutoSize = True
        Me.lblTitleDescLit.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitleDescLit.ForeColor = System.Drawing.Color.FloralWhite
        Me.lblTitleDescLit.Location = New System.Drawing.Point(2, 65)
        Me.lblTitleDescLit.Name = "lblTitleDescLit"
        Me.lblTitleDescLit.Size = New System.Drawing.Size(97, 19)
        Me.lblTitleDescLit.TabIndex = 0
        Me.lblTitleDescLit.Text = "Description"
        '
        'lblEntrantLiteral
        '
        Me.lblEntrantLiteral.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblEntrantLiteral.AutoSize = True
        Me.lblEntrantLiteral.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEntrantLiteral.ForeColor = System.Drawing.Color.FloralWhite
        Me.lblEntrantLiteral.Location = New System.Drawing.Point(3, 119)
        Me.lblEntrantLiteral.Name = "lblEntrantLiteral"
        Me.lblEntrantLiteral.Size = New System.Drawing.Size(65, 19)
        Me.lblEntrantLiteral.TabIndex = 1
        Me.lblEntrantLiteral.Text = "Entrant"
        '
        'lblTitleDesc
        '
        Me.lblTitleDesc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTitleDesc.AutoSize = True
        Me.lblTitleDesc.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitleDesc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblTitleDesc.Location = New System.Drawing.Point(170, 618)
        Me.lblTitleDesc.Name = "lblTitleDesc"
        Me.lblTitleDesc.Size = New System.Drawing.Size(175, 34)
        Me.lblTitleDesc.TabIndex = 13
        Me.lblTitleDesc.Text = "Description"
        '
        'lblEntrant
        '
        Me.lblEntrant.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblEntrant.AutoSize = True
        Me.lblEntrant.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEntrant.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblEntrant.Location = New System.Drawing.Point(170, 672)
        Me.lblEntrant.Name = "lblEntrant"
        Me.lblEntrant.Size = New System.Drawing.Size(117, 34)
        Me.lblEntrant.TabIndex = 14
        Me.lblEntrant.Text = "Entrant"
        '
        'cmdEnd
        '
        Me.cmdEnd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEnd.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdEnd.Location = New System.Drawing.Point(928, 726)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.Size = New System.Drawing.Size(21, 10)
        Me.cmdEnd.TabIndex = 14
        Me.cmdEnd.Text = "End"
        Me.cmdEnd.UseVisualStyleBackColor = True
        '
        'lblShowTitle
        '
        Me.lblShowTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblShowTitle.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShowTitle.ForeColor = System.Drawing.Color.FloralWhite
        Me.lblShowTitle.Location = New System.Drawing.Point(0, 723)
        Me.lblShowTitle.Name = "lblShowTitle"
        Me.lblShowTitle.Size = New System.Drawing.Size(1025, 24)
        Me.lblShowTitle.TabIndex = 16
        Me.lblShowTitle.Text = "Press the spacebar to display the title line on the primary screen"
        Me.lblShowTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblClockTime
        '
        Me.lblClockTime.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClockTime.ForeColor = System.Drawing.Color.FloralWhite
        Me.lblClockTime.Location = New System.Drawing.Point(3, 0)
        Me.lblClockTime.Name = "lblClockTime"
        Me.lblClockTime.Size = New System.Drawing.Size(120, 43)
        Me.lblClockTime.TabIndex = 4
        Me.lblClockTime.Text = "20:30"
        Me.lblClockTime.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblImageSeq
        '
        Me.lblImageSeq.AutoSize = True
        Me.lblImageSeq.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblImageSeq.ForeColor = System.Drawing.Color.FloralWhite
        Me.lblImageSeq.Location = New System.Drawing.Point(12, 70)
        Me.lblImageSeq.Name = "lblImageSeq"
        Me.lblImageSeq.Size = New System.Drawing.Size(182, 24)
        Me.lblImageSeq.TabIndex = 5
        Me.lblImageSeq.Text = "Press Esc to end"
        Me.lblImageSeq.Visible = False
        '
        'pnlNumberPad
        '
        Me.pnlNumberPad.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlNumberPad.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlNumberPad.ForeColor = System.Drawing.Color.LightGray
        Me.pnlNumberPad.Location = New System.Drawing.Point(809, 22)
        Me.pnlNumberPad.Name = "pnlNumberPad"
        Me.pnlNumberPad.Size = New System.Drawing.Size(190, 271)
        Me.pnlNumberPad.TabIndex = 1
        Me.pnlNumberPad.Visible = False
        '
        'lblEnd
        '
        Me.lblEnd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEnd.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblEnd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblEnd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblEnd.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnd.ForeColor = System.Drawing.Color.FloralWhite
        Me.lblEnd.Location = New System.Drawing.Point(912, 720)
        Me.lblEnd.Name = "lblEnd"
        Me.lblEnd.Size = New System.Drawing.Size(75, 23)
        Me.lblEnd.TabIndex = 3
        Me.lblEnd.Text = "End"
        Me.lblEnd.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGoto
        '
        Me.lblGoto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblGoto.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblGoto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGoto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblGoto.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGoto.ForeColor = System.Drawing.Color.FloralWhite
        Me.lblGoto.Location = New System.Drawing.Point(35, 725)
        Me.lblGoto.Name = "lblGoto"
        Me.lblGoto.Size = New System.Drawing.Size(75, 23)
        Me.lblGoto.TabIndex = 2
        Me.lblGoto.Text = "Go to..."
        Me.lblGoto.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlCaptions
        '
        Me.pnlCaptions.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlCaptions.Controls.Add(Me.lblEntryIDLiteral)
        Me.pnlCaptions.Controls.Add(Me.lblTitleDescLit)
        Me.pnlCaptions.Controls.Add(Me.lblEntrantLiteral)
        Me.pnlCaptions.Location = New System.Drawing.Point(35, 565)
        Me.pnlCaptions.Name = "pnlCaptions"
        Me.pnlCaptions.Size = New System.Drawing.Size(126, 141)
        Me.pnlCaptions.TabIndex = 7
        '
        'lblEntryIDLiteral
        '
        Me.lblEntryIDLiteral.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblEntryIDLiteral.AutoSize = True
        Me.lblEntryIDLiteral.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEntryIDLiteral.ForeColor = System.Drawing.Color.FloralWhite
        Me.lblEntryIDLiteral.Location = New System.Drawing.Point(2, 18)
        Me.lblEntryIDLiteral.Name = "lblEntryIDLiteral"
        Me.lblEntryIDLiteral.Size = New System.Drawing.Size(70, 19)
        Me.lblEntryIDLiteral.TabIndex = 2
        Me.lblEntryIDLiteral.Text = "Entry ID"
        '
        'lblKeyHelp
        '
        Me.lblKeyHelp.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblKeyHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblKeyHelp.AutoSize = True
        Me.lblKeyHelp.ForeColor = System.Drawing.Color.FloralWhite
        Me.lblKeyHelp.LinkColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblKeyHelp.Location = New System.Drawing.Point(116, 730)
        Me.lblKeyHelp.Name = "lblKeyHelp"
        Me.lblKeyHelp.Size = New System.Drawing.Size(60, 13)
        Me.lblKeyHelp.TabIndex = 3
        Me.lblKeyHelp.TabStop = True
        Me.lblKeyHelp.Text = "About keys"
        '
        'pnlControl
        '
        Me.pnlControl.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.pnlControl.Controls.Add(Me.lblRescore)
        Me.pnlControl.Controls.Add(Me.lblNext)
        Me.pnlControl.Controls.Add(Me.lblPrevious)
        Me.pnlControl.Location = New System.Drawing.Point(373, 501)
        Me.pnlControl.Name = "pnlControl"
        Me.pnlControl.Size = New System.Drawing.Size(255, 42)
        Me.pnlControl.TabIndex = 0
        '
        'lblRescore
        '
        Me.lblRescore.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lblRescore.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblRescore.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRescore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblRescore.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRescore.ForeColor = System.Drawing.Color.FloralWhite
        Me.lblRescore.Location = New System.Drawing.Point(89, 16)
        Me.lblRescore.Name = "lblRescore"
        Me.lblRescore.Size = New System.Drawing.Size(75, 23)
        Me.lblRescore.TabIndex = 7
        Me.lblRescore.Text = "Re-score"
        Me.lblRescore.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblRescore.Visible = False
        '
        'lblNext
        '
        Me.lblNext.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lblNext.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblNext.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblNext.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNext.ForeColor = System.Drawing.Color.FloralWhite
        Me.lblNext.Location = New System.Drawing.Point(175, 16)
        Me.lblNext.Name = "lblNext"
        Me.lblNext.Size = New System.Drawing.Size(75, 23)
        Me.lblNext.TabIndex = 6
        Me.lblNext.Text = "Next"
        Me.lblNext.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPrevious
        '
        Me.lblPrevious.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lblPrevious.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblPrevious.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPrevious.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblPrevious.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrevious.ForeColor = System.Drawing.Color.FloralWhite
        Me.lblPrevious.Location = New System.Drawing.Point(4, 16)
        Me.lblPrevious.Name = "lblPrevious"
        Me.lblPrevious.Size = New System.Drawing.Size(75, 23)
        Me.lblPrevious.TabIndex = 5
        Me.lblPrevious.Text = "Previous"
        Me.lblPrevious.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlScore
        '
        Me.pnlScore.Controls.Add(Me.lblRank)
        Me.pnlScore.Controls.Add(Me.txtRank)
        Me.pnlScore.Controls.Add(Me.txtScore)
        Me.pnlScore.Controls.Add(Me.lblScore)
        Me.pnlScore.Location = New System.Drawing.Point(319, 247)
        Me.pnlScore.Name = "pnlScore"
        Me.pnlScore.Size = New System.Drawing.Size(155, 68)
        Me.pnlScore.TabIndex = 18
        '
        'lblRank
        '
        Me.lblRank.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRank.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.lblRank.Location = New System.Drawing.Point(0, 0)
        Me.lblRank.Name = "lblRank"
        Me.lblRank.Size = New System.Drawing.Size(66, 21)
        Me.lblRank.TabIndex = 0
        Me.lblRank.Text = "Rank"
        Me.lblRank.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtRank
        '
        Me.txtRank.BackColor = System.Drawing.Color.Black
        Me.txtRank.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRank.ForeColor = System.Drawing.Color.FloralWhite
        Me.txtRank.Location = New System.Drawing.Point(0, 23)
        Me.txtRank.Margin = New System.Windows.Forms.Padding(5)
        Me.txtRank.Name = "txtRank"
        Me.txtRank.Size = New System.Drawing.Size(65, 41)
        Me.txtRank.TabIndex = 2
        Me.txtRank.Text = "999"
        Me.txtRank.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtScore
        '
        Me.txtScore.BackColor = System.Drawing.Color.Black
        Me.txtScore.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtScore.ForeColor = System.Drawing.Color.FloralWhite
        Me.txtScore.Location = New System.Drawing.Point(87, 23)
        Me.txtScore.Margin = New System.Windows.Forms.Padding(5)
        Me.txtScore.Name = "txtScore"
        Me.txtScore.Size = New System.Drawing.Size(66, 41)
        Me.txtScore.TabIndex = 3
        Me.txtScore.Text = "999"
        Me.txtScore.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblScore
        '
        Me.lblScore.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScore.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.lblScore.Location = New System.Drawing.Point(87, 0)
        Me.lblScore.Name = "lblScore"
        Me.lblScore.Size = New System.Drawing.Size(66, 21)
        Me.lblScore.TabIndex = 1
        Me.lblScore.Text = "Score"
        Me.lblScore.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHeldBack
        '
        Me.lblHeldBack.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lblHeldBack.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHeldBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeldBack.ForeColor = System.Drawing.Color.Lime
        Me.lblHeldBack.Location = New System.Drawing.Point(258, 449)
        Me.lblHeldBack.Name = "lblHeldBack"
        Me.lblHeldBack.Size = New System.Drawing.Size(87, 70)
        Me.lblHeldBack.TabIndex = 4
        Me.lblHeldBack.Text = "Hold" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Back"
        Me.lblHeldBack.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblHeldBack.Visible = False
        '
        'pnlAward
        '
        Me.pnlAward.BackColor = System.Drawing.Color.Black
        Me.pnlAward.Controls.Add(Me.lblAwards)
        Me.pnlAward.Controls.Add(Me.cboAwards)
        Me.pnlAward.Location = New System.Drawing.Point(538, 301)
        Me.pnlAward.Name = "pnlAward"
        Me.pnlAward.Size = New System.Drawing.Size(300, 39)
        Me.pnlAward.TabIndex = 17
        '
        'lblAwards
        '
        Me.lblAwards.AutoSize = True
        Me.lblAwards.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblAwards.ForeColor = System.Drawing.Color.FloralWhite
        Me.lblAwards.Location = New System.Drawing.Point(3, 11)
        Me.lblAwards.Name = "lblAwards"
        Me.lblAwards.Size = New System.Drawing.Size(58, 19)
        Me.lblAwards.TabIndex = 2
        Me.lblAwards.Text = "Award"
        '
        'cboAwards
        '
        Me.cboAwards.BackColor = System.Drawing.Color.Black
        Me.cboAwards.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAwards.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.cboAwards.ForeColor = System.Drawing.Color.White
        Me.cboAwards.FormattingEnabled = True
        Me.cboAwards.Items.AddRange(New Object() {"", "First", "Second", "Third", "Highly commended", "Commended"})
        Me.cboAwards.Location = New System.Drawing.Point(64, 8)
        Me.cboAwards.Name = "cboAwards"
        Me.cboAwards.Size = New System.Drawing.Size(233, 26)
        Me.cboAwards.TabIndex = 3
        '
        'lblEntryID
        '
        Me.lblEntryID.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblEntryID.AutoSize = True
        Me.lblEntryID.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEntryID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblEntryID.Location = New System.Drawing.Point(170, 571)
        Me.lblEntryID.Name = "lblEntryID"
        Me.lblEntryID.Size = New System.Drawing.Size(44, 34)
        Me.lblEntryID.TabIndex = 18
        Me.lblEntryID.Text = "ID"
        '
        'lblHBC
        '
        Me.lblHBC.AutoSize = True
        Me.lblHBC.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHBC.ForeColor = System.Drawing.Color.FloralWhite
        Me.lblHBC.Location = New System.Drawing.Point(7, 112)
        Me.lblHBC.Name = "lblHBC"
        Me.lblHBC.Size = New System.Drawing.Size(54, 24)
        Me.lblHBC.TabIndex = 21
        Me.lblHBC.Text = "HBC"
        '
        'pnlComposite
        '
        Me.pnlComposite.BackColor = System.Drawing.Color.Black
        Me.pnlComposite.Location = New System.Drawing.Point(611, 370)
        Me.pnlComposite.Name = "pnlComposite"
        Me.pnlComposite.Size = New System.Drawing.Size(204, 148)
        Me.pnlComposite.TabIndex = 22
        '
        'cmImage
        '
        Me.cmImage.AllowDrop = True
        Me.cmImage.FilePathTextBox = Nothing
        Me.cmImage.Location = New System.Drawing.Point(286, 22)
        Me.cmImage.Name = "cmImage"
        Me.cmImage.Size = New System.Drawing.Size(246, 200)
        Me.cmImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.cmImage.TabIndex = 19
        Me.cmImage.TabStop = False
        '
        'pnlClockTime
        '
        Me.pnlClockTime.BackColor = System.Drawing.Color.Black
        Me.pnlClockTime.Controls.Add(Me.lblEstEnd)
        Me.pnlClockTime.Controls.Add(Me.lblClockTime)
        Me.pnlClockTime.Location = New System.Drawing.Point(3, 2)
        Me.pnlClockTime.Name = "pnlClockTime"
        Me.pnlClockTime.Size = New System.Drawing.Size(123, 68)
        Me.pnlClockTime.TabIndex = 23
        '
        'lblEstEnd
        '
        Me.lblEstEnd.Font = New System.Drawing.Font("Arial", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEstEnd.ForeColor = System.Drawing.Color.Gainsboro
        Me.lblEstEnd.Location = New System.Drawing.Point(1, 43)
        Me.lblEstEnd.Name = "lblEstEnd"
        Me.lblEstEnd.Size = New System.Drawing.Size(120, 25)
        Me.lblEstEnd.TabIndex = 5
        Me.lblEstEnd.Text = "end ~ 20:30"
        Me.lblEstEnd.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblEstEnd.Visible = False
        '
        'pnlGenre
        '
        Me.pnlGenre.Controls.Add(Me.cboGenre)
        Me.pnlGenre.Location = New System.Drawing.Point(602, 520)
        Me.pnlGenre.Name = "pnlGenre"
        Me.pnlGenre.Size = New System.Drawing.Size(249, 39)
        Me.pnlGenre.TabIndex = 24
        '
        'cboGenre
        '
        Me.cboGenre.BackColor = System.Drawing.Color.Black
        Me.cboGenre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGenre.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboGenre.ForeColor = System.Drawing.Color.White
        Me.cboGenre.FormattingEnabled = True
        Me.cboGenre.Location = New System.Drawing.Point(9, 4)
        Me.cboGenre.Name = "cboGenre"
        Me.cboGenre.Size = New System.Drawing.Size(233, 26)
        Me.cboGenre.TabIndex = 0
        '
        'lblDisqualify
        '
        Me.lblDisqualify.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblDisqualify.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDisqualify.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblDisqualify.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisqualify.ForeColor = System.Drawing.Color.FloralWhite
        Me.lblDisqualify.Location = New System.Drawing.Point(861, 312)
        Me.lblDisqualify.Name = "lblDisqualify"
        Me.lblDisqualify.Size = New System.Drawing.Size(85, 23)
        Me.lblDisqualify.TabIndex = 25
        Me.lblDisqualify.Text = "Disqualify"
        Me.lblDisqualify.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkPreview
        '
        Me.chkPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkPreview.AutoSize = True
        Me.chkPreview.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPreview.ForeColor = System.Drawing.Color.White
        Me.chkPreview.Location = New System.Drawing.Point(182, 729)
        Me.chkPreview.Name = "chkPreview"
        Me.chkPreview.Size = New System.Drawing.Size(64, 17)
        Me.chkPreview.TabIndex = 26
        Me.chkPreview.Text = "Preview"
        Me.chkPreview.UseVisualStyleBackColor = True
        '
        'cmiNext
        '
        Me.cmiNext.AllowDrop = True
        Me.cmiNext.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmiNext.FilePathTextBox = Nothing
        Me.cmiNext.Location = New System.Drawing.Point(4, 5)
        Me.cmiNext.Name = "cmiNext"
        Me.cmiNext.Size = New System.Drawing.Size(193, 198)
        Me.cmiNext.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.cmiNext.TabIndex = 20
        Me.cmiNext.TabStop = False
        '
        'lblEntNext
        '
        Me.lblEntNext.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEntNext.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEntNext.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblEntNext.Location = New System.Drawing.Point(1, 206)
        Me.lblEntNext.Name = "lblEntNext"
        Me.lblEntNext.Size = New System.Drawing.Size(196, 21)
        Me.lblEntNext.TabIndex = 21
        Me.lblEntNext.Text = "entrant"
        Me.lblEntNext.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpNext
        '
        Me.grpNext.Controls.Add(Me.lblEntNext)
        Me.grpNext.Controls.Add(Me.cmiNext)
        Me.grpNext.Location = New System.Drawing.Point(74, 133)
        Me.grpNext.Name = "grpNext"
        Me.grpNext.Size = New System.Drawing.Size(200, 236)
        Me.grpNext.TabIndex = 28
        '
        'cmdBackground
        '
        Me.cmdBackground.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdBackground.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdBackground.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBackground.ForeColor = System.Drawing.Color.FloralWhite
        Me.cmdBackground.Location = New System.Drawing.Point(258, 725)
        Me.cmdBackground.Name = "cmdBackground"
        Me.cmdBackground.Size = New System.Drawing.Size(75, 23)
        Me.cmdBackground.TabIndex = 29
        Me.cmdBackground.Text = "Background"
        Me.cmdBackground.UseVisualStyleBackColor = False
        '
        'frmDisplayControl
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.Black
        Me.CancelButton = Me.cmdEnd
        Me.ClientSize = New System.Drawing.Size(1024, 768)
        Me.Controls.Add(Me.cmdBackground)
        Me.Controls.Add(Me.grpNext)
        Me.Controls.Add(Me.chkPreview)
        Me.Controls.Add(Me.lblDisqualify)
        Me.Controls.Add(Me.pnlGenre)
        Me.Controls.Add(Me.pnlClockTime)
        Me.Controls.Add(Me.lblEvaluationOnly)
        Me.Controls.Add(Me.lblHBC)
        Me.Controls.Add(Me.pnlScore)
        Me.Controls.Add(Me.cmImage)
        Me.Controls.Add(Me.lblEntryID)
        Me.Controls.Add(Me.lblHeldBack)
        Me.Controls.Add(Me.pnlControl)
        Me.Controls.Add(Me.lblKeyHelp)
        Me.Controls.Add(Me.pnlAward)
        Me.Controls.Add(Me.pnlCaptions)
        Me.Controls.Add(Me.lblGoto)
        Me.Controls.Add(Me.lblEnd)
        Me.Controls.Add(Me.pnlNumberPad)
        Me.Controls.Add(Me.lblImageSeq)
        Me.Controls.Add(Me.cmdEnd)
        Me.Controls.Add(Me.lblShowTitle)
        Me.Controls.Add(Me.lblEntrant)
        Me.Controls.Add(Me.lblTitleDesc)
        Me.Controls.Add(Me.pnlComposite)
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmDisplayControl"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmDisplayControl"
        Me.pnlCaptions.ResumeLayout(False)
        Me.pnlCaptions.PerformLayout()
        Me.pnlControl.ResumeLayout(False)
        Me.pnlScore.ResumeLayout(False)
        Me.pnlScore.PerformLayout()
        Me.pnlAward.ResumeLayout(False)
        Me.pnlAward.PerformLayout()
        CType(Me.cmImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlClockTime.ResumeLayout(False)
        Me.pnlGenre.ResumeLayout(False)
        CType(Me.cmiNext, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpNext.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblEvaluationOnly As System.Windows.Forms.Label
    Friend WithEvents lblTitleDescLit As System.Windows.Forms.Label
    Friend WithEvents lblEntrantLiteral As System.Windows.Forms.Label
    Friend WithEvents lblTitleDesc As System.Windows.Forms.Label
    Friend WithEvents lblEntrant As System.Windows.Forms.Label
    Friend WithEvents cmdEnd As System.Windows.Forms.Button
    Friend WithEvents lblShowTitle As System.Windows.Forms.Label
    Friend WithEvents lblClockTime As System.Windows.Forms.Label
    Friend WithEvents lblImageSeq As System.Windows.Forms.Label
    Friend WithEvents pnlNumberPad As System.Windows.Forms.Panel
    Friend WithEvents lblEnd As System.Windows.Forms.Label
    Friend WithEvents lblGoto As System.Windows.Forms.Label
    Friend WithEvents pnlCaptions As System.Windows.Forms.Panel
    Friend WithEvents lblKeyHelp As System.Windows.Forms.LinkLabel
    Friend WithEvents pnlControl As System.Windows.Forms.Panel
    Friend WithEvents lblHeldBack As System.Windows.Forms.Label
    Friend WithEvents lblNext As System.Windows.Forms.Label
    Friend WithEvents lblPrevious As System.Windows.Forms.Label
    Friend WithEvents txtScore As System.Windows.Forms.TextBox
    Friend WithEvents lblScore As System.Windows.Forms.Label
    Friend WithEvents txtRank As System.Windows.Forms.TextBox
    Friend WithEvents lblRank As System.Windows.Forms.Label
    Friend WithEvents pnlAward As System.Windows.Forms.Panel
    Friend WithEvents pnlScore As System.Windows.Forms.Panel
    Friend WithEvents lblAwards As System.Windows.Forms.Label
    Friend WithEvents cboAwards As System.Windows.Forms.ComboBox
    Friend WithEvents lblEntryIDLiteral As System.Windows.Forms.Label
    Friend WithEvents lblEntryID As System.Windows.Forms.Label
    Friend WithEvents cmImage As cmImage.CMimage
    Friend WithEvents lblHBC As System.Windows.Forms.Label
    Friend WithEvents lblRescore As System.Windows.Forms.Label
    Friend WithEvents pnlComposite As System.Windows.Forms.Panel
    Friend WithEvents pnlClockTime As System.Windows.Forms.Panel
    Friend WithEvents lblEstEnd As System.Windows.Forms.Label
    Friend WithEvents pnlGenre As System.Windows.Forms.Panel
    Friend WithEvents cboGenre As System.Windows.Forms.ComboBox
    Friend WithEvents lblDisqualify As System.Windows.Forms.Label
    Friend WithEvents chkPreview As System.Windows.Forms.CheckBox
    Friend WithEvents lblEntNext As System.Windows.Forms.Label
    Friend WithEvents cmiNext As cmImage.CMimage
    Friend WithEvents grpNext As System.Windows.Forms.Panel
    Friend WithEvents cmdBackground As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
End Class
