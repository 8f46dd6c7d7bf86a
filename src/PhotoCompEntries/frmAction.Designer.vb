<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAction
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
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.cboComps = New System.Windows.Forms.ComboBox()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.lblDebug = New System.Windows.Forms.Label()
        Me.lblDownload = New System.Windows.Forms.Label()
        Me.pgrBar = New System.Windows.Forms.ProgressBar()
        Me.lblClass = New System.Windows.Forms.Label()
        Me.cboClass = New System.Windows.Forms.ComboBox()
        Me.cmdOptions = New System.Windows.Forms.Button()
        Me.cmdFinish = New System.Windows.Forms.Button()
        Me.lnkAbout = New System.Windows.Forms.LinkLabel()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.grpWeb = New System.Windows.Forms.GroupBox()
        Me.cmdDownload = New System.Windows.Forms.Button()
        Me.cmdUnprocessed = New System.Windows.Forms.Button()
        Me.grpEntries = New System.Windows.Forms.GroupBox()
        Me.cmdDuplicates = New System.Windows.Forms.Button()
        Me.cmdValidate = New System.Windows.Forms.Button()
        Me.cmdEntries = New System.Windows.Forms.Button()
        Me.cmdImportImages = New System.Windows.Forms.Button()
        Me.cmdEntrants = New System.Windows.Forms.Button()
        Me.cmdEntrantList = New System.Windows.Forms.Button()
        Me.cmdStatistics = New System.Windows.Forms.Button()
        Me.cmdOrphans = New System.Windows.Forms.Button()
        Me.cmdEmail = New System.Windows.Forms.Button()
        Me.cmdScoresheets = New System.Windows.Forms.Button()
        Me.grpJudging = New System.Windows.Forms.GroupBox()
        Me.cmdSequence = New System.Windows.Forms.Button()
        Me.cmdCombine = New System.Windows.Forms.Button()
        Me.cmdAwards = New System.Windows.Forms.Button()
        Me.cmdCreateReview = New System.Windows.Forms.Button()
        Me.cmdApplyReview = New System.Windows.Forms.Button()
        Me.cmdResetReview = New System.Windows.Forms.Button()
        Me.cmdExportComments = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblVersion
        '
        Me.lblVersion.Location = New System.Drawing.Point(530, 9)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(60, 18)
        Me.lblVersion.Text = "V 1.0"
        '
        'lblDebug
        '
        Me.lblDebug.AutoSize = True
        Me.lblDebug.ForeColor = System.Drawing.Color.Red
        Me.lblDebug.Location = New System.Drawing.Point(12, 9)
        Me.lblDebug.Name = "lblDebug"
        Me.lblDebug.Text = "Debug"
        Me.lblDebug.Visible = False
        '
        'cboComps
        '
        Me.cboComps.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboComps.FormattingEnabled = True
        Me.cboComps.Location = New System.Drawing.Point(12, 30)
        Me.cboComps.Name = "cboComps"
        Me.cboComps.Size = New System.Drawing.Size(576, 21)
        Me.cboComps.TabIndex = 0
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(12, 52)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(576, 16)
        '
        'grpWeb
        '
        Me.grpWeb.Controls.Add(Me.cmdDownload)
        Me.grpWeb.Controls.Add(Me.cmdUnprocessed)
        Me.grpWeb.Controls.Add(Me.lblDownload)
        Me.grpWeb.Controls.Add(Me.pgrBar)
        Me.grpWeb.Location = New System.Drawing.Point(12, 70)
        Me.grpWeb.Name = "grpWeb"
        Me.grpWeb.Size = New System.Drawing.Size(576, 81)
        Me.grpWeb.TabStop = False
        Me.grpWeb.Text = "Web entries"
        '
        'cmdDownload
        '
        Me.cmdDownload.Location = New System.Drawing.Point(8, 20)
        Me.cmdDownload.Name = "cmdDownload"
        Me.cmdDownload.Size = New System.Drawing.Size(135, 25)
        Me.cmdDownload.Text = "Download entries"
        Me.cmdDownload.UseVisualStyleBackColor = True
        '
        'cmdUnprocessed
        '
        Me.cmdUnprocessed.Location = New System.Drawing.Point(149, 20)
        Me.cmdUnprocessed.Name = "cmdUnprocessed"
        Me.cmdUnprocessed.Size = New System.Drawing.Size(135, 25)
        Me.cmdUnprocessed.Text = "Check unprocessed"
        Me.cmdUnprocessed.UseVisualStyleBackColor = True
        '
        'lblDownload
        '
        Me.lblDownload.Location = New System.Drawing.Point(8, 51)
        Me.lblDownload.Name = "lblDownload"
        Me.lblDownload.Size = New System.Drawing.Size(380, 18)
        '
        'pgrBar
        '
        Me.pgrBar.Location = New System.Drawing.Point(392, 51)
        Me.pgrBar.Name = "pgrBar"
        Me.pgrBar.Size = New System.Drawing.Size(176, 16)
        '
        'grpEntries
        '
        Me.grpEntries.Controls.Add(Me.cmdDuplicates)
        Me.grpEntries.Controls.Add(Me.cmdValidate)
        Me.grpEntries.Controls.Add(Me.cmdEntries)
        Me.grpEntries.Controls.Add(Me.cmdImportImages)
        Me.grpEntries.Controls.Add(Me.cmdEntrants)
        Me.grpEntries.Controls.Add(Me.cmdEntrantList)
        Me.grpEntries.Controls.Add(Me.cmdStatistics)
        Me.grpEntries.Controls.Add(Me.cmdOrphans)
        Me.grpEntries.Controls.Add(Me.cmdEmail)
        Me.grpEntries.Controls.Add(Me.cmdScoresheets)
        Me.grpEntries.Location = New System.Drawing.Point(12, 159)
        Me.grpEntries.Name = "grpEntries"
        Me.grpEntries.Size = New System.Drawing.Size(576, 119)
        Me.grpEntries.TabStop = False
        Me.grpEntries.Text = "Entries"
        '
        'cmdDuplicates
        '
        Me.cmdDuplicates.Location = New System.Drawing.Point(8, 20)
        Me.cmdDuplicates.Name = "cmdDuplicates"
        Me.cmdDuplicates.Size = New System.Drawing.Size(135, 25)
        Me.cmdDuplicates.Text = "Check duplicates"
        Me.cmdDuplicates.UseVisualStyleBackColor = True
        '
        'cmdValidate
        '
        Me.cmdValidate.Location = New System.Drawing.Point(149, 20)
        Me.cmdValidate.Name = "cmdValidate"
        Me.cmdValidate.Size = New System.Drawing.Size(135, 25)
        Me.cmdValidate.Text = "Validate"
        Me.cmdValidate.UseVisualStyleBackColor = True
        '
        'cmdEntries
        '
        Me.cmdEntries.Location = New System.Drawing.Point(290, 20)
        Me.cmdEntries.Name = "cmdEntries"
        Me.cmdEntries.Size = New System.Drawing.Size(135, 25)
        Me.cmdEntries.Text = "Add/edit entries"
        Me.cmdEntries.UseVisualStyleBackColor = True
        '
        'cmdImportImages
        '
        Me.cmdImportImages.Location = New System.Drawing.Point(431, 20)
        Me.cmdImportImages.Name = "cmdImportImages"
        Me.cmdImportImages.Size = New System.Drawing.Size(135, 25)
        Me.cmdImportImages.Text = "Import images"
        Me.cmdImportImages.UseVisualStyleBackColor = True
        '
        'cmdEntrants
        '
        Me.cmdEntrants.Location = New System.Drawing.Point(8, 51)
        Me.cmdEntrants.Name = "cmdEntrants"
        Me.cmdEntrants.Size = New System.Drawing.Size(135, 25)
        Me.cmdEntrants.Text = "Edit entrants"
        Me.cmdEntrants.UseVisualStyleBackColor = True
        '
        'cmdEntrantList
        '
        Me.cmdEntrantList.Location = New System.Drawing.Point(149, 51)
        Me.cmdEntrantList.Name = "cmdEntrantList"
        Me.cmdEntrantList.Size = New System.Drawing.Size(135, 25)
        Me.cmdEntrantList.Text = "Entrant list"
        Me.cmdEntrantList.UseVisualStyleBackColor = True
        '
        'cmdStatistics
        '
        Me.cmdStatistics.Location = New System.Drawing.Point(290, 51)
        Me.cmdStatistics.Name = "cmdStatistics"
        Me.cmdStatistics.Size = New System.Drawing.Size(135, 25)
        Me.cmdStatistics.Text = "Statistics"
        Me.cmdStatistics.UseVisualStyleBackColor = True
        '
        'cmdOrphans
        '
        Me.cmdOrphans.Location = New System.Drawing.Point(431, 51)
        Me.cmdOrphans.Name = "cmdOrphans"
        Me.cmdOrphans.Size = New System.Drawing.Size(135, 25)
        Me.cmdOrphans.Text = "Orphan images"
        Me.cmdOrphans.UseVisualStyleBackColor = True
        '
        'cmdEmail
        '
        Me.cmdEmail.Location = New System.Drawing.Point(8, 82)
        Me.cmdEmail.Name = "cmdEmail"
        Me.cmdEmail.Size = New System.Drawing.Size(135, 25)
        Me.cmdEmail.Text = "Send e-mail"
        Me.cmdEmail.UseVisualStyleBackColor = True
        '
        'cmdScoresheets
        '
        Me.cmdScoresheets.Location = New System.Drawing.Point(149, 82)
        Me.cmdScoresheets.Name = "cmdScoresheets"
        Me.cmdScoresheets.Size = New System.Drawing.Size(135, 25)
        Me.cmdScoresheets.Text = "Score sheets"
        Me.cmdScoresheets.UseVisualStyleBackColor = True
        '
        'grpJudging
        '
        Me.grpJudging.Controls.Add(Me.lblClass)
        Me.grpJudging.Controls.Add(Me.cboClass)
        Me.grpJudging.Controls.Add(Me.cmdSequence)
        Me.grpJudging.Controls.Add(Me.cmdCombine)
        Me.grpJudging.Controls.Add(Me.cmdAwards)
        Me.grpJudging.Controls.Add(Me.cmdCreateReview)
        Me.grpJudging.Controls.Add(Me.cmdApplyReview)
        Me.grpJudging.Controls.Add(Me.cmdResetReview)
        Me.grpJudging.Controls.Add(Me.cmdExportComments)
        Me.grpJudging.Location = New System.Drawing.Point(12, 286)
        Me.grpJudging.Name = "grpJudging"
        Me.grpJudging.Size = New System.Drawing.Size(576, 116)
        Me.grpJudging.TabStop = False
        Me.grpJudging.Text = "Judging and review"
        '
        'cmdSequence
        '
        Me.cmdSequence.Location = New System.Drawing.Point(8, 48)
        Me.cmdSequence.Name = "cmdSequence"
        Me.cmdSequence.Size = New System.Drawing.Size(135, 25)
        Me.cmdSequence.Text = "Display sequence"
        Me.cmdSequence.UseVisualStyleBackColor = True
        '
        'cmdCombine
        '
        Me.cmdCombine.Location = New System.Drawing.Point(149, 48)
        Me.cmdCombine.Name = "cmdCombine"
        Me.cmdCombine.Size = New System.Drawing.Size(135, 25)
        Me.cmdCombine.Text = "Combine classes"
        Me.cmdCombine.UseVisualStyleBackColor = True
        '
        'cmdAwards
        '
        Me.cmdAwards.Location = New System.Drawing.Point(290, 48)
        Me.cmdAwards.Name = "cmdAwards"
        Me.cmdAwards.Size = New System.Drawing.Size(135, 25)
        Me.cmdAwards.Text = "Class awards"
        Me.cmdAwards.UseVisualStyleBackColor = True
        '
        'cmdCreateReview
        '
        Me.cmdCreateReview.Location = New System.Drawing.Point(431, 48)
        Me.cmdCreateReview.Name = "cmdCreateReview"
        Me.cmdCreateReview.Size = New System.Drawing.Size(135, 25)
        Me.cmdCreateReview.Text = "Create web review"
        Me.cmdCreateReview.UseVisualStyleBackColor = True
        '
        'cmdApplyReview
        '
        Me.cmdApplyReview.Location = New System.Drawing.Point(8, 79)
        Me.cmdApplyReview.Name = "cmdApplyReview"
        Me.cmdApplyReview.Size = New System.Drawing.Size(135, 25)
        Me.cmdApplyReview.Text = "Apply web review"
        Me.cmdApplyReview.UseVisualStyleBackColor = True
        '
        'cmdResetReview
        '
        Me.cmdResetReview.Location = New System.Drawing.Point(149, 79)
        Me.cmdResetReview.Name = "cmdResetReview"
        Me.cmdResetReview.Size = New System.Drawing.Size(135, 25)
        Me.cmdResetReview.Text = "Reset/reload review"
        Me.cmdResetReview.UseVisualStyleBackColor = True
        '
        'cmdExportComments
        '
        Me.cmdExportComments.Location = New System.Drawing.Point(290, 79)
        Me.cmdExportComments.Name = "cmdExportComments"
        Me.cmdExportComments.Size = New System.Drawing.Size(135, 25)
        Me.cmdExportComments.Text = "Export comments"
        Me.cmdExportComments.UseVisualStyleBackColor = True
        '
        'lblClass
        '
        Me.lblClass.AutoSize = True
        Me.lblClass.Location = New System.Drawing.Point(8, 23)
        Me.lblClass.Name = "lblClass"
        Me.lblClass.Text = "Class"
        '
        'cboClass
        '
        Me.cboClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClass.FormattingEnabled = True
        Me.cboClass.Location = New System.Drawing.Point(60, 20)
        Me.cboClass.Name = "cboClass"
        Me.cboClass.Size = New System.Drawing.Size(300, 21)
        '
        'cmdOptions
        '
        Me.cmdOptions.Location = New System.Drawing.Point(12, 410)
        Me.cmdOptions.Name = "cmdOptions"
        Me.cmdOptions.Size = New System.Drawing.Size(75, 23)
        Me.cmdOptions.Text = "Options"
        Me.cmdOptions.UseVisualStyleBackColor = True
        '
        'lnkAbout
        '
        Me.lnkAbout.AutoSize = True
        Me.lnkAbout.Location = New System.Drawing.Point(270, 415)
        Me.lnkAbout.Name = "lnkAbout"
        Me.lnkAbout.Text = "About"
        '
        'cmdFinish
        '
        Me.cmdFinish.Location = New System.Drawing.Point(513, 410)
        Me.cmdFinish.Name = "cmdFinish"
        Me.cmdFinish.Size = New System.Drawing.Size(75, 23)
        Me.cmdFinish.Text = "Finish"
        Me.cmdFinish.UseVisualStyleBackColor = True
        '
        'frmAction
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(600, 450)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblDebug)
        Me.Controls.Add(Me.cboComps)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.grpWeb)
        Me.Controls.Add(Me.grpEntries)
        Me.Controls.Add(Me.grpJudging)
        Me.Controls.Add(Me.cmdOptions)
        Me.Controls.Add(Me.lnkAbout)
        Me.Controls.Add(Me.cmdFinish)
        Me.Name = "frmAction"
        Me.Text = "frmAction"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblDebug As System.Windows.Forms.Label
    Friend WithEvents cboComps As System.Windows.Forms.ComboBox
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblDownload As System.Windows.Forms.Label
    Friend WithEvents pgrBar As System.Windows.Forms.ProgressBar
    Friend WithEvents lblClass As System.Windows.Forms.Label
    Friend WithEvents cboClass As System.Windows.Forms.ComboBox
    Friend WithEvents cmdOptions As System.Windows.Forms.Button
    Friend WithEvents cmdFinish As System.Windows.Forms.Button
    Friend WithEvents lnkAbout As System.Windows.Forms.LinkLabel
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents grpWeb As System.Windows.Forms.GroupBox
    Friend WithEvents cmdDownload As System.Windows.Forms.Button
    Friend WithEvents cmdUnprocessed As System.Windows.Forms.Button
    Friend WithEvents grpEntries As System.Windows.Forms.GroupBox
    Friend WithEvents cmdDuplicates As System.Windows.Forms.Button
    Friend WithEvents cmdValidate As System.Windows.Forms.Button
    Friend WithEvents cmdEntries As System.Windows.Forms.Button
    Friend WithEvents cmdImportImages As System.Windows.Forms.Button
    Friend WithEvents cmdEntrants As System.Windows.Forms.Button
    Friend WithEvents cmdEntrantList As System.Windows.Forms.Button
    Friend WithEvents cmdStatistics As System.Windows.Forms.Button
    Friend WithEvents cmdOrphans As System.Windows.Forms.Button
    Friend WithEvents cmdEmail As System.Windows.Forms.Button
    Friend WithEvents cmdScoresheets As System.Windows.Forms.Button
    Friend WithEvents grpJudging As System.Windows.Forms.GroupBox
    Friend WithEvents cmdSequence As System.Windows.Forms.Button
    Friend WithEvents cmdCombine As System.Windows.Forms.Button
    Friend WithEvents cmdAwards As System.Windows.Forms.Button
    Friend WithEvents cmdCreateReview As System.Windows.Forms.Button
    Friend WithEvents cmdApplyReview As System.Windows.Forms.Button
    Friend WithEvents cmdResetReview As System.Windows.Forms.Button
    Friend WithEvents cmdExportComments As System.Windows.Forms.Button
End Class
