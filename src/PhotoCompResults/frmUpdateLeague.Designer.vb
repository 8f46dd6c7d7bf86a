<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateLeague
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtLeagueName = New System.Windows.Forms.TextBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.lstComps = New System.Windows.Forms.ListBox()
        Me.lblCompetitions = New System.Windows.Forms.Label()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.cmdRemove = New System.Windows.Forms.Button()
        Me.lnkAboutThisPage = New System.Windows.Forms.LinkLabel()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.chkExcludeNonMembers = New System.Windows.Forms.CheckBox()
        Me.chkExcludeNonPaidUpMembers = New System.Windows.Forms.CheckBox()
        Me.cmdAddClass = New System.Windows.Forms.Button()
        Me.lblMerged = New System.Windows.Forms.Label()
        Me.lblIgnored = New System.Windows.Forms.Label()
        Me.lblIncluded = New System.Windows.Forms.Label()
        Me.lstIgnored = New System.Windows.Forms.ListBox()
        Me.lstMerged = New System.Windows.Forms.ListBox()
        Me.lstIncluded = New System.Windows.Forms.ListBox()
        Me.lblClasses = New System.Windows.Forms.Label()
        Me.lblAddAll = New System.Windows.Forms.Label()
        Me.cmdAddAll = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "League name"
        '
        'txtLeagueName
        '
        Me.txtLeagueName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLeagueName.Location = New System.Drawing.Point(90, 12)
        Me.txtLeagueName.Name = "txtLeagueName"
        Me.txtLeagueName.Size = New System.Drawing.Size(613, 20)
        Me.txtLeagueName.TabIndex = 1
        '
        'lstComps
        '
        Me.lstComps.FormattingEnabled = True
        Me.lstComps.Location = New System.Drawing.Point(26, 64)
        Me.lstComps.Name = "lstComps"
        Me.lstComps.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstComps.Size = New System.Drawing.Size(579, 108)
        Me.lstComps.Sorted = True
        Me.lstComps.TabIndex = 3
        '
        'lblCompetitions
        '
        Me.lblCompetitions.AutoSize = True
        Me.lblCompetitions.Location = New System.Drawing.Point(12, 41)
        Me.lblCompetitions.Name = "lblCompetitions"
        Me.lblCompetitions.Size = New System.Drawing.Size(132, 13)
        Me.lblCompetitions.TabIndex = 2
        Me.lblCompetitions.Text = "Competitions in this league"
        '
        'cmdAdd
        '
        Me.cmdAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd.Location = New System.Drawing.Point(626, 81)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(75, 23)
        Me.cmdAdd.TabIndex = 4
        Me.cmdAdd.Text = "Add"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'cmdRemove
        '
        Me.cmdRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRemove.Enabled = False
        Me.cmdRemove.Location = New System.Drawing.Point(626, 134)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.Size = New System.Drawing.Size(75, 23)
        Me.cmdRemove.TabIndex = 5
        Me.cmdRemove.Text = "Remove"
        Me.cmdRemove.UseVisualStyleBackColor = True
        '
        'lnkAboutThisPage
        '
        Me.lnkAboutThisPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkAboutThisPage.AutoSize = True
        Me.lnkAboutThisPage.Location = New System.Drawing.Point(106, 492)
        Me.lnkAboutThisPage.Name = "lnkAboutThisPage"
        Me.lnkAboutThisPage.Size = New System.Drawing.Size(81, 13)
        Me.lnkAboutThisPage.TabIndex = 7
        Me.lnkAboutThisPage.TabStop = True
        Me.lnkAboutThisPage.Text = "About this page"
        '
        'cmdApply
        '
        Me.cmdApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdApply.Enabled = False
        Me.cmdApply.Location = New System.Drawing.Point(628, 487)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 8
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.CausesValidation = False
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(15, 487)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'chkExcludeNonMembers
        '
        Me.chkExcludeNonMembers.AutoSize = True
        Me.chkExcludeNonMembers.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkExcludeNonMembers.Location = New System.Drawing.Point(342, 450)
        Me.chkExcludeNonMembers.Name = "chkExcludeNonMembers"
        Me.chkExcludeNonMembers.Size = New System.Drawing.Size(130, 17)
        Me.chkExcludeNonMembers.TabIndex = 9
        Me.chkExcludeNonMembers.Text = "Exclude non members"
        Me.chkExcludeNonMembers.UseVisualStyleBackColor = True
        '
        'chkExcludeNonPaidUpMembers
        '
        Me.chkExcludeNonPaidUpMembers.AutoSize = True
        Me.chkExcludeNonPaidUpMembers.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkExcludeNonPaidUpMembers.Location = New System.Drawing.Point(519, 450)
        Me.chkExcludeNonPaidUpMembers.Name = "chkExcludeNonPaidUpMembers"
        Me.chkExcludeNonPaidUpMembers.Size = New System.Drawing.Size(168, 17)
        Me.chkExcludeNonPaidUpMembers.TabIndex = 10
        Me.chkExcludeNonPaidUpMembers.Text = "Exclude non paid-up members"
        Me.chkExcludeNonPaidUpMembers.UseVisualStyleBackColor = True
        '
        'cmdAddClass
        '
        Me.cmdAddClass.Location = New System.Drawing.Point(26, 448)
        Me.cmdAddClass.Name = "cmdAddClass"
        Me.cmdAddClass.Size = New System.Drawing.Size(92, 23)
        Me.cmdAddClass.TabIndex = 18
        Me.cmdAddClass.Text = "Add class"
        Me.cmdAddClass.UseVisualStyleBackColor = True
        '
        'lblMerged
        '
        Me.lblMerged.AutoSize = True
        Me.lblMerged.Location = New System.Drawing.Point(282, 204)
        Me.lblMerged.Name = "lblMerged"
        Me.lblMerged.Size = New System.Drawing.Size(142, 13)
        Me.lblMerged.TabIndex = 13
        Me.lblMerged.Text = "Combined with another class"
        '
        'lblIgnored
        '
        Me.lblIgnored.AutoSize = True
        Me.lblIgnored.Location = New System.Drawing.Point(554, 204)
        Me.lblIgnored.Name = "lblIgnored"
        Me.lblIgnored.Size = New System.Drawing.Size(51, 13)
        Me.lblIgnored.TabIndex = 14
        Me.lblIgnored.Text = "Excluded"
        '
        'lblIncluded
        '
        Me.lblIncluded.AutoSize = True
        Me.lblIncluded.Location = New System.Drawing.Point(104, 204)
        Me.lblIncluded.Name = "lblIncluded"
        Me.lblIncluded.Size = New System.Drawing.Size(48, 13)
        Me.lblIncluded.TabIndex = 12
        Me.lblIncluded.Text = "Included"
        '
        'lstIgnored
        '
        Me.lstIgnored.FormattingEnabled = True
        Me.lstIgnored.Location = New System.Drawing.Point(477, 226)
        Me.lstIgnored.Name = "lstIgnored"
        Me.lstIgnored.Size = New System.Drawing.Size(210, 212)
        Me.lstIgnored.TabIndex = 17
        '
        'lstMerged
        '
        Me.lstMerged.FormattingEnabled = True
        Me.lstMerged.Location = New System.Drawing.Point(251, 226)
        Me.lstMerged.Name = "lstMerged"
        Me.lstMerged.Size = New System.Drawing.Size(210, 212)
        Me.lstMerged.TabIndex = 16
        '
        'lstIncluded
        '
        Me.lstIncluded.FormattingEnabled = True
        Me.lstIncluded.Location = New System.Drawing.Point(26, 226)
        Me.lstIncluded.Name = "lstIncluded"
        Me.lstIncluded.Size = New System.Drawing.Size(210, 212)
        Me.lstIncluded.TabIndex = 15
        '
        'lblClasses
        '
        Me.lblClasses.AutoSize = True
        Me.lblClasses.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClasses.Location = New System.Drawing.Point(12, 181)
        Me.lblClasses.Name = "lblClasses"
        Me.lblClasses.Size = New System.Drawing.Size(126, 15)
        Me.lblClasses.TabIndex = 11
        Me.lblClasses.Text = "Classes in this league"
        '
        'lblAddAll
        '
        Me.lblAddAll.AutoSize = True
        Me.lblAddAll.Location = New System.Drawing.Point(466, 41)
        Me.lblAddAll.Name = "lblAddAll"
        Me.lblAddAll.Size = New System.Drawing.Size(139, 13)
        Me.lblAddAll.TabIndex = 19
        Me.lblAddAll.Text = "Add all competitons in folder"
        '
        'cmdAddAll
        '
        Me.cmdAddAll.Location = New System.Drawing.Point(628, 36)
        Me.cmdAddAll.Name = "cmdAddAll"
        Me.cmdAddAll.Size = New System.Drawing.Size(75, 23)
        Me.cmdAddAll.TabIndex = 20
        Me.cmdAddAll.Text = "Browse"
        Me.cmdAddAll.UseVisualStyleBackColor = True
        '
        'frmUpdateLeague
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(713, 522)
        Me.Controls.Add(Me.cmdAddAll)
        Me.Controls.Add(Me.lblAddAll)
        Me.Controls.Add(Me.cmdAddClass)
        Me.Controls.Add(Me.lblMerged)
        Me.Controls.Add(Me.lblIgnored)
        Me.Controls.Add(Me.lblIncluded)
        Me.Controls.Add(Me.lstIgnored)
        Me.Controls.Add(Me.lstMerged)
        Me.Controls.Add(Me.lstIncluded)
        Me.Controls.Add(Me.lblClasses)
        Me.Controls.Add(Me.chkExcludeNonPaidUpMembers)
        Me.Controls.Add(Me.chkExcludeNonMembers)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lnkAboutThisPage)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.cmdRemove)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.lblCompetitions)
        Me.Controls.Add(Me.lstComps)
        Me.Controls.Add(Me.txtLeagueName)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmUpdateLeague"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmNewLeague"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents txtLeagueName As TextBox
    Friend WithEvents ToolTip As ToolTip
    Friend WithEvents lstComps As ListBox
    Friend WithEvents lblCompetitions As Label
    Friend WithEvents cmdAdd As Button
    Friend WithEvents cmdRemove As Button
    Friend WithEvents lnkAboutThisPage As LinkLabel
    Friend WithEvents cmdApply As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents chkExcludeNonMembers As CheckBox
    Friend WithEvents chkExcludeNonPaidUpMembers As CheckBox
    Friend WithEvents cmdAddClass As Button
    Friend WithEvents lblMerged As Label
    Friend WithEvents lblIgnored As Label
    Friend WithEvents lblIncluded As Label
    Friend WithEvents lstIgnored As ListBox
    Friend WithEvents lstMerged As ListBox
    Friend WithEvents lstIncluded As ListBox
    Friend WithEvents lblClasses As Label
    Friend WithEvents lblAddAll As Label
    Friend WithEvents cmdAddAll As Button
End Class
