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
        Me.cmdFinish = New System.Windows.Forms.Button()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdNewComp = New System.Windows.Forms.Button()
        Me.grpPreferences = New System.Windows.Forms.GroupBox()
        Me.pnlEmailText = New System.Windows.Forms.Panel()
        Me.cmdEmailText = New System.Windows.Forms.Button()
        Me.lblEmailText = New System.Windows.Forms.Label()
        Me.pnlClubsList = New System.Windows.Forms.Panel()
        Me.cmdClubsList = New System.Windows.Forms.Button()
        Me.lblClubsList = New System.Windows.Forms.Label()
        Me.pnlOptions = New System.Windows.Forms.Panel()
        Me.lblOptions = New System.Windows.Forms.Label()
        Me.cmdOptions = New System.Windows.Forms.Button()
        Me.cmdCompPublish = New System.Windows.Forms.Button()
        Me.lblCompPublish = New System.Windows.Forms.Label()
        Me.cmdCompData = New System.Windows.Forms.Button()
        Me.cmdOrganisationUpdate = New System.Windows.Forms.Button()
        Me.lblCompData = New System.Windows.Forms.Label()
        Me.lblOrganisationUpdate = New System.Windows.Forms.Label()
        Me.grpOrganisation = New System.Windows.Forms.GroupBox()
        Me.pnlLabelSpec = New System.Windows.Forms.Panel()
        Me.lblLabelSpec = New System.Windows.Forms.Label()
        Me.cmdLabelSpecs = New System.Windows.Forms.Button()
        Me.pnlMembersList = New System.Windows.Forms.Panel()
        Me.lblUpdateLists = New System.Windows.Forms.Label()
        Me.cmdUpdateLists = New System.Windows.Forms.Button()
        Me.pnlOrganisationUpdate = New System.Windows.Forms.Panel()
        Me.grpUpdateSpec = New System.Windows.Forms.GroupBox()
        Me.pnlCompData = New System.Windows.Forms.Panel()
        Me.pnlCheckFees = New System.Windows.Forms.Panel()
        Me.pnlPublishWeb = New System.Windows.Forms.Panel()
        Me.lnkAboutThisPage = New System.Windows.Forms.LinkLabel()
        Me.lblDebug = New System.Windows.Forms.Label()
        Me.cmdTest = New System.Windows.Forms.Button()
        Me.grpPreferences.SuspendLayout()
        Me.pnlEmailText.SuspendLayout()
        Me.pnlClubsList.SuspendLayout()
        Me.pnlOptions.SuspendLayout()
        Me.grpOrganisation.SuspendLayout()
        Me.pnlLabelSpec.SuspendLayout()
        Me.pnlMembersList.SuspendLayout()
        Me.pnlOrganisationUpdate.SuspendLayout()
        Me.grpUpdateSpec.SuspendLayout()
        Me.pnlCompData.SuspendLayout()
        Me.pnlPublishWeb.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblVersion
        '
        Me.lblVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVersion.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.Location = New System.Drawing.Point(714, 9)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(47, 23)
        Me.lblVersion.TabIndex = 8
        Me.lblVersion.Text = "V 1.1.99"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboComps
        '
        Me.cboComps.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboComps.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboComps.FormattingEnabled = True
        Me.cboComps.Location = New System.Drawing.Point(15, 35)
        Me.cboComps.Name = "cboComps"
        Me.cboComps.Size = New System.Drawing.Size(654, 21)
        Me.cboComps.TabIndex = 0
        '
        'cmdFinish
        '
        Me.cmdFinish.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdFinish.Location = New System.Drawing.Point(686, 238)
        Me.cmdFinish.Name = "cmdFinish"
        Me.cmdFinish.Size = New System.Drawing.Size(75, 23)
        Me.cmdFinish.TabIndex = 7
        Me.cmdFinish.Text = "Finish"
        Me.cmdFinish.UseVisualStyleBackColor = True
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblStatus.ForeColor = System.Drawing.Color.Blue
        Me.lblStatus.Location = New System.Drawing.Point(167, 240)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(432, 18)
        Me.lblStatus.TabIndex = 6
        Me.lblStatus.Text = "Not operating"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolTip
        '
        Me.ToolTip.ShowAlways = True
        '
        'cmdNewComp
        '
        Me.cmdNewComp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdNewComp.Location = New System.Drawing.Point(686, 33)
        Me.cmdNewComp.Name = "cmdNewComp"
        Me.cmdNewComp.Size = New System.Drawing.Size(75, 23)
        Me.cmdNewComp.TabIndex = 1
        Me.cmdNewComp.Text = "Create new"
        Me.cmdNewComp.UseVisualStyleBackColor = True
        '
        'grpPreferences
        '
        Me.grpPreferences.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpPreferences.Controls.Add(Me.pnlEmailText)
        Me.grpPreferences.Controls.Add(Me.pnlClubsList)
        Me.grpPreferences.Controls.Add(Me.pnlOptions)
        Me.grpPreferences.Location = New System.Drawing.Point(15, 73)
        Me.grpPreferences.Name = "grpPreferences"
        Me.grpPreferences.Size = New System.Drawing.Size(238, 152)
        Me.grpPreferences.TabIndex = 2
        Me.grpPreferences.TabStop = False
        Me.grpPreferences.Text = "Set preferences"
        '
        'pnlEmailText
        '
        Me.pnlEmailText.Controls.Add(Me.cmdEmailText)
        Me.pnlEmailText.Controls.Add(Me.lblEmailText)
        Me.pnlEmailText.Location = New System.Drawing.Point(2, 109)
        Me.pnlEmailText.Name = "pnlEmailText"
        Me.pnlEmailText.Size = New System.Drawing.Size(230, 42)
        Me.pnlEmailText.TabIndex = 3
        '
        'cmdEmailText
        '
        Me.cmdEmailText.Location = New System.Drawing.Point(183, 0)
        Me.cmdEmailText.Name = "cmdEmailText"
        Me.cmdEmailText.Size = New System.Drawing.Size(32, 23)
        Me.cmdEmailText.TabIndex = 1
        Me.cmdEmailText.UseVisualStyleBackColor = True
        '
        'lblEmailText
        '
        Me.lblEmailText.AutoSize = True
        Me.lblEmailText.Location = New System.Drawing.Point(17, 5)
        Me.lblEmailText.Name = "lblEmailText"
        Me.lblEmailText.Size = New System.Drawing.Size(117, 13)
        Me.lblEmailText.TabIndex = 0
        Me.lblEmailText.Text = "Update email/letter text"
        '
        'pnlClubsList
        '
        Me.pnlClubsList.Controls.Add(Me.cmdClubsList)
        Me.pnlClubsList.Controls.Add(Me.lblClubsList)
        Me.pnlClubsList.Location = New System.Drawing.Point(2, 64)
        Me.pnlClubsList.Name = "pnlClubsList"
        Me.pnlClubsList.Size = New System.Drawing.Size(230, 42)
        Me.pnlClubsList.TabIndex = 1
        '
        'cmdClubsList
        '
        Me.cmdClubsList.Location = New System.Drawing.Point(183, 0)
        Me.cmdClubsList.Name = "cmdClubsList"
        Me.cmdClubsList.Size = New System.Drawing.Size(32, 23)
        Me.cmdClubsList.TabIndex = 1
        Me.cmdClubsList.UseVisualStyleBackColor = True
        '
        'lblClubsList
        '
        Me.lblClubsList.AutoSize = True
        Me.lblClubsList.Location = New System.Drawing.Point(17, 5)
        Me.lblClubsList.Name = "lblClubsList"
        Me.lblClubsList.Size = New System.Drawing.Size(103, 13)
        Me.lblClubsList.TabIndex = 0
        Me.lblClubsList.Text = "Update the clubs list"
        '
        'pnlOptions
        '
        Me.pnlOptions.Controls.Add(Me.lblOptions)
        Me.pnlOptions.Controls.Add(Me.cmdOptions)
        Me.pnlOptions.Location = New System.Drawing.Point(2, 22)
        Me.pnlOptions.Name = "pnlOptions"
        Me.pnlOptions.Size = New System.Drawing.Size(230, 42)
        Me.pnlOptions.TabIndex = 0
        '
        'lblOptions
        '
        Me.lblOptions.AutoSize = True
        Me.lblOptions.Location = New System.Drawing.Point(17, 5)
        Me.lblOptions.Name = "lblOptions"
        Me.lblOptions.Size = New System.Drawing.Size(45, 13)
        Me.lblOptions.TabIndex = 0
        Me.lblOptions.Text = "Settings"
        '
        'cmdOptions
        '
        Me.cmdOptions.Location = New System.Drawing.Point(183, 0)
        Me.cmdOptions.Name = "cmdOptions"
        Me.cmdOptions.Size = New System.Drawing.Size(32, 23)
        Me.cmdOptions.TabIndex = 1
        Me.cmdOptions.UseVisualStyleBackColor = True
        '
        'cmdCompPublish
        '
        Me.cmdCompPublish.Location = New System.Drawing.Point(183, 0)
        Me.cmdCompPublish.Name = "cmdCompPublish"
        Me.cmdCompPublish.Size = New System.Drawing.Size(32, 23)
        Me.cmdCompPublish.TabIndex = 1
        Me.cmdCompPublish.UseVisualStyleBackColor = True
        '
        'lblCompPublish
        '
        Me.lblCompPublish.AutoSize = True
        Me.lblCompPublish.Location = New System.Drawing.Point(17, 5)
        Me.lblCompPublish.Name = "lblCompPublish"
        Me.lblCompPublish.Size = New System.Drawing.Size(79, 13)
        Me.lblCompPublish.TabIndex = 0
        Me.lblCompPublish.Text = "Publish to Web"
        '
        'cmdCompData
        '
        Me.cmdCompData.Location = New System.Drawing.Point(183, 0)
        Me.cmdCompData.Name = "cmdCompData"
        Me.cmdCompData.Size = New System.Drawing.Size(32, 23)
        Me.cmdCompData.TabIndex = 1
        Me.cmdCompData.UseVisualStyleBackColor = True
        '
        'cmdOrganisationUpdate
        '
        Me.cmdOrganisationUpdate.Location = New System.Drawing.Point(183, 0)
        Me.cmdOrganisationUpdate.Name = "cmdOrganisationUpdate"
        Me.cmdOrganisationUpdate.Size = New System.Drawing.Size(32, 23)
        Me.cmdOrganisationUpdate.TabIndex = 1
        Me.cmdOrganisationUpdate.UseVisualStyleBackColor = True
        '
        'lblCompData
        '
        Me.lblCompData.AutoSize = True
        Me.lblCompData.Location = New System.Drawing.Point(17, 5)
        Me.lblCompData.Name = "lblCompData"
        Me.lblCompData.Size = New System.Drawing.Size(123, 13)
        Me.lblCompData.TabIndex = 0
        Me.lblCompData.Text = "Update competition data"
        '
        'lblOrganisationUpdate
        '
        Me.lblOrganisationUpdate.AutoSize = True
        Me.lblOrganisationUpdate.Location = New System.Drawing.Point(17, 5)
        Me.lblOrganisationUpdate.Name = "lblOrganisationUpdate"
        Me.lblOrganisationUpdate.Size = New System.Drawing.Size(156, 13)
        Me.lblOrganisationUpdate.TabIndex = 0
        Me.lblOrganisationUpdate.Text = "Update your organisation's data"
        '
        'grpOrganisation
        '
        Me.grpOrganisation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpOrganisation.Controls.Add(Me.pnlLabelSpec)
        Me.grpOrganisation.Controls.Add(Me.pnlMembersList)
        Me.grpOrganisation.Controls.Add(Me.pnlOrganisationUpdate)
        Me.grpOrganisation.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpOrganisation.Location = New System.Drawing.Point(277, 72)
        Me.grpOrganisation.Name = "grpOrganisation"
        Me.grpOrganisation.Size = New System.Drawing.Size(238, 152)
        Me.grpOrganisation.TabIndex = 3
        Me.grpOrganisation.TabStop = False
        Me.grpOrganisation.Text = "About your organisation"
        '
        'pnlLabelSpec
        '
        Me.pnlLabelSpec.Controls.Add(Me.lblLabelSpec)
        Me.pnlLabelSpec.Controls.Add(Me.cmdLabelSpecs)
        Me.pnlLabelSpec.Location = New System.Drawing.Point(2, 106)
        Me.pnlLabelSpec.Name = "pnlLabelSpec"
        Me.pnlLabelSpec.Size = New System.Drawing.Size(230, 42)
        Me.pnlLabelSpec.TabIndex = 2
        '
        'lblLabelSpec
        '
        Me.lblLabelSpec.AutoSize = True
        Me.lblLabelSpec.Location = New System.Drawing.Point(17, 5)
        Me.lblLabelSpec.Name = "lblLabelSpec"
        Me.lblLabelSpec.Size = New System.Drawing.Size(100, 13)
        Me.lblLabelSpec.TabIndex = 0
        Me.lblLabelSpec.Text = "Label specifications"
        '
        'cmdLabelSpecs
        '
        Me.cmdLabelSpecs.Enabled = False
        Me.cmdLabelSpecs.Location = New System.Drawing.Point(183, 0)
        Me.cmdLabelSpecs.Name = "cmdLabelSpecs"
        Me.cmdLabelSpecs.Size = New System.Drawing.Size(32, 23)
        Me.cmdLabelSpecs.TabIndex = 1
        Me.cmdLabelSpecs.UseVisualStyleBackColor = True
        '
        'pnlMembersList
        '
        Me.pnlMembersList.Controls.Add(Me.lblUpdateLists)
        Me.pnlMembersList.Controls.Add(Me.cmdUpdateLists)
        Me.pnlMembersList.Location = New System.Drawing.Point(2, 64)
        Me.pnlMembersList.Name = "pnlMembersList"
        Me.pnlMembersList.Size = New System.Drawing.Size(230, 42)
        Me.pnlMembersList.TabIndex = 1
        '
        'lblUpdateLists
        '
        Me.lblUpdateLists.AutoSize = True
        Me.lblUpdateLists.Location = New System.Drawing.Point(17, 5)
        Me.lblUpdateLists.Name = "lblUpdateLists"
        Me.lblUpdateLists.Size = New System.Drawing.Size(120, 13)
        Me.lblUpdateLists.TabIndex = 0
        Me.lblUpdateLists.Text = "Update the members list"
        '
        'cmdUpdateLists
        '
        Me.cmdUpdateLists.Location = New System.Drawing.Point(183, 0)
        Me.cmdUpdateLists.Name = "cmdUpdateLists"
        Me.cmdUpdateLists.Size = New System.Drawing.Size(32, 23)
        Me.cmdUpdateLists.TabIndex = 1
        Me.cmdUpdateLists.UseVisualStyleBackColor = True
        '
        'pnlOrganisationUpdate
        '
        Me.pnlOrganisationUpdate.Controls.Add(Me.lblOrganisationUpdate)
        Me.pnlOrganisationUpdate.Controls.Add(Me.cmdOrganisationUpdate)
        Me.pnlOrganisationUpdate.Location = New System.Drawing.Point(2, 22)
        Me.pnlOrganisationUpdate.Name = "pnlOrganisationUpdate"
        Me.pnlOrganisationUpdate.Size = New System.Drawing.Size(230, 42)
        Me.pnlOrganisationUpdate.TabIndex = 0
        '
        'grpUpdateSpec
        '
        Me.grpUpdateSpec.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpUpdateSpec.Controls.Add(Me.pnlCompData)
        Me.grpUpdateSpec.Controls.Add(Me.pnlCheckFees)
        Me.grpUpdateSpec.Controls.Add(Me.pnlPublishWeb)
        Me.grpUpdateSpec.Enabled = False
        Me.grpUpdateSpec.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpUpdateSpec.Location = New System.Drawing.Point(521, 73)
        Me.grpUpdateSpec.Name = "grpUpdateSpec"
        Me.grpUpdateSpec.Size = New System.Drawing.Size(238, 152)
        Me.grpUpdateSpec.TabIndex = 4
        Me.grpUpdateSpec.TabStop = False
        Me.grpUpdateSpec.Text = "About the competition"
        '
        'pnlCompData
        '
        Me.pnlCompData.Controls.Add(Me.lblCompData)
        Me.pnlCompData.Controls.Add(Me.cmdCompData)
        Me.pnlCompData.Location = New System.Drawing.Point(2, 22)
        Me.pnlCompData.Name = "pnlCompData"
        Me.pnlCompData.Size = New System.Drawing.Size(230, 42)
        Me.pnlCompData.TabIndex = 0
        '
        'pnlCheckFees
        '
        Me.pnlCheckFees.Location = New System.Drawing.Point(2, 106)
        Me.pnlCheckFees.Name = "pnlCheckFees"
        Me.pnlCheckFees.Size = New System.Drawing.Size(230, 42)
        Me.pnlCheckFees.TabIndex = 2
        '
        'pnlPublishWeb
        '
        Me.pnlPublishWeb.Controls.Add(Me.lblCompPublish)
        Me.pnlPublishWeb.Controls.Add(Me.cmdCompPublish)
        Me.pnlPublishWeb.Location = New System.Drawing.Point(2, 64)
        Me.pnlPublishWeb.Name = "pnlPublishWeb"
        Me.pnlPublishWeb.Size = New System.Drawing.Size(230, 42)
        Me.pnlPublishWeb.TabIndex = 1
        '
        'lnkAboutThisPage
        '
        Me.lnkAboutThisPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkAboutThisPage.AutoSize = True
        Me.lnkAboutThisPage.Location = New System.Drawing.Point(12, 243)
        Me.lnkAboutThisPage.Name = "lnkAboutThisPage"
        Me.lnkAboutThisPage.Size = New System.Drawing.Size(81, 13)
        Me.lnkAboutThisPage.TabIndex = 5
        Me.lnkAboutThisPage.TabStop = True
        Me.lnkAboutThisPage.Text = "About this page"
        '
        'lblDebug
        '
        Me.lblDebug.AutoSize = True
        Me.lblDebug.ForeColor = System.Drawing.Color.Red
        Me.lblDebug.Location = New System.Drawing.Point(0, 0)
        Me.lblDebug.Name = "lblDebug"
        Me.lblDebug.Size = New System.Drawing.Size(170, 13)
        Me.lblDebug.TabIndex = 9
        Me.lblDebug.Text = "Debug Mode - set off with Settings"
        '
        'cmdTest
        '
        Me.cmdTest.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdTest.Location = New System.Drawing.Point(543, 238)
        Me.cmdTest.Name = "cmdTest"
        Me.cmdTest.Size = New System.Drawing.Size(70, 23)
        Me.cmdTest.TabIndex = 10
        Me.cmdTest.Text = "Test"
        Me.cmdTest.UseVisualStyleBackColor = True
        '
        'frmAction
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(777, 274)
        Me.Controls.Add(Me.cmdTest)
        Me.Controls.Add(Me.lblDebug)
        Me.Controls.Add(Me.lnkAboutThisPage)
        Me.Controls.Add(Me.grpUpdateSpec)
        Me.Controls.Add(Me.grpOrganisation)
        Me.Controls.Add(Me.grpPreferences)
        Me.Controls.Add(Me.cmdNewComp)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.cmdFinish)
        Me.Controls.Add(Me.cboComps)
        Me.Controls.Add(Me.lblVersion)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(183, 0)
        Me.Name = "frmAction"
        Me.Text = "frmAction"
        Me.grpPreferences.ResumeLayout(False)
        Me.pnlEmailText.ResumeLayout(False)
        Me.pnlEmailText.PerformLayout()
        Me.pnlClubsList.ResumeLayout(False)
        Me.pnlClubsList.PerformLayout()
        Me.pnlOptions.ResumeLayout(False)
        Me.pnlOptions.PerformLayout()
        Me.grpOrganisation.ResumeLayout(False)
        Me.pnlLabelSpec.ResumeLayout(False)
        Me.pnlLabelSpec.PerformLayout()
        Me.pnlMembersList.ResumeLayout(False)
        Me.pnlMembersList.PerformLayout()
        Me.pnlOrganisationUpdate.ResumeLayout(False)
        Me.pnlOrganisationUpdate.PerformLayout()
        Me.grpUpdateSpec.ResumeLayout(False)
        Me.pnlCompData.ResumeLayout(False)
        Me.pnlCompData.PerformLayout()
        Me.pnlPublishWeb.ResumeLayout(False)
        Me.pnlPublishWeb.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblVersion As Label
    Friend WithEvents cboComps As ComboBox
    Friend WithEvents cmdFinish As Button
    Friend WithEvents lblStatus As Label
    Friend WithEvents ToolTip As ToolTip
    Friend WithEvents cmdNewComp As Button
    Friend WithEvents grpPreferences As GroupBox
    Friend WithEvents cmdCompPublish As Button
    Friend WithEvents cmdCompData As Button
    Friend WithEvents cmdOrganisationUpdate As Button
    Friend WithEvents cmdOptions As Button
    Friend WithEvents lblCompPublish As Label
    Friend WithEvents lblOptions As Label
    Friend WithEvents lblCompData As Label
    Friend WithEvents lblOrganisationUpdate As Label
    Friend WithEvents grpOrganisation As GroupBox
    Friend WithEvents grpUpdateSpec As GroupBox
    Friend WithEvents pnlCheckFees As Panel
    Friend WithEvents pnlPublishWeb As Panel
    Friend WithEvents lnkAboutThisPage As LinkLabel
    Friend WithEvents pnlClubsList As Panel
    Friend WithEvents cmdClubsList As Button
    Friend WithEvents lblClubsList As Label
    Friend WithEvents pnlOptions As Panel
    Friend WithEvents pnlOrganisationUpdate As Panel
    Friend WithEvents pnlCompData As Panel
    Friend WithEvents pnlLabelSpec As Panel
    Friend WithEvents lblLabelSpec As Label
    Friend WithEvents cmdLabelSpecs As Button
    Friend WithEvents pnlEmailText As Panel
    Friend WithEvents cmdEmailText As Button
    Friend WithEvents lblEmailText As Label
    Friend WithEvents lblDebug As Label
    Friend WithEvents pnlMembersList As Panel
    Friend WithEvents lblUpdateLists As Label
    Friend WithEvents cmdUpdateLists As Button
    Friend WithEvents cmdTest As Button
End Class
