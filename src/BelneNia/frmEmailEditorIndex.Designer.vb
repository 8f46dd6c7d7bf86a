<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEmailEditorIndex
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
        wbInfo = New System.Windows.Forms.WebBrowser()
        grpElements1 = New GroupBox()
        chkCertificate = New CheckBox()
        cmdCertificate = New Button()
        lnkCertificate = New LinkLabel()
        chkMissingPrints = New CheckBox()
        cmdMissingPrints = New Button()
        lnlMissingPrints = New LinkLabel()
        chkAwardWinners = New CheckBox()
        cmdAwardWinners = New Button()
        lnkAwardWinners = New LinkLabel()
        chkWithdrawnMissing = New CheckBox()
        cmdWithdrawnMissing = New Button()
        lnkWithdrawnMissing = New LinkLabel()
        chkWithdawnFee = New CheckBox()
        cmdWithdrawnFee = New Button()
        lnkWithdrawnFee = New LinkLabel()
        chkResults_NoAcceptance = New CheckBox()
        cmdResults_NoAcceptance = New Button()
        lnkResults_NoAcceptance = New LinkLabel()
        chkResults_NonAwards = New CheckBox()
        chkResults_Awards = New CheckBox()
        chkResults_All = New CheckBox()
        chkUnreadable = New CheckBox()
        chkMissingImages = New CheckBox()
        chkUnderPayment = New CheckBox()
        chkNoPayment = New CheckBox()
        chkAcknowledgement = New CheckBox()
        chkReminder = New CheckBox()
        Label2 = New Label()
        Label1 = New Label()
        chkInvitation = New CheckBox()
        cmdUnderPayment = New Button()
        lnkUnderpayment = New LinkLabel()
        cmdResults_NonAwards = New Button()
        cmdResults_Awards = New Button()
        cmdResults_All = New Button()
        cmdUnreadable = New Button()
        cmdMissingImages = New Button()
        cmdNoPayment = New Button()
        cmdAcknowledgement = New Button()
        lnkUnreadable = New LinkLabel()
        lnkMissingImages = New LinkLabel()
        lnkNoPayment = New LinkLabel()
        lnkResults_NonAwards = New LinkLabel()
        lnkResults_Awards = New LinkLabel()
        lnkResults_All = New LinkLabel()
        lnkAcknowledgement = New LinkLabel()
        lnkReminder = New LinkLabel()
        lnkInvitation = New LinkLabel()
        cmdReminder = New Button()
        cmdInvitation = New Button()
        grpElements2 = New GroupBox()
        Label5 = New Label()
        Label6 = New Label()
        chkFooter = New CheckBox()
        chkSignature = New CheckBox()
        chkSignoff = New CheckBox()
        cmdFooter = New Button()
        lnkFooter = New LinkLabel()
        cmdSignature = New Button()
        cmdSignoff = New Button()
        lnkSignOff = New LinkLabel()
        lnkSignature = New LinkLabel()
        chkLogo = New CheckBox()
        Label3 = New Label()
        Label4 = New Label()
        cmdLogo = New Button()
        lnkLogo = New LinkLabel()
        cmdReturn = New Button()
        grpLogo = New GroupBox()
        picLogo = New PictureBox()
        grpSignature = New GroupBox()
        picSignature = New PictureBox()
        cmdReset = New Button()
        grpLetters = New GroupBox()
        chkHeaded = New CheckBox()
        pnlLogo = New Panel()
        grpElements1.SuspendLayout()
        grpElements2.SuspendLayout()
        grpLogo.SuspendLayout()
        CType(picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        grpSignature.SuspendLayout()
        CType(picSignature, System.ComponentModel.ISupportInitialize).BeginInit()
        grpLetters.SuspendLayout()
        pnlLogo.SuspendLayout()
        SuspendLayout()
        ' 
        ' wbInfo
        ' 
        wbInfo.Location = New System.Drawing.Point(13, 13)
        wbInfo.MinimumSize = New System.Drawing.Size(20, 20)
        wbInfo.Name = "wbInfo"
        wbInfo.Size = New System.Drawing.Size(893, 138)
        wbInfo.TabIndex = 2
        ' 
        ' grpElements1
        ' 
        grpElements1.Controls.Add(chkCertificate)
        grpElements1.Controls.Add(cmdCertificate)
        grpElements1.Controls.Add(lnkCertificate)
        grpElements1.Controls.Add(chkMissingPrints)
        grpElements1.Controls.Add(cmdMissingPrints)
        grpElements1.Controls.Add(lnlMissingPrints)
        grpElements1.Controls.Add(chkAwardWinners)
        grpElements1.Controls.Add(cmdAwardWinners)
        grpElements1.Controls.Add(lnkAwardWinners)
        grpElements1.Controls.Add(chkWithdrawnMissing)
        grpElements1.Controls.Add(cmdWithdrawnMissing)
        grpElements1.Controls.Add(lnkWithdrawnMissing)
        grpElements1.Controls.Add(chkWithdawnFee)
        grpElements1.Controls.Add(cmdWithdrawnFee)
        grpElements1.Controls.Add(lnkWithdrawnFee)
        grpElements1.Controls.Add(chkResults_NoAcceptance)
        grpElements1.Controls.Add(cmdResults_NoAcceptance)
        grpElements1.Controls.Add(lnkResults_NoAcceptance)
        grpElements1.Controls.Add(chkResults_NonAwards)
        grpElements1.Controls.Add(chkResults_Awards)
        grpElements1.Controls.Add(chkResults_All)
        grpElements1.Controls.Add(chkUnreadable)
        grpElements1.Controls.Add(chkMissingImages)
        grpElements1.Controls.Add(chkUnderPayment)
        grpElements1.Controls.Add(chkNoPayment)
        grpElements1.Controls.Add(chkAcknowledgement)
        grpElements1.Controls.Add(chkReminder)
        grpElements1.Controls.Add(Label2)
        grpElements1.Controls.Add(Label1)
        grpElements1.Controls.Add(chkInvitation)
        grpElements1.Controls.Add(cmdUnderPayment)
        grpElements1.Controls.Add(lnkUnderpayment)
        grpElements1.Controls.Add(cmdResults_NonAwards)
        grpElements1.Controls.Add(cmdResults_Awards)
        grpElements1.Controls.Add(cmdResults_All)
        grpElements1.Controls.Add(cmdUnreadable)
        grpElements1.Controls.Add(cmdMissingImages)
        grpElements1.Controls.Add(cmdNoPayment)
        grpElements1.Controls.Add(cmdAcknowledgement)
        grpElements1.Controls.Add(lnkUnreadable)
        grpElements1.Controls.Add(lnkMissingImages)
        grpElements1.Controls.Add(lnkNoPayment)
        grpElements1.Controls.Add(lnkResults_NonAwards)
        grpElements1.Controls.Add(lnkResults_Awards)
        grpElements1.Controls.Add(lnkResults_All)
        grpElements1.Controls.Add(lnkAcknowledgement)
        grpElements1.Controls.Add(lnkReminder)
        grpElements1.Controls.Add(lnkInvitation)
        grpElements1.Controls.Add(cmdReminder)
        grpElements1.Controls.Add(cmdInvitation)
        grpElements1.Location = New System.Drawing.Point(13, 168)
        grpElements1.Name = "grpElements1"
        grpElements1.Size = New System.Drawing.Size(268, 546)
        grpElements1.TabIndex = 1
        grpElements1.TabStop = False
        ' 
        ' chkCertificate
        ' 
        chkCertificate.AutoSize = True
        chkCertificate.Location = New System.Drawing.Point(180, 525)
        chkCertificate.Name = "chkCertificate"
        chkCertificate.Size = New System.Drawing.Size(15, 14)
        chkCertificate.TabIndex = 48
        chkCertificate.UseVisualStyleBackColor = True
        ' 
        ' cmdCertificate
        ' 
        cmdCertificate.Location = New System.Drawing.Point(218, 520)
        cmdCertificate.Name = "cmdCertificate"
        cmdCertificate.Size = New System.Drawing.Size(23, 23)
        cmdCertificate.TabIndex = 49
        cmdCertificate.UseVisualStyleBackColor = True
        ' 
        ' lnkCertificate
        ' 
        lnkCertificate.AutoSize = True
        lnkCertificate.Location = New System.Drawing.Point(20, 525)
        lnkCertificate.Name = "lnkCertificate"
        lnkCertificate.Size = New System.Drawing.Size(59, 13)
        lnkCertificate.TabIndex = 47
        lnkCertificate.TabStop = True
        lnkCertificate.Text = "Certificates"
        ' 
        ' chkMissingPrints
        ' 
        chkMissingPrints.AutoSize = True
        chkMissingPrints.Location = New System.Drawing.Point(180, 237)
        chkMissingPrints.Name = "chkMissingPrints"
        chkMissingPrints.Size = New System.Drawing.Size(15, 14)
        chkMissingPrints.TabIndex = 21
        chkMissingPrints.UseVisualStyleBackColor = True
        ' 
        ' cmdMissingPrints
        ' 
        cmdMissingPrints.Location = New System.Drawing.Point(218, 232)
        cmdMissingPrints.Name = "cmdMissingPrints"
        cmdMissingPrints.Size = New System.Drawing.Size(23, 23)
        cmdMissingPrints.TabIndex = 22
        cmdMissingPrints.UseVisualStyleBackColor = True
        ' 
        ' lnlMissingPrints
        ' 
        lnlMissingPrints.AutoSize = True
        lnlMissingPrints.Location = New System.Drawing.Point(20, 237)
        lnlMissingPrints.Name = "lnlMissingPrints"
        lnlMissingPrints.Size = New System.Drawing.Size(70, 13)
        lnlMissingPrints.TabIndex = 20
        lnlMissingPrints.TabStop = True
        lnlMissingPrints.Text = "Missing prints"
        ' 
        ' chkAwardWinners
        ' 
        chkAwardWinners.AutoSize = True
        chkAwardWinners.Location = New System.Drawing.Point(180, 493)
        chkAwardWinners.Name = "chkAwardWinners"
        chkAwardWinners.Size = New System.Drawing.Size(15, 14)
        chkAwardWinners.TabIndex = 45
        chkAwardWinners.UseVisualStyleBackColor = True
        ' 
        ' cmdAwardWinners
        ' 
        cmdAwardWinners.Location = New System.Drawing.Point(218, 488)
        cmdAwardWinners.Name = "cmdAwardWinners"
        cmdAwardWinners.Size = New System.Drawing.Size(23, 23)
        cmdAwardWinners.TabIndex = 46
        cmdAwardWinners.UseVisualStyleBackColor = True
        ' 
        ' lnkAwardWinners
        ' 
        lnkAwardWinners.AutoSize = True
        lnkAwardWinners.Location = New System.Drawing.Point(20, 493)
        lnkAwardWinners.Name = "lnkAwardWinners"
        lnkAwardWinners.Size = New System.Drawing.Size(76, 13)
        lnkAwardWinners.TabIndex = 44
        lnkAwardWinners.TabStop = True
        lnkAwardWinners.Text = "Award winners"
        ' 
        ' chkWithdrawnMissing
        ' 
        chkWithdrawnMissing.AutoSize = True
        chkWithdrawnMissing.Location = New System.Drawing.Point(180, 333)
        chkWithdrawnMissing.Name = "chkWithdrawnMissing"
        chkWithdrawnMissing.Size = New System.Drawing.Size(15, 14)
        chkWithdrawnMissing.TabIndex = 30
        chkWithdrawnMissing.UseVisualStyleBackColor = True
        ' 
        ' cmdWithdrawnMissing
        ' 
        cmdWithdrawnMissing.Location = New System.Drawing.Point(218, 328)
        cmdWithdrawnMissing.Name = "cmdWithdrawnMissing"
        cmdWithdrawnMissing.Size = New System.Drawing.Size(23, 23)
        cmdWithdrawnMissing.TabIndex = 31
        cmdWithdrawnMissing.UseVisualStyleBackColor = True
        ' 
        ' lnkWithdrawnMissing
        ' 
        lnkWithdrawnMissing.AutoSize = True
        lnkWithdrawnMissing.Location = New System.Drawing.Point(20, 333)
        lnkWithdrawnMissing.Name = "lnkWithdrawnMissing"
        lnkWithdrawnMissing.Size = New System.Drawing.Size(101, 13)
        lnkWithdrawnMissing.TabIndex = 29
        lnkWithdrawnMissing.TabStop = True
        lnkWithdrawnMissing.Text = "Withdrawn - missing"
        ' 
        ' chkWithdawnFee
        ' 
        chkWithdawnFee.AutoSize = True
        chkWithdawnFee.Location = New System.Drawing.Point(180, 301)
        chkWithdawnFee.Name = "chkWithdawnFee"
        chkWithdawnFee.Size = New System.Drawing.Size(15, 14)
        chkWithdawnFee.TabIndex = 27
        chkWithdawnFee.UseVisualStyleBackColor = True
        ' 
        ' cmdWithdrawnFee
        ' 
        cmdWithdrawnFee.Location = New System.Drawing.Point(218, 296)
        cmdWithdrawnFee.Name = "cmdWithdrawnFee"
        cmdWithdrawnFee.Size = New System.Drawing.Size(23, 23)
        cmdWithdrawnFee.TabIndex = 28
        cmdWithdrawnFee.UseVisualStyleBackColor = True
        ' 
        ' lnkWithdrawnFee
        ' 
        lnkWithdrawnFee.AutoSize = True
        lnkWithdrawnFee.Location = New System.Drawing.Point(20, 301)
        lnkWithdrawnFee.Name = "lnkWithdrawnFee"
        lnkWithdrawnFee.Size = New System.Drawing.Size(82, 13)
        lnkWithdrawnFee.TabIndex = 26
        lnkWithdrawnFee.TabStop = True
        lnkWithdrawnFee.Text = "Withdrawn - fee"
        ' 
        ' chkResults_NoAcceptance
        ' 
        chkResults_NoAcceptance.AutoSize = True
        chkResults_NoAcceptance.Location = New System.Drawing.Point(180, 461)
        chkResults_NoAcceptance.Name = "chkResults_NoAcceptance"
        chkResults_NoAcceptance.Size = New System.Drawing.Size(15, 14)
        chkResults_NoAcceptance.TabIndex = 42
        chkResults_NoAcceptance.UseVisualStyleBackColor = True
        ' 
        ' cmdResults_NoAcceptance
        ' 
        cmdResults_NoAcceptance.Location = New System.Drawing.Point(218, 456)
        cmdResults_NoAcceptance.Name = "cmdResults_NoAcceptance"
        cmdResults_NoAcceptance.Size = New System.Drawing.Size(23, 23)
        cmdResults_NoAcceptance.TabIndex = 43
        cmdResults_NoAcceptance.UseVisualStyleBackColor = True
        ' 
        ' lnkResults_NoAcceptance
        ' 
        lnkResults_NoAcceptance.AutoSize = True
        lnkResults_NoAcceptance.Location = New System.Drawing.Point(20, 461)
        lnkResults_NoAcceptance.Name = "lnkResults_NoAcceptance"
        lnkResults_NoAcceptance.Size = New System.Drawing.Size(123, 13)
        lnkResults_NoAcceptance.TabIndex = 41
        lnkResults_NoAcceptance.TabStop = True
        lnkResults_NoAcceptance.Text = "Results - no acceptance"
        ' 
        ' chkResults_NonAwards
        ' 
        chkResults_NonAwards.AutoSize = True
        chkResults_NonAwards.Location = New System.Drawing.Point(180, 429)
        chkResults_NonAwards.Name = "chkResults_NonAwards"
        chkResults_NonAwards.Size = New System.Drawing.Size(15, 14)
        chkResults_NonAwards.TabIndex = 39
        chkResults_NonAwards.UseVisualStyleBackColor = True
        ' 
        ' chkResults_Awards
        ' 
        chkResults_Awards.AutoSize = True
        chkResults_Awards.Location = New System.Drawing.Point(180, 397)
        chkResults_Awards.Name = "chkResults_Awards"
        chkResults_Awards.Size = New System.Drawing.Size(15, 14)
        chkResults_Awards.TabIndex = 36
        chkResults_Awards.UseVisualStyleBackColor = True
        ' 
        ' chkResults_All
        ' 
        chkResults_All.AutoSize = True
        chkResults_All.Location = New System.Drawing.Point(180, 365)
        chkResults_All.Name = "chkResults_All"
        chkResults_All.Size = New System.Drawing.Size(15, 14)
        chkResults_All.TabIndex = 33
        chkResults_All.UseVisualStyleBackColor = True
        ' 
        ' chkUnreadable
        ' 
        chkUnreadable.AutoSize = True
        chkUnreadable.Location = New System.Drawing.Point(180, 269)
        chkUnreadable.Name = "chkUnreadable"
        chkUnreadable.Size = New System.Drawing.Size(15, 14)
        chkUnreadable.TabIndex = 24
        chkUnreadable.UseVisualStyleBackColor = True
        ' 
        ' chkMissingImages
        ' 
        chkMissingImages.AutoSize = True
        chkMissingImages.Location = New System.Drawing.Point(180, 205)
        chkMissingImages.Name = "chkMissingImages"
        chkMissingImages.Size = New System.Drawing.Size(15, 14)
        chkMissingImages.TabIndex = 18
        chkMissingImages.UseVisualStyleBackColor = True
        ' 
        ' chkUnderPayment
        ' 
        chkUnderPayment.AutoSize = True
        chkUnderPayment.Location = New System.Drawing.Point(180, 173)
        chkUnderPayment.Name = "chkUnderPayment"
        chkUnderPayment.Size = New System.Drawing.Size(15, 14)
        chkUnderPayment.TabIndex = 15
        chkUnderPayment.UseVisualStyleBackColor = True
        ' 
        ' chkNoPayment
        ' 
        chkNoPayment.AutoSize = True
        chkNoPayment.Location = New System.Drawing.Point(180, 141)
        chkNoPayment.Name = "chkNoPayment"
        chkNoPayment.Size = New System.Drawing.Size(15, 14)
        chkNoPayment.TabIndex = 12
        chkNoPayment.UseVisualStyleBackColor = True
        ' 
        ' chkAcknowledgement
        ' 
        chkAcknowledgement.AutoSize = True
        chkAcknowledgement.Location = New System.Drawing.Point(180, 109)
        chkAcknowledgement.Name = "chkAcknowledgement"
        chkAcknowledgement.Size = New System.Drawing.Size(15, 14)
        chkAcknowledgement.TabIndex = 9
        chkAcknowledgement.UseVisualStyleBackColor = True
        ' 
        ' chkReminder
        ' 
        chkReminder.AutoSize = True
        chkReminder.Location = New System.Drawing.Point(180, 77)
        chkReminder.Name = "chkReminder"
        chkReminder.Size = New System.Drawing.Size(15, 14)
        chkReminder.TabIndex = 6
        chkReminder.UseVisualStyleBackColor = True
        ' 
        ' Label2
        ' 
        Label2.AutoSize = True
        Label2.Location = New System.Drawing.Point(216, 17)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(25, 13)
        Label2.TabIndex = 1
        Label2.Text = "Edit"
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Location = New System.Drawing.Point(168, 17)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(35, 13)
        Label1.TabIndex = 0
        Label1.Text = "Reset"
        ' 
        ' chkInvitation
        ' 
        chkInvitation.AutoSize = True
        chkInvitation.Location = New System.Drawing.Point(180, 45)
        chkInvitation.Name = "chkInvitation"
        chkInvitation.Size = New System.Drawing.Size(15, 14)
        chkInvitation.TabIndex = 3
        chkInvitation.UseVisualStyleBackColor = True
        ' 
        ' cmdUnderPayment
        ' 
        cmdUnderPayment.Location = New System.Drawing.Point(218, 168)
        cmdUnderPayment.Name = "cmdUnderPayment"
        cmdUnderPayment.Size = New System.Drawing.Size(23, 23)
        cmdUnderPayment.TabIndex = 16
        cmdUnderPayment.UseVisualStyleBackColor = True
        ' 
        ' lnkUnderpayment
        ' 
        lnkUnderpayment.AutoSize = True
        lnkUnderpayment.Location = New System.Drawing.Point(20, 173)
        lnkUnderpayment.Name = "lnkUnderpayment"
        lnkUnderpayment.Size = New System.Drawing.Size(76, 13)
        lnkUnderpayment.TabIndex = 14
        lnkUnderpayment.TabStop = True
        lnkUnderpayment.Text = "Underpayment"
        ' 
        ' cmdResults_NonAwards
        ' 
        cmdResults_NonAwards.Location = New System.Drawing.Point(218, 424)
        cmdResults_NonAwards.Name = "cmdResults_NonAwards"
        cmdResults_NonAwards.Size = New System.Drawing.Size(23, 23)
        cmdResults_NonAwards.TabIndex = 40
        cmdResults_NonAwards.UseVisualStyleBackColor = True
        ' 
        ' cmdResults_Awards
        ' 
        cmdResults_Awards.Location = New System.Drawing.Point(218, 392)
        cmdResults_Awards.Name = "cmdResults_Awards"
        cmdResults_Awards.Size = New System.Drawing.Size(23, 23)
        cmdResults_Awards.TabIndex = 37
        cmdResults_Awards.UseVisualStyleBackColor = True
        ' 
        ' cmdResults_All
        ' 
        cmdResults_All.Location = New System.Drawing.Point(218, 360)
        cmdResults_All.Name = "cmdResults_All"
        cmdResults_All.Size = New System.Drawing.Size(23, 23)
        cmdResults_All.TabIndex = 34
        cmdResults_All.UseVisualStyleBackColor = True
        ' 
        ' cmdUnreadable
        ' 
        cmdUnreadable.Location = New System.Drawing.Point(218, 264)
        cmdUnreadable.Name = "cmdUnreadable"
        cmdUnreadable.Size = New System.Drawing.Size(23, 23)
        cmdUnreadable.TabIndex = 25
        cmdUnreadable.UseVisualStyleBackColor = True
        ' 
        ' cmdMissingImages
        ' 
        cmdMissingImages.Location = New System.Drawing.Point(218, 200)
        cmdMissingImages.Name = "cmdMissingImages"
        cmdMissingImages.Size = New System.Drawing.Size(23, 23)
        cmdMissingImages.TabIndex = 19
        cmdMissingImages.UseVisualStyleBackColor = True
        ' 
        ' cmdNoPayment
        ' 
        cmdNoPayment.Location = New System.Drawing.Point(218, 136)
        cmdNoPayment.Name = "cmdNoPayment"
        cmdNoPayment.Size = New System.Drawing.Size(23, 23)
        cmdNoPayment.TabIndex = 13
        cmdNoPayment.UseVisualStyleBackColor = True
        ' 
        ' cmdAcknowledgement
        ' 
        cmdAcknowledgement.Location = New System.Drawing.Point(218, 104)
        cmdAcknowledgement.Name = "cmdAcknowledgement"
        cmdAcknowledgement.Size = New System.Drawing.Size(23, 23)
        cmdAcknowledgement.TabIndex = 10
        cmdAcknowledgement.UseVisualStyleBackColor = True
        ' 
        ' lnkUnreadable
        ' 
        lnkUnreadable.AutoSize = True
        lnkUnreadable.Location = New System.Drawing.Point(20, 269)
        lnkUnreadable.Name = "lnkUnreadable"
        lnkUnreadable.Size = New System.Drawing.Size(88, 13)
        lnkUnreadable.TabIndex = 23
        lnkUnreadable.TabStop = True
        lnkUnreadable.Text = "Unreadable PDIs"
        ' 
        ' lnkMissingImages
        ' 
        lnkMissingImages.AutoSize = True
        lnkMissingImages.Location = New System.Drawing.Point(20, 205)
        lnkMissingImages.Name = "lnkMissingImages"
        lnkMissingImages.Size = New System.Drawing.Size(78, 13)
        lnkMissingImages.TabIndex = 17
        lnkMissingImages.TabStop = True
        lnkMissingImages.Text = "Missing images"
        ' 
        ' lnkNoPayment
        ' 
        lnkNoPayment.AutoSize = True
        lnkNoPayment.Location = New System.Drawing.Point(20, 141)
        lnkNoPayment.Name = "lnkNoPayment"
        lnkNoPayment.Size = New System.Drawing.Size(64, 13)
        lnkNoPayment.TabIndex = 11
        lnkNoPayment.TabStop = True
        lnkNoPayment.Text = "No payment"
        ' 
        ' lnkResults_NonAwards
        ' 
        lnkResults_NonAwards.AutoSize = True
        lnkResults_NonAwards.Location = New System.Drawing.Point(20, 429)
        lnkResults_NonAwards.Name = "lnkResults_NonAwards"
        lnkResults_NonAwards.Size = New System.Drawing.Size(140, 13)
        lnkResults_NonAwards.TabIndex = 38
        lnkResults_NonAwards.TabStop = True
        lnkResults_NonAwards.Text = "Results - non award-winners"
        ' 
        ' lnkResults_Awards
        ' 
        lnkResults_Awards.AutoSize = True
        lnkResults_Awards.Location = New System.Drawing.Point(20, 397)
        lnkResults_Awards.Name = "lnkResults_Awards"
        lnkResults_Awards.Size = New System.Drawing.Size(119, 13)
        lnkResults_Awards.TabIndex = 35
        lnkResults_Awards.TabStop = True
        lnkResults_Awards.Text = "Results - award winners"
        ' 
        ' lnkResults_All
        ' 
        lnkResults_All.AutoSize = True
        lnkResults_All.Location = New System.Drawing.Point(20, 365)
        lnkResults_All.Name = "lnkResults_All"
        lnkResults_All.Size = New System.Drawing.Size(61, 13)
        lnkResults_All.TabIndex = 32
        lnkResults_All.TabStop = True
        lnkResults_All.Text = "Results - all"
        ' 
        ' lnkAcknowledgement
        ' 
        lnkAcknowledgement.AutoSize = True
        lnkAcknowledgement.Location = New System.Drawing.Point(20, 109)
        lnkAcknowledgement.Name = "lnkAcknowledgement"
        lnkAcknowledgement.Size = New System.Drawing.Size(95, 13)
        lnkAcknowledgement.TabIndex = 8
        lnkAcknowledgement.TabStop = True
        lnkAcknowledgement.Text = "Acknowledgement"
        ' 
        ' lnkReminder
        ' 
        lnkReminder.AutoSize = True
        lnkReminder.Location = New System.Drawing.Point(20, 77)
        lnkReminder.Name = "lnkReminder"
        lnkReminder.Size = New System.Drawing.Size(91, 13)
        lnkReminder.TabIndex = 5
        lnkReminder.TabStop = True
        lnkReminder.Text = "Reminder to enter"
        ' 
        ' lnkInvitation
        ' 
        lnkInvitation.AutoSize = True
        lnkInvitation.Location = New System.Drawing.Point(20, 45)
        lnkInvitation.Name = "lnkInvitation"
        lnkInvitation.Size = New System.Drawing.Size(89, 13)
        lnkInvitation.TabIndex = 2
        lnkInvitation.TabStop = True
        lnkInvitation.Text = "Invitation to enter"
        ' 
        ' cmdReminder
        ' 
        cmdReminder.Location = New System.Drawing.Point(218, 72)
        cmdReminder.Name = "cmdReminder"
        cmdReminder.Size = New System.Drawing.Size(23, 23)
        cmdReminder.TabIndex = 7
        cmdReminder.UseVisualStyleBackColor = True
        ' 
        ' cmdInvitation
        ' 
        cmdInvitation.Location = New System.Drawing.Point(218, 40)
        cmdInvitation.Name = "cmdInvitation"
        cmdInvitation.Size = New System.Drawing.Size(23, 23)
        cmdInvitation.TabIndex = 4
        cmdInvitation.UseVisualStyleBackColor = True
        ' 
        ' grpElements2
        ' 
        grpElements2.Controls.Add(Label5)
        grpElements2.Controls.Add(Label6)
        grpElements2.Controls.Add(chkFooter)
        grpElements2.Controls.Add(chkSignature)
        grpElements2.Controls.Add(chkSignoff)
        grpElements2.Controls.Add(cmdFooter)
        grpElements2.Controls.Add(lnkFooter)
        grpElements2.Controls.Add(cmdSignature)
        grpElements2.Controls.Add(cmdSignoff)
        grpElements2.Controls.Add(lnkSignOff)
        grpElements2.Controls.Add(lnkSignature)
        grpElements2.Location = New System.Drawing.Point(287, 168)
        grpElements2.Name = "grpElements2"
        grpElements2.Size = New System.Drawing.Size(198, 177)
        grpElements2.TabIndex = 3
        grpElements2.TabStop = False
        ' 
        ' Label5
        ' 
        Label5.AutoSize = True
        Label5.Location = New System.Drawing.Point(97, 17)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(35, 13)
        Label5.TabIndex = 5
        Label5.Text = "Reset"
        ' 
        ' Label6
        ' 
        Label6.AutoSize = True
        Label6.Location = New System.Drawing.Point(145, 17)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(25, 13)
        Label6.TabIndex = 6
        Label6.Text = "Edit"
        ' 
        ' chkFooter
        ' 
        chkFooter.AutoSize = True
        chkFooter.Location = New System.Drawing.Point(109, 117)
        chkFooter.Name = "chkFooter"
        chkFooter.Size = New System.Drawing.Size(15, 14)
        chkFooter.TabIndex = 12
        chkFooter.UseVisualStyleBackColor = True
        ' 
        ' chkSignature
        ' 
        chkSignature.AutoSize = True
        chkSignature.Location = New System.Drawing.Point(109, 45)
        chkSignature.Name = "chkSignature"
        chkSignature.Size = New System.Drawing.Size(15, 14)
        chkSignature.TabIndex = 6
        chkSignature.UseVisualStyleBackColor = True
        ' 
        ' chkSignoff
        ' 
        chkSignoff.AutoSize = True
        chkSignoff.Location = New System.Drawing.Point(109, 83)
        chkSignoff.Name = "chkSignoff"
        chkSignoff.Size = New System.Drawing.Size(15, 14)
        chkSignoff.TabIndex = 9
        chkSignoff.UseVisualStyleBackColor = True
        ' 
        ' cmdFooter
        ' 
        cmdFooter.Location = New System.Drawing.Point(147, 112)
        cmdFooter.Name = "cmdFooter"
        cmdFooter.Size = New System.Drawing.Size(23, 23)
        cmdFooter.TabIndex = 13
        cmdFooter.UseVisualStyleBackColor = True
        ' 
        ' lnkFooter
        ' 
        lnkFooter.AutoSize = True
        lnkFooter.Location = New System.Drawing.Point(20, 117)
        lnkFooter.Name = "lnkFooter"
        lnkFooter.Size = New System.Drawing.Size(37, 13)
        lnkFooter.TabIndex = 11
        lnkFooter.TabStop = True
        lnkFooter.Text = "Footer"
        ' 
        ' cmdSignature
        ' 
        cmdSignature.Location = New System.Drawing.Point(147, 40)
        cmdSignature.Name = "cmdSignature"
        cmdSignature.Size = New System.Drawing.Size(23, 23)
        cmdSignature.TabIndex = 7
        cmdSignature.UseVisualStyleBackColor = True
        ' 
        ' cmdSignoff
        ' 
        cmdSignoff.Location = New System.Drawing.Point(147, 78)
        cmdSignoff.Name = "cmdSignoff"
        cmdSignoff.Size = New System.Drawing.Size(23, 23)
        cmdSignoff.TabIndex = 10
        cmdSignoff.UseVisualStyleBackColor = True
        ' 
        ' lnkSignOff
        ' 
        lnkSignOff.AutoSize = True
        lnkSignOff.Location = New System.Drawing.Point(20, 83)
        lnkSignOff.Name = "lnkSignOff"
        lnkSignOff.Size = New System.Drawing.Size(43, 13)
        lnkSignOff.TabIndex = 8
        lnkSignOff.TabStop = True
        lnkSignOff.Text = "Sign-off"
        ' 
        ' lnkSignature
        ' 
        lnkSignature.AutoSize = True
        lnkSignature.Location = New System.Drawing.Point(20, 45)
        lnkSignature.Name = "lnkSignature"
        lnkSignature.Size = New System.Drawing.Size(52, 13)
        lnkSignature.TabIndex = 5
        lnkSignature.TabStop = True
        lnkSignature.Text = "Signature"
        ' 
        ' chkLogo
        ' 
        chkLogo.AutoSize = True
        chkLogo.Location = New System.Drawing.Point(99, 32)
        chkLogo.Name = "chkLogo"
        chkLogo.Size = New System.Drawing.Size(15, 14)
        chkLogo.TabIndex = 3
        chkLogo.UseVisualStyleBackColor = True
        ' 
        ' Label3
        ' 
        Label3.AutoSize = True
        Label3.Location = New System.Drawing.Point(138, 5)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(25, 13)
        Label3.TabIndex = 1
        Label3.Text = "Edit"
        ' 
        ' Label4
        ' 
        Label4.AutoSize = True
        Label4.Location = New System.Drawing.Point(90, 5)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(35, 13)
        Label4.TabIndex = 0
        Label4.Text = "Reset"
        ' 
        ' cmdLogo
        ' 
        cmdLogo.Location = New System.Drawing.Point(140, 27)
        cmdLogo.Name = "cmdLogo"
        cmdLogo.Size = New System.Drawing.Size(23, 23)
        cmdLogo.TabIndex = 4
        cmdLogo.UseVisualStyleBackColor = True
        ' 
        ' lnkLogo
        ' 
        lnkLogo.AutoSize = True
        lnkLogo.Location = New System.Drawing.Point(13, 32)
        lnkLogo.Name = "lnkLogo"
        lnkLogo.Size = New System.Drawing.Size(31, 13)
        lnkLogo.TabIndex = 2
        lnkLogo.TabStop = True
        lnkLogo.Text = "Logo"
        ' 
        ' cmdReturn
        ' 
        cmdReturn.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        cmdReturn.Location = New System.Drawing.Point(831, 683)
        cmdReturn.Name = "cmdReturn"
        cmdReturn.Size = New System.Drawing.Size(75, 23)
        cmdReturn.TabIndex = 5
        cmdReturn.Text = "Return"
        cmdReturn.UseVisualStyleBackColor = True
        ' 
        ' grpLogo
        ' 
        grpLogo.Controls.Add(picLogo)
        grpLogo.Location = New System.Drawing.Point(193, 5)
        grpLogo.Name = "grpLogo"
        grpLogo.Size = New System.Drawing.Size(415, 173)
        grpLogo.TabIndex = 4
        grpLogo.TabStop = False
        grpLogo.Text = "Logo"
        ' 
        ' picLogo
        ' 
        picLogo.Location = New System.Drawing.Point(7, 20)
        picLogo.Name = "picLogo"
        picLogo.Size = New System.Drawing.Size(399, 141)
        picLogo.SizeMode = PictureBoxSizeMode.AutoSize
        picLogo.TabIndex = 0
        picLogo.TabStop = False
        ' 
        ' grpSignature
        ' 
        grpSignature.Controls.Add(picSignature)
        grpSignature.Location = New System.Drawing.Point(491, 168)
        grpSignature.Name = "grpSignature"
        grpSignature.Size = New System.Drawing.Size(415, 177)
        grpSignature.TabIndex = 5
        grpSignature.TabStop = False
        grpSignature.Text = "Signature"
        ' 
        ' picSignature
        ' 
        picSignature.Location = New System.Drawing.Point(10, 17)
        picSignature.Name = "picSignature"
        picSignature.Size = New System.Drawing.Size(399, 141)
        picSignature.SizeMode = PictureBoxSizeMode.AutoSize
        picSignature.TabIndex = 1
        picSignature.TabStop = False
        ' 
        ' cmdReset
        ' 
        cmdReset.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        cmdReset.Location = New System.Drawing.Point(310, 683)
        cmdReset.Name = "cmdReset"
        cmdReset.Size = New System.Drawing.Size(75, 23)
        cmdReset.TabIndex = 6
        cmdReset.Text = "Reset"
        cmdReset.UseVisualStyleBackColor = True
        ' 
        ' grpLetters
        ' 
        grpLetters.Controls.Add(chkHeaded)
        grpLetters.Controls.Add(pnlLogo)
        grpLetters.Location = New System.Drawing.Point(287, 351)
        grpLetters.Name = "grpLetters"
        grpLetters.Size = New System.Drawing.Size(615, 252)
        grpLetters.TabIndex = 7
        grpLetters.TabStop = False
        grpLetters.Text = "Letters"
        ' 
        ' chkHeaded
        ' 
        chkHeaded.AutoSize = True
        chkHeaded.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        chkHeaded.Location = New System.Drawing.Point(7, 20)
        chkHeaded.Name = "chkHeaded"
        chkHeaded.Size = New System.Drawing.Size(114, 17)
        chkHeaded.TabIndex = 6
        chkHeaded.Text = "Use headed paper"
        chkHeaded.UseVisualStyleBackColor = True
        ' 
        ' pnlLogo
        ' 
        pnlLogo.Controls.Add(lnkLogo)
        pnlLogo.Controls.Add(grpLogo)
        pnlLogo.Controls.Add(cmdLogo)
        pnlLogo.Controls.Add(chkLogo)
        pnlLogo.Controls.Add(Label4)
        pnlLogo.Controls.Add(Label3)
        pnlLogo.Location = New System.Drawing.Point(7, 42)
        pnlLogo.Name = "pnlLogo"
        pnlLogo.Size = New System.Drawing.Size(602, 181)
        pnlLogo.TabIndex = 5
        ' 
        ' frmEmailEditorIndex
        ' 
        AutoScaleMode = AutoScaleMode.Inherit
        ClientSize = New System.Drawing.Size(921, 718)
        Controls.Add(grpLetters)
        Controls.Add(cmdReset)
        Controls.Add(grpSignature)
        Controls.Add(cmdReturn)
        Controls.Add(grpElements2)
        Controls.Add(grpElements1)
        Controls.Add(wbInfo)
        FormBorderStyle = FormBorderStyle.None
        Name = "frmEmailEditorIndex"
        Text = "ooter"
        grpElements1.ResumeLayout(False)
        grpElements1.PerformLayout()
        grpElements2.ResumeLayout(False)
        grpElements2.PerformLayout()
        grpLogo.ResumeLayout(False)
        grpLogo.PerformLayout()
        CType(picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        grpSignature.ResumeLayout(False)
        grpSignature.PerformLayout()
        CType(picSignature, System.ComponentModel.ISupportInitialize).EndInit()
        grpLetters.ResumeLayout(False)
        grpLetters.PerformLayout()
        pnlLogo.ResumeLayout(False)
        pnlLogo.PerformLayout()
        ResumeLayout(False)
    End Sub
    Friend WithEvents wbInfo As System.Windows.Forms.WebBrowser
    Friend WithEvents grpElements1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdInvitation As System.Windows.Forms.Button
    Friend WithEvents grpElements2 As System.Windows.Forms.GroupBox
    Friend WithEvents lnkResults_NonAwards As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkResults_Awards As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkResults_All As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkAcknowledgement As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkReminder As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkInvitation As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdReminder As System.Windows.Forms.Button
    Friend WithEvents lnkMissingImages As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkNoPayment As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkUnreadable As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkSignature As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkLogo As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkSignOff As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdResults_NonAwards As System.Windows.Forms.Button
    Friend WithEvents cmdResults_Awards As System.Windows.Forms.Button
    Friend WithEvents cmdResults_All As System.Windows.Forms.Button
    Friend WithEvents cmdUnreadable As System.Windows.Forms.Button
    Friend WithEvents cmdMissingImages As System.Windows.Forms.Button
    Friend WithEvents cmdNoPayment As System.Windows.Forms.Button
    Friend WithEvents cmdAcknowledgement As System.Windows.Forms.Button
    Friend WithEvents cmdLogo As System.Windows.Forms.Button
    Friend WithEvents cmdSignature As System.Windows.Forms.Button
    Friend WithEvents cmdSignoff As System.Windows.Forms.Button
    Friend WithEvents cmdReturn As System.Windows.Forms.Button
    Friend WithEvents cmdUnderPayment As System.Windows.Forms.Button
    Friend WithEvents lnkUnderpayment As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdFooter As System.Windows.Forms.Button
    Friend WithEvents lnkFooter As System.Windows.Forms.LinkLabel
    Friend WithEvents grpLogo As System.Windows.Forms.GroupBox
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents grpSignature As System.Windows.Forms.GroupBox
    Friend WithEvents picSignature As System.Windows.Forms.PictureBox
    Friend WithEvents chkResults_NonAwards As System.Windows.Forms.CheckBox
    Friend WithEvents chkResults_Awards As System.Windows.Forms.CheckBox
    Friend WithEvents chkResults_All As System.Windows.Forms.CheckBox
    Friend WithEvents chkUnreadable As System.Windows.Forms.CheckBox
    Friend WithEvents chkMissingImages As System.Windows.Forms.CheckBox
    Friend WithEvents chkUnderPayment As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoPayment As System.Windows.Forms.CheckBox
    Friend WithEvents chkAcknowledgement As System.Windows.Forms.CheckBox
    Friend WithEvents chkReminder As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkInvitation As System.Windows.Forms.CheckBox
    Friend WithEvents chkFooter As System.Windows.Forms.CheckBox
    Friend WithEvents chkSignature As System.Windows.Forms.CheckBox
    Friend WithEvents chkSignoff As System.Windows.Forms.CheckBox
    Friend WithEvents chkLogo As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdReset As System.Windows.Forms.Button
    Friend WithEvents chkResults_NoAcceptance As CheckBox
    Friend WithEvents cmdResults_NoAcceptance As Button
    Friend WithEvents lnkResults_NoAcceptance As LinkLabel
    Friend WithEvents chkWithdrawnMissing As CheckBox
    Friend WithEvents cmdWithdrawnMissing As Button
    Friend WithEvents lnkWithdrawnMissing As LinkLabel
    Friend WithEvents chkWithdawnFee As CheckBox
    Friend WithEvents cmdWithdrawnFee As Button
    Friend WithEvents lnkWithdrawnFee As LinkLabel
    Friend WithEvents chkAwardWinners As CheckBox
    Friend WithEvents cmdAwardWinners As Button
    Friend WithEvents lnkAwardWinners As LinkLabel
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents grpLetters As GroupBox
    Friend WithEvents pnlLogo As Panel
    Friend WithEvents chkHeaded As CheckBox
    Friend WithEvents chkMissingPrints As CheckBox
    Friend WithEvents cmdMissingPrints As Button
    Friend WithEvents lnlMissingPrints As LinkLabel
    Friend WithEvents chkCertificate As CheckBox
    Friend WithEvents cmdCertificate As Button
    Friend WithEvents lnkCertificate As LinkLabel
End Class
