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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.cboComps = New System.Windows.Forms.ComboBox()
        Me.cmdFinish = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.lnkShowAbout = New System.Windows.Forms.LinkLabel()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.grpPreferences = New System.Windows.Forms.GroupBox()
        Me.cmdPrefPresOpts = New System.Windows.Forms.Button()
        Me.lblPrefPresOpts = New System.Windows.Forms.Label()
        Me.cmdPrefResetScores = New System.Windows.Forms.Button()
        Me.cmdPrefOptions = New System.Windows.Forms.Button()
        Me.lblPrefOptions = New System.Windows.Forms.Label()
        Me.lblPrefScoring = New System.Windows.Forms.Label()
        Me.grpShow = New System.Windows.Forms.GroupBox()
        Me.cmdShowExclude = New System.Windows.Forms.Button()
        Me.lblShowExclude = New System.Windows.Forms.Label()
        Me.btnShowAlign = New System.Windows.Forms.Button()
        Me.lblShowAlign = New System.Windows.Forms.Label()
        Me.cmdShowCombineClasses = New System.Windows.Forms.Button()
        Me.lblShowCombine = New System.Windows.Forms.Label()
        Me.cmdShowSplit = New System.Windows.Forms.Button()
        Me.cmdShowShow = New System.Windows.Forms.Button()
        Me.lblShowSplit = New System.Windows.Forms.Label()
        Me.lblShowShow = New System.Windows.Forms.Label()
        Me.grpResults = New System.Windows.Forms.GroupBox()
        Me.cmdResultsViewAll = New System.Windows.Forms.Button()
        Me.cmdResultsPrint = New System.Windows.Forms.Button()
        Me.cmdResultsOnScreen = New System.Windows.Forms.Button()
        Me.lblResultsViewAll = New System.Windows.Forms.Label()
        Me.lblResultsOnScreen = New System.Windows.Forms.Label()
        Me.lblResultsPrint = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lblDebug = New System.Windows.Forms.Label()
        Me.grpPreferences.SuspendLayout()
        Me.grpShow.SuspendLayout()
        Me.grpResults.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblVersion
        '
        Me.lblVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVersion.Location = New System.Drawing.Point(653, 9)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(47, 23)
        Me.lblVersion.TabIndex = 0
        Me.lblVersion.Text = "V 1.1.99"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboComps
        '
        Me.cboComps.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboComps.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboComps.FormattingEnabled = True
        Me.cboComps.Location = New System.Drawing.Point(12, 35)
        Me.cboComps.Name = "cboComps"
        Me.cboComps.Size = New System.Drawing.Size(688, 21)
        Me.cboComps.TabIndex = 1
        '
        'cmdFinish
        '
        Me.cmdFinish.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdFinish.Location = New System.Drawing.Point(629, 292)
        Me.cmdFinish.Name = "cmdFinish"
        Me.cmdFinish.Size = New System.Drawing.Size(75, 23)
        Me.cmdFinish.TabIndex = 7
        Me.cmdFinish.Text = "Finish"
        Me.cmdFinish.UseVisualStyleBackColor = True
        '
        'lnkShowAbout
        '
        Me.lnkShowAbout.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkShowAbout.AutoSize = True
        Me.lnkShowAbout.Location = New System.Drawing.Point(12, 297)
        Me.lnkShowAbout.Name = "lnkShowAbout"
        Me.lnkShowAbout.Size = New System.Drawing.Size(81, 13)
        Me.lnkShowAbout.TabIndex = 5
        Me.lnkShowAbout.TabStop = True
        Me.lnkShowAbout.Text = "About this page"
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStatus.BackColor = System.Drawing.SystemColors.Control
        Me.lblStatus.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblStatus.Location = New System.Drawing.Point(135, 294)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(463, 18)
        Me.lblStatus.TabIndex = 6
        Me.lblStatus.Text = "Idle"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpPreferences
        '
        Me.grpPreferences.Controls.Add(Me.cmdPrefPresOpts)
        Me.grpPreferences.Controls.Add(Me.lblPrefPresOpts)
        Me.grpPreferences.Controls.Add(Me.cmdPrefResetScores)
        Me.grpPreferences.Controls.Add(Me.cmdPrefOptions)
        Me.grpPreferences.Controls.Add(Me.lblPrefOptions)
        Me.grpPreferences.Controls.Add(Me.lblPrefScoring)
        Me.grpPreferences.Location = New System.Drawing.Point(12, 75)
        Me.grpPreferences.Name = "grpPreferences"
        Me.grpPreferences.Size = New System.Drawing.Size(207, 204)
        Me.grpPreferences.TabIndex = 2
        Me.grpPreferences.TabStop = False
        Me.grpPreferences.Text = "Options"
        '
        'cmdPrefPresOpts
        '
        Me.cmdPrefPresOpts.Location = New System.Drawing.Point(158, 62)
        Me.cmdPrefPresOpts.Name = "cmdPrefPresOpts"
        Me.cmdPrefPresOpts.Size = New System.Drawing.Size(32, 23)
        Me.cmdPrefPresOpts.TabIndex = 3
        Me.cmdPrefPresOpts.UseVisualStyleBackColor = True
        '
        'lblPrefPresOpts
        '
        Me.lblPrefPresOpts.AutoSize = True
        Me.lblPrefPresOpts.Location = New System.Drawing.Point(17, 67)
        Me.lblPrefPresOpts.Name = "lblPrefPresOpts"
        Me.lblPrefPresOpts.Size = New System.Drawing.Size(103, 13)
        Me.lblPrefPresOpts.TabIndex = 2
        Me.lblPrefPresOpts.Text = "Presentation options"
        '
        'cmdPrefResetScores
        '
        Me.cmdPrefResetScores.Location = New System.Drawing.Point(158, 130)
        Me.cmdPrefResetScores.Name = "cmdPrefResetScores"
        Me.cmdPrefResetScores.Size = New System.Drawing.Size(32, 23)
        Me.cmdPrefResetScores.TabIndex = 7
        Me.cmdPrefResetScores.UseVisualStyleBackColor = True
        '
        'cmdPrefOptions
        '
        Me.cmdPrefOptions.Location = New System.Drawing.Point(158, 28)
        Me.cmdPrefOptions.Name = "cmdPrefOptions"
        Me.cmdPrefOptions.Size = New System.Drawing.Size(32, 23)
        Me.cmdPrefOptions.TabIndex = 1
        Me.cmdPrefOptions.UseVisualStyleBackColor = True
        '
        'lblPrefOptions
        '
        Me.lblPrefOptions.AutoSize = True
        Me.lblPrefOptions.Location = New System.Drawing.Point(17, 33)
        Me.lblPrefOptions.Name = "lblPrefOptions"
        Me.lblPrefOptions.Size = New System.Drawing.Size(101, 13)
        Me.lblPrefOptions.TabIndex = 0
        Me.lblPrefOptions.Text = "PhotoComp settings"
        '
        'lblPrefScoring
        '
        Me.lblPrefScoring.AutoSize = True
        Me.lblPrefScoring.Location = New System.Drawing.Point(17, 135)
        Me.lblPrefScoring.Name = "lblPrefScoring"
        Me.lblPrefScoring.Size = New System.Drawing.Size(71, 13)
        Me.lblPrefScoring.TabIndex = 6
        Me.lblPrefScoring.Text = "Reset Scores"
        '
        'grpShow
        '
        Me.grpShow.Controls.Add(Me.cmdShowExclude)
        Me.grpShow.Controls.Add(Me.lblShowExclude)
        Me.grpShow.Controls.Add(Me.btnShowAlign)
        Me.grpShow.Controls.Add(Me.lblShowAlign)
        Me.grpShow.Controls.Add(Me.cmdShowCombineClasses)
        Me.grpShow.Controls.Add(Me.lblShowCombine)
        Me.grpShow.Controls.Add(Me.cmdShowSplit)
        Me.grpShow.Controls.Add(Me.cmdShowShow)
        Me.grpShow.Controls.Add(Me.lblShowSplit)
        Me.grpShow.Controls.Add(Me.lblShowShow)
        Me.grpShow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpShow.Location = New System.Drawing.Point(247, 75)
        Me.grpShow.Name = "grpShow"
        Me.grpShow.Size = New System.Drawing.Size(207, 204)
        Me.grpShow.TabIndex = 3
        Me.grpShow.TabStop = False
        Me.grpShow.Text = "Show"
        '
        'cmdShowExclude
        '
        Me.cmdShowExclude.Location = New System.Drawing.Point(159, 164)
        Me.cmdShowExclude.Name = "cmdShowExclude"
        Me.cmdShowExclude.Size = New System.Drawing.Size(32, 23)
        Me.cmdShowExclude.TabIndex = 9
        Me.cmdShowExclude.UseVisualStyleBackColor = True
        '
        'lblShowExclude
        '
        Me.lblShowExclude.AutoSize = True
        Me.lblShowExclude.Location = New System.Drawing.Point(16, 169)
        Me.lblShowExclude.Name = "lblShowExclude"
        Me.lblShowExclude.Size = New System.Drawing.Size(79, 13)
        Me.lblShowExclude.TabIndex = 8
        Me.lblShowExclude.Text = "Exclude entries"
        '
        'btnShowAlign
        '
        Me.btnShowAlign.Location = New System.Drawing.Point(159, 62)
        Me.btnShowAlign.Name = "btnShowAlign"
        Me.btnShowAlign.Size = New System.Drawing.Size(32, 23)
        Me.btnShowAlign.TabIndex = 3
        Me.btnShowAlign.UseVisualStyleBackColor = True
        '
        'lblShowAlign
        '
        Me.lblShowAlign.AutoSize = True
        Me.lblShowAlign.Location = New System.Drawing.Point(16, 67)
        Me.lblShowAlign.Name = "lblShowAlign"
        Me.lblShowAlign.Size = New System.Drawing.Size(92, 13)
        Me.lblShowAlign.TabIndex = 2
        Me.lblShowAlign.Text = "Align the projector"
        '
        'cmdShowCombineClasses
        '
        Me.cmdShowCombineClasses.Location = New System.Drawing.Point(159, 130)
        Me.cmdShowCombineClasses.Name = "cmdShowCombineClasses"
        Me.cmdShowCombineClasses.Size = New System.Drawing.Size(32, 23)
        Me.cmdShowCombineClasses.TabIndex = 7
        Me.cmdShowCombineClasses.UseVisualStyleBackColor = True
        '
        'lblShowCombine
        '
        Me.lblShowCombine.AutoSize = True
        Me.lblShowCombine.Location = New System.Drawing.Point(16, 135)
        Me.lblShowCombine.Name = "lblShowCombine"
        Me.lblShowCombine.Size = New System.Drawing.Size(86, 13)
        Me.lblShowCombine.TabIndex = 6
        Me.lblShowCombine.Text = "Combine classes"
        '
        'cmdShowSplit
        '
        Me.cmdShowSplit.Location = New System.Drawing.Point(159, 96)
        Me.cmdShowSplit.Name = "cmdShowSplit"
        Me.cmdShowSplit.Size = New System.Drawing.Size(32, 23)
        Me.cmdShowSplit.TabIndex = 5
        Me.cmdShowSplit.UseVisualStyleBackColor = True
        '
        'cmdShowShow
        '
        Me.cmdShowShow.Location = New System.Drawing.Point(159, 28)
        Me.cmdShowShow.Name = "cmdShowShow"
        Me.cmdShowShow.Size = New System.Drawing.Size(32, 23)
        Me.cmdShowShow.TabIndex = 1
        Me.cmdShowShow.UseVisualStyleBackColor = True
        '
        'lblShowSplit
        '
        Me.lblShowSplit.AutoSize = True
        Me.lblShowSplit.Location = New System.Drawing.Point(16, 101)
        Me.lblShowSplit.Name = "lblShowSplit"
        Me.lblShowSplit.Size = New System.Drawing.Size(102, 13)
        Me.lblShowSplit.TabIndex = 4
        Me.lblShowSplit.Text = "Split the competition"
        '
        'lblShowShow
        '
        Me.lblShowShow.AutoSize = True
        Me.lblShowShow.Location = New System.Drawing.Point(16, 33)
        Me.lblShowShow.Name = "lblShowShow"
        Me.lblShowShow.Size = New System.Drawing.Size(107, 13)
        Me.lblShowShow.TabIndex = 0
        Me.lblShowShow.Text = "Show the competiton"
        '
        'grpResults
        '
        Me.grpResults.Controls.Add(Me.cmdResultsViewAll)
        Me.grpResults.Controls.Add(Me.cmdResultsPrint)
        Me.grpResults.Controls.Add(Me.cmdResultsOnScreen)
        Me.grpResults.Controls.Add(Me.lblResultsViewAll)
        Me.grpResults.Controls.Add(Me.lblResultsOnScreen)
        Me.grpResults.Controls.Add(Me.lblResultsPrint)
        Me.grpResults.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpResults.Location = New System.Drawing.Point(482, 75)
        Me.grpResults.Name = "grpResults"
        Me.grpResults.Size = New System.Drawing.Size(207, 204)
        Me.grpResults.TabIndex = 4
        Me.grpResults.TabStop = False
        Me.grpResults.Text = "Results"
        '
        'cmdResultsViewAll
        '
        Me.cmdResultsViewAll.Location = New System.Drawing.Point(158, 130)
        Me.cmdResultsViewAll.Name = "cmdResultsViewAll"
        Me.cmdResultsViewAll.Size = New System.Drawing.Size(32, 23)
        Me.cmdResultsViewAll.TabIndex = 3
        Me.cmdResultsViewAll.UseVisualStyleBackColor = True
        '
        'cmdResultsPrint
        '
        Me.cmdResultsPrint.Location = New System.Drawing.Point(158, 164)
        Me.cmdResultsPrint.Name = "cmdResultsPrint"
        Me.cmdResultsPrint.Size = New System.Drawing.Size(32, 23)
        Me.cmdResultsPrint.TabIndex = 5
        Me.cmdResultsPrint.UseVisualStyleBackColor = True
        '
        'cmdResultsOnScreen
        '
        Me.cmdResultsOnScreen.Location = New System.Drawing.Point(158, 28)
        Me.cmdResultsOnScreen.Name = "cmdResultsOnScreen"
        Me.cmdResultsOnScreen.Size = New System.Drawing.Size(32, 23)
        Me.cmdResultsOnScreen.TabIndex = 1
        Me.cmdResultsOnScreen.UseVisualStyleBackColor = True
        '
        'lblResultsViewAll
        '
        Me.lblResultsViewAll.AutoSize = True
        Me.lblResultsViewAll.Location = New System.Drawing.Point(15, 135)
        Me.lblResultsViewAll.Name = "lblResultsViewAll"
        Me.lblResultsViewAll.Size = New System.Drawing.Size(77, 13)
        Me.lblResultsViewAll.TabIndex = 2
        Me.lblResultsViewAll.Text = "View all entries"
        '
        'lblResultsOnScreen
        '
        Me.lblResultsOnScreen.AutoSize = True
        Me.lblResultsOnScreen.Location = New System.Drawing.Point(15, 33)
        Me.lblResultsOnScreen.Name = "lblResultsOnScreen"
        Me.lblResultsOnScreen.Size = New System.Drawing.Size(117, 13)
        Me.lblResultsOnScreen.TabIndex = 0
        Me.lblResultsOnScreen.Text = "Show results on screen"
        '
        'lblResultsPrint
        '
        Me.lblResultsPrint.AutoSize = True
        Me.lblResultsPrint.Location = New System.Drawing.Point(15, 169)
        Me.lblResultsPrint.Name = "lblResultsPrint"
        Me.lblResultsPrint.Size = New System.Drawing.Size(61, 13)
        Me.lblResultsPrint.TabIndex = 4
        Me.lblResultsPrint.Text = "Print results"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(126, 294)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'lblDebug
        '
        Me.lblDebug.AutoSize = True
        Me.lblDebug.ForeColor = System.Drawing.Color.Red
        Me.lblDebug.Location = New System.Drawing.Point(0, 0)
        Me.lblDebug.Name = "lblDebug"
        Me.lblDebug.Size = New System.Drawing.Size(170, 13)
        Me.lblDebug.TabIndex = 10
        Me.lblDebug.Text = "Debug Mode - set off with Settings"
        '
        'frmAction
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(716, 328)
        Me.Controls.Add(Me.lblDebug)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.grpPreferences)
        Me.Controls.Add(Me.grpShow)
        Me.Controls.Add(Me.grpResults)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.lnkShowAbout)
        Me.Controls.Add(Me.cmdFinish)
        Me.Controls.Add(Me.cboComps)
        Me.Controls.Add(Me.lblVersion)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmAction"
        Me.Text = "frmAction"
        Me.grpPreferences.ResumeLayout(False)
        Me.grpPreferences.PerformLayout()
        Me.grpShow.ResumeLayout(False)
        Me.grpShow.PerformLayout()
        Me.grpResults.ResumeLayout(False)
        Me.grpResults.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblVersion As Label
    Friend WithEvents cboComps As ComboBox
    Friend WithEvents cmdFinish As Button
    Friend WithEvents ToolTip As ToolTip
    Friend WithEvents lnkShowAbout As LinkLabel
    Friend WithEvents lblStatus As Label
    Friend WithEvents grpPreferences As GroupBox
    Friend WithEvents cmdPrefResetScores As Button
    Friend WithEvents cmdPrefOptions As Button
    Friend WithEvents lblPrefOptions As Label
    Friend WithEvents lblPrefScoring As Label
    Friend WithEvents grpShow As GroupBox
    Friend WithEvents btnShowAlign As Button
    Friend WithEvents lblShowAlign As Label
    Friend WithEvents cmdShowCombineClasses As Button
    Friend WithEvents lblShowCombine As Label
    Friend WithEvents cmdShowSplit As Button
    Friend WithEvents cmdShowShow As Button
    Friend WithEvents lblShowSplit As Label
    Friend WithEvents lblShowShow As Label
    Friend WithEvents grpResults As GroupBox
    Friend WithEvents cmdResultsViewAll As Button
    Friend WithEvents cmdResultsPrint As Button
    Friend WithEvents cmdResultsOnScreen As Button
    Friend WithEvents lblResultsViewAll As Label
    Friend WithEvents lblResultsOnScreen As Label
    Friend WithEvents lblResultsPrint As Label
    Friend WithEvents cmdPrefPresOpts As Button
    Friend WithEvents lblPrefPresOpts As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents cmdShowExclude As Button
    Friend WithEvents lblShowExclude As Label
    Friend WithEvents lblDebug As Label
End Class
