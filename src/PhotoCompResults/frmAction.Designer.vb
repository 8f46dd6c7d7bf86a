<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmAction
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.lblCompetition = New System.Windows.Forms.Label()
        Me.cboComps = New System.Windows.Forms.ComboBox()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.lblDebug = New System.Windows.Forms.Label()
        Me.grpResults = New System.Windows.Forms.GroupBox()
        Me.cmdPublishResults = New System.Windows.Forms.Button()
        Me.cmdExportResults = New System.Windows.Forms.Button()
        Me.cmdInterClubExport = New System.Windows.Forms.Button()
        Me.cmdInterClubEmail = New System.Windows.Forms.Button()
        Me.cmdCertificates = New System.Windows.Forms.Button()
        Me.grpImages = New System.Windows.Forms.GroupBox()
        Me.cmdExportImages = New System.Windows.Forms.Button()
        Me.cmdPublishImages = New System.Windows.Forms.Button()
        Me.cmdGallery = New System.Windows.Forms.Button()
        Me.cmdLargeImages = New System.Windows.Forms.Button()
        Me.cmdWebPublish = New System.Windows.Forms.Button()
        Me.cmdArchive = New System.Windows.Forms.Button()
        Me.grpCompetition = New System.Windows.Forms.GroupBox()
        Me.cmdDeleteClass = New System.Windows.Forms.Button()
        Me.cmdFTPsettings = New System.Windows.Forms.Button()
        Me.grpLeagues = New System.Windows.Forms.GroupBox()
        Me.cboLeagues = New System.Windows.Forms.ComboBox()
        Me.cmdUpdateLeague = New System.Windows.Forms.Button()
        Me.cmdLeagueEntrants = New System.Windows.Forms.Button()
        Me.cmdPublishLeague = New System.Windows.Forms.Button()
        Me.cmdLeagueList = New System.Windows.Forms.Button()
        Me.cmdOptions = New System.Windows.Forms.Button()
        Me.cmdFinish = New System.Windows.Forms.Button()
        Me.lnkAboutThisPage = New System.Windows.Forms.LinkLabel()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.grpResults.SuspendLayout()
        Me.grpImages.SuspendLayout()
        Me.grpCompetition.SuspendLayout()
        Me.grpLeagues.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = False
        Me.lblVersion.Location = New System.Drawing.Point(470, 9)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(80, 13)
        Me.lblVersion.TabIndex = 0
        Me.lblVersion.Text = "V 1.0"
        '
        'lblCompetition
        '
        Me.lblCompetition.AutoSize = True
        Me.lblCompetition.Location = New System.Drawing.Point(12, 9)
        Me.lblCompetition.Name = "lblCompetition"
        Me.lblCompetition.Size = New System.Drawing.Size(200, 13)
        Me.lblCompetition.TabIndex = 1
        Me.lblCompetition.Text = "Competition"
        '
        'cboComps
        '
        Me.cboComps.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboComps.Location = New System.Drawing.Point(12, 27)
        Me.cboComps.Name = "cboComps"
        Me.cboComps.Size = New System.Drawing.Size(538, 21)
        Me.cboComps.TabIndex = 2
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(12, 52)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(400, 13)
        Me.lblStatus.TabIndex = 3
        Me.lblStatus.Text = ""
        '
        'lblDebug
        '
        Me.lblDebug.AutoSize = True
        Me.lblDebug.Visible = False
        Me.lblDebug.Location = New System.Drawing.Point(500, 52)
        Me.lblDebug.Name = "lblDebug"
        Me.lblDebug.Size = New System.Drawing.Size(50, 13)
        Me.lblDebug.TabIndex = 4
        Me.lblDebug.Text = "Debug"
        '
        'grpResults
        '
        Me.grpResults.Location = New System.Drawing.Point(12, 70)
        Me.grpResults.Name = "grpResults"
        Me.grpResults.Size = New System.Drawing.Size(265, 175)
        Me.grpResults.TabIndex = 5
        Me.grpResults.Text = "Results"
        Me.grpResults.Controls.Add(Me.cmdPublishResults)
        Me.grpResults.Controls.Add(Me.cmdExportResults)
        Me.grpResults.Controls.Add(Me.cmdInterClubExport)
        Me.grpResults.Controls.Add(Me.cmdInterClubEmail)
        Me.grpResults.Controls.Add(Me.cmdCertificates)
        '
        'cmdPublishResults
        '
        Me.cmdPublishResults.Location = New System.Drawing.Point(10, 20)
        Me.cmdPublishResults.Name = "cmdPublishResults"
        Me.cmdPublishResults.Size = New System.Drawing.Size(245, 25)
        Me.cmdPublishResults.TabIndex = 0
        Me.cmdPublishResults.Text = "Print or export results"
        Me.cmdPublishResults.UseVisualStyleBackColor = True
        '
        'cmdExportResults
        '
        Me.cmdExportResults.Location = New System.Drawing.Point(10, 50)
        Me.cmdExportResults.Name = "cmdExportResults"
        Me.cmdExportResults.Size = New System.Drawing.Size(245, 25)
        Me.cmdExportResults.TabIndex = 1
        Me.cmdExportResults.Text = "Export results to a workbook"
        Me.cmdExportResults.UseVisualStyleBackColor = True
        '
        'cmdInterClubExport
        '
        Me.cmdInterClubExport.Location = New System.Drawing.Point(10, 80)
        Me.cmdInterClubExport.Name = "cmdInterClubExport"
        Me.cmdInterClubExport.Size = New System.Drawing.Size(245, 25)
        Me.cmdInterClubExport.TabIndex = 2
        Me.cmdInterClubExport.Text = "Export interclub results"
        Me.cmdInterClubExport.UseVisualStyleBackColor = True
        '
        'cmdInterClubEmail
        '
        Me.cmdInterClubEmail.Location = New System.Drawing.Point(10, 110)
        Me.cmdInterClubEmail.Name = "cmdInterClubEmail"
        Me.cmdInterClubEmail.Size = New System.Drawing.Size(245, 25)
        Me.cmdInterClubEmail.TabIndex = 3
        Me.cmdInterClubEmail.Text = "E-mail interclub results"
        Me.cmdInterClubEmail.UseVisualStyleBackColor = True
        '
        'cmdCertificates
        '
        Me.cmdCertificates.Location = New System.Drawing.Point(10, 140)
        Me.cmdCertificates.Name = "cmdCertificates"
        Me.cmdCertificates.Size = New System.Drawing.Size(245, 25)
        Me.cmdCertificates.TabIndex = 4
        Me.cmdCertificates.Text = "Certificates"
        Me.cmdCertificates.UseVisualStyleBackColor = True
        '
        'grpImages
        '
        Me.grpImages.Location = New System.Drawing.Point(285, 70)
        Me.grpImages.Name = "grpImages"
        Me.grpImages.Size = New System.Drawing.Size(265, 205)
        Me.grpImages.TabIndex = 6
        Me.grpImages.Text = "Images"
        Me.grpImages.Controls.Add(Me.cmdExportImages)
        Me.grpImages.Controls.Add(Me.cmdPublishImages)
        Me.grpImages.Controls.Add(Me.cmdGallery)
        Me.grpImages.Controls.Add(Me.cmdLargeImages)
        Me.grpImages.Controls.Add(Me.cmdWebPublish)
        Me.grpImages.Controls.Add(Me.cmdArchive)
        '
        'cmdExportImages
        '
        Me.cmdExportImages.Location = New System.Drawing.Point(10, 20)
        Me.cmdExportImages.Name = "cmdExportImages"
        Me.cmdExportImages.Size = New System.Drawing.Size(245, 25)
        Me.cmdExportImages.TabIndex = 0
        Me.cmdExportImages.Text = "Slide images"
        Me.cmdExportImages.UseVisualStyleBackColor = True
        '
        'cmdPublishImages
        '
        Me.cmdPublishImages.Location = New System.Drawing.Point(10, 50)
        Me.cmdPublishImages.Name = "cmdPublishImages"
        Me.cmdPublishImages.Size = New System.Drawing.Size(245, 25)
        Me.cmdPublishImages.TabIndex = 1
        Me.cmdPublishImages.Text = "Publish images"
        Me.cmdPublishImages.UseVisualStyleBackColor = True
        '
        'cmdGallery
        '
        Me.cmdGallery.Location = New System.Drawing.Point(10, 80)
        Me.cmdGallery.Name = "cmdGallery"
        Me.cmdGallery.Size = New System.Drawing.Size(245, 25)
        Me.cmdGallery.TabIndex = 2
        Me.cmdGallery.Text = "Web gallery"
        Me.cmdGallery.UseVisualStyleBackColor = True
        '
        'cmdLargeImages
        '
        Me.cmdLargeImages.Location = New System.Drawing.Point(10, 110)
        Me.cmdLargeImages.Name = "cmdLargeImages"
        Me.cmdLargeImages.Size = New System.Drawing.Size(245, 25)
        Me.cmdLargeImages.TabIndex = 3
        Me.cmdLargeImages.Text = "Large web images"
        Me.cmdLargeImages.UseVisualStyleBackColor = True
        '
        'cmdWebPublish
        '
        Me.cmdWebPublish.Location = New System.Drawing.Point(10, 140)
        Me.cmdWebPublish.Name = "cmdWebPublish"
        Me.cmdWebPublish.Size = New System.Drawing.Size(245, 25)
        Me.cmdWebPublish.TabIndex = 4
        Me.cmdWebPublish.Text = "Upload web pages"
        Me.cmdWebPublish.UseVisualStyleBackColor = True
        '
        'cmdArchive
        '
        Me.cmdArchive.Location = New System.Drawing.Point(10, 170)
        Me.cmdArchive.Name = "cmdArchive"
        Me.cmdArchive.Size = New System.Drawing.Size(245, 25)
        Me.cmdArchive.TabIndex = 5
        Me.cmdArchive.Text = "Archive or rename images"
        Me.cmdArchive.UseVisualStyleBackColor = True
        '
        'grpCompetition
        '
        Me.grpCompetition.Location = New System.Drawing.Point(12, 250)
        Me.grpCompetition.Name = "grpCompetition"
        Me.grpCompetition.Size = New System.Drawing.Size(265, 85)
        Me.grpCompetition.TabIndex = 7
        Me.grpCompetition.Text = "Competition"
        Me.grpCompetition.Controls.Add(Me.cmdDeleteClass)
        Me.grpCompetition.Controls.Add(Me.cmdFTPsettings)
        '
        'cmdDeleteClass
        '
        Me.cmdDeleteClass.Location = New System.Drawing.Point(10, 20)
        Me.cmdDeleteClass.Name = "cmdDeleteClass"
        Me.cmdDeleteClass.Size = New System.Drawing.Size(245, 25)
        Me.cmdDeleteClass.TabIndex = 0
        Me.cmdDeleteClass.Text = "Delete a class"
        Me.cmdDeleteClass.UseVisualStyleBackColor = True
        '
        'cmdFTPsettings
        '
        Me.cmdFTPsettings.Location = New System.Drawing.Point(10, 50)
        Me.cmdFTPsettings.Name = "cmdFTPsettings"
        Me.cmdFTPsettings.Size = New System.Drawing.Size(245, 25)
        Me.cmdFTPsettings.TabIndex = 1
        Me.cmdFTPsettings.Text = "Web site FTP settings"
        Me.cmdFTPsettings.UseVisualStyleBackColor = True
        '
        'grpLeagues
        '
        Me.grpLeagues.Location = New System.Drawing.Point(285, 280)
        Me.grpLeagues.Name = "grpLeagues"
        Me.grpLeagues.Size = New System.Drawing.Size(265, 175)
        Me.grpLeagues.TabIndex = 8
        Me.grpLeagues.Text = "Leagues"
        Me.grpLeagues.Controls.Add(Me.cboLeagues)
        Me.grpLeagues.Controls.Add(Me.cmdUpdateLeague)
        Me.grpLeagues.Controls.Add(Me.cmdLeagueEntrants)
        Me.grpLeagues.Controls.Add(Me.cmdPublishLeague)
        Me.grpLeagues.Controls.Add(Me.cmdLeagueList)
        '
        'cboLeagues
        '
        Me.cboLeagues.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLeagues.Location = New System.Drawing.Point(10, 20)
        Me.cboLeagues.Name = "cboLeagues"
        Me.cboLeagues.Size = New System.Drawing.Size(245, 21)
        Me.cboLeagues.TabIndex = 0
        '
        'cmdUpdateLeague
        '
        Me.cmdUpdateLeague.Location = New System.Drawing.Point(10, 50)
        Me.cmdUpdateLeague.Name = "cmdUpdateLeague"
        Me.cmdUpdateLeague.Size = New System.Drawing.Size(245, 25)
        Me.cmdUpdateLeague.TabIndex = 1
        Me.cmdUpdateLeague.Text = "Create a league"
        Me.cmdUpdateLeague.UseVisualStyleBackColor = True
        '
        'cmdLeagueEntrants
        '
        Me.cmdLeagueEntrants.Location = New System.Drawing.Point(10, 80)
        Me.cmdLeagueEntrants.Name = "cmdLeagueEntrants"
        Me.cmdLeagueEntrants.Size = New System.Drawing.Size(245, 25)
        Me.cmdLeagueEntrants.TabIndex = 2
        Me.cmdLeagueEntrants.Text = "League entrants"
        Me.cmdLeagueEntrants.UseVisualStyleBackColor = True
        '
        'cmdPublishLeague
        '
        Me.cmdPublishLeague.Location = New System.Drawing.Point(10, 110)
        Me.cmdPublishLeague.Name = "cmdPublishLeague"
        Me.cmdPublishLeague.Size = New System.Drawing.Size(245, 25)
        Me.cmdPublishLeague.TabIndex = 3
        Me.cmdPublishLeague.Text = "Publish the league"
        Me.cmdPublishLeague.UseVisualStyleBackColor = True
        '
        'cmdLeagueList
        '
        Me.cmdLeagueList.Location = New System.Drawing.Point(10, 140)
        Me.cmdLeagueList.Name = "cmdLeagueList"
        Me.cmdLeagueList.Size = New System.Drawing.Size(245, 25)
        Me.cmdLeagueList.TabIndex = 4
        Me.cmdLeagueList.Text = "Manage the list of leagues"
        Me.cmdLeagueList.UseVisualStyleBackColor = True
        '
        'cmdOptions
        '
        Me.cmdOptions.Location = New System.Drawing.Point(12, 430)
        Me.cmdOptions.Name = "cmdOptions"
        Me.cmdOptions.Size = New System.Drawing.Size(75, 23)
        Me.cmdOptions.TabIndex = 9
        Me.cmdOptions.Text = "Options"
        Me.cmdOptions.UseVisualStyleBackColor = True
        '
        'cmdFinish
        '
        Me.cmdFinish.Location = New System.Drawing.Point(202, 430)
        Me.cmdFinish.Name = "cmdFinish"
        Me.cmdFinish.Size = New System.Drawing.Size(75, 23)
        Me.cmdFinish.TabIndex = 10
        Me.cmdFinish.Text = "Finish"
        Me.cmdFinish.UseVisualStyleBackColor = True
        '
        'lnkAboutThisPage
        '
        Me.lnkAboutThisPage.AutoSize = True
        Me.lnkAboutThisPage.Location = New System.Drawing.Point(12, 405)
        Me.lnkAboutThisPage.Name = "lnkAboutThisPage"
        Me.lnkAboutThisPage.Size = New System.Drawing.Size(50, 13)
        Me.lnkAboutThisPage.TabIndex = 11
        Me.lnkAboutThisPage.Text = "About"
        '
        'frmAction
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(562, 465)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblCompetition)
        Me.Controls.Add(Me.cboComps)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.lblDebug)
        Me.Controls.Add(Me.grpResults)
        Me.Controls.Add(Me.grpImages)
        Me.Controls.Add(Me.grpCompetition)
        Me.Controls.Add(Me.grpLeagues)
        Me.Controls.Add(Me.cmdOptions)
        Me.Controls.Add(Me.cmdFinish)
        Me.Controls.Add(Me.lnkAboutThisPage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmAction"
        Me.Text = "frmAction"
        Me.grpResults.ResumeLayout(False)
        Me.grpImages.ResumeLayout(False)
        Me.grpCompetition.ResumeLayout(False)
        Me.grpLeagues.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblCompetition As System.Windows.Forms.Label
    Friend WithEvents cboComps As System.Windows.Forms.ComboBox
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblDebug As System.Windows.Forms.Label
    Friend WithEvents grpResults As System.Windows.Forms.GroupBox
    Friend WithEvents cmdPublishResults As System.Windows.Forms.Button
    Friend WithEvents cmdExportResults As System.Windows.Forms.Button
    Friend WithEvents cmdInterClubExport As System.Windows.Forms.Button
    Friend WithEvents cmdInterClubEmail As System.Windows.Forms.Button
    Friend WithEvents cmdCertificates As System.Windows.Forms.Button
    Friend WithEvents grpImages As System.Windows.Forms.GroupBox
    Friend WithEvents cmdExportImages As System.Windows.Forms.Button
    Friend WithEvents cmdPublishImages As System.Windows.Forms.Button
    Friend WithEvents cmdGallery As System.Windows.Forms.Button
    Friend WithEvents cmdLargeImages As System.Windows.Forms.Button
    Friend WithEvents cmdWebPublish As System.Windows.Forms.Button
    Friend WithEvents cmdArchive As System.Windows.Forms.Button
    Friend WithEvents grpCompetition As System.Windows.Forms.GroupBox
    Friend WithEvents cmdDeleteClass As System.Windows.Forms.Button
    Friend WithEvents cmdFTPsettings As System.Windows.Forms.Button
    Friend WithEvents grpLeagues As System.Windows.Forms.GroupBox
    Friend WithEvents cboLeagues As System.Windows.Forms.ComboBox
    Friend WithEvents cmdUpdateLeague As System.Windows.Forms.Button
    Friend WithEvents cmdLeagueEntrants As System.Windows.Forms.Button
    Friend WithEvents cmdPublishLeague As System.Windows.Forms.Button
    Friend WithEvents cmdLeagueList As System.Windows.Forms.Button
    Friend WithEvents cmdOptions As System.Windows.Forms.Button
    Friend WithEvents cmdFinish As System.Windows.Forms.Button
    Friend WithEvents lnkAboutThisPage As System.Windows.Forms.LinkLabel
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
End Class
