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
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.grpPreferences = New System.Windows.Forms.GroupBox()
        Me.cmdPrefOptions = New System.Windows.Forms.Button()
        Me.lblPrefOptions = New System.Windows.Forms.Label()
        Me.lnkShowAbout = New System.Windows.Forms.LinkLabel()
        Me.grpActions = New System.Windows.Forms.GroupBox()
        Me.lblSetSequence = New System.Windows.Forms.Label()
        Me.cmdSetSequence = New System.Windows.Forms.Button()
        Me.cmdEditTitles = New System.Windows.Forms.Button()
        Me.lblEditTitles = New System.Windows.Forms.Label()
        Me.cmdMakeFromDir = New System.Windows.Forms.Button()
        Me.lblMakeFromDir = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.lblDebug = New System.Windows.Forms.Label()
        Me.grpPreferences.SuspendLayout()
        Me.grpActions.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblVersion
        '
        Me.lblVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVersion.Location = New System.Drawing.Point(399, 9)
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
        Me.cboComps.Size = New System.Drawing.Size(434, 21)
        Me.cboComps.TabIndex = 1
        '
        'cmdFinish
        '
        Me.cmdFinish.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdFinish.Location = New System.Drawing.Point(371, 234)
        Me.cmdFinish.Name = "cmdFinish"
        Me.cmdFinish.Size = New System.Drawing.Size(75, 23)
        Me.cmdFinish.TabIndex = 5
        Me.cmdFinish.Text = "Finish"
        Me.cmdFinish.UseVisualStyleBackColor = True
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblStatus.AutoSize = True
        Me.lblStatus.ForeColor = System.Drawing.Color.Blue
        Me.lblStatus.Location = New System.Drawing.Point(110, 239)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(71, 13)
        Me.lblStatus.TabIndex = 4
        Me.lblStatus.Text = "Not operating"
        '
        'grpPreferences
        '
        Me.grpPreferences.Controls.Add(Me.cmdPrefOptions)
        Me.grpPreferences.Controls.Add(Me.lblPrefOptions)
        Me.grpPreferences.Location = New System.Drawing.Point(15, 77)
        Me.grpPreferences.Name = "grpPreferences"
        Me.grpPreferences.Size = New System.Drawing.Size(207, 145)
        Me.grpPreferences.TabIndex = 2
        Me.grpPreferences.TabStop = False
        Me.grpPreferences.Text = "Set preferences"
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
        Me.lblPrefOptions.Size = New System.Drawing.Size(106, 13)
        Me.lblPrefOptions.TabIndex = 0
        Me.lblPrefOptions.Text = "Change your settings"
        '
        'lnkShowAbout
        '
        Me.lnkShowAbout.AutoSize = True
        Me.lnkShowAbout.Location = New System.Drawing.Point(112, 363)
        Me.lnkShowAbout.Name = "lnkShowAbout"
        Me.lnkShowAbout.Size = New System.Drawing.Size(81, 13)
        Me.lnkShowAbout.TabIndex = 57
        Me.lnkShowAbout.TabStop = True
        Me.lnkShowAbout.Text = "About this page"
        '
        'grpActions
        '
        Me.grpActions.Controls.Add(Me.lblSetSequence)
        Me.grpActions.Controls.Add(Me.cmdSetSequence)
        Me.grpActions.Controls.Add(Me.cmdEditTitles)
        Me.grpActions.Controls.Add(Me.lblEditTitles)
        Me.grpActions.Controls.Add(Me.cmdMakeFromDir)
        Me.grpActions.Controls.Add(Me.lblMakeFromDir)
        Me.grpActions.Location = New System.Drawing.Point(239, 77)
        Me.grpActions.Name = "grpActions"
        Me.grpActions.Size = New System.Drawing.Size(207, 145)
        Me.grpActions.TabIndex = 3
        Me.grpActions.TabStop = False
        Me.grpActions.Text = "Create a show from image files"
        '
        'lblSetSequence
        '
        Me.lblSetSequence.AutoSize = True
        Me.lblSetSequence.Location = New System.Drawing.Point(17, 110)
        Me.lblSetSequence.Name = "lblSetSequence"
        Me.lblSetSequence.Size = New System.Drawing.Size(91, 13)
        Me.lblSetSequence.TabIndex = 4
        Me.lblSetSequence.Text = "Set the sequence"
        '
        'cmdSetSequence
        '
        Me.cmdSetSequence.Location = New System.Drawing.Point(158, 105)
        Me.cmdSetSequence.Name = "cmdSetSequence"
        Me.cmdSetSequence.Size = New System.Drawing.Size(32, 23)
        Me.cmdSetSequence.TabIndex = 5
        Me.cmdSetSequence.UseVisualStyleBackColor = True
        '
        'cmdEditTitles
        '
        Me.cmdEditTitles.Enabled = False
        Me.cmdEditTitles.Location = New System.Drawing.Point(158, 66)
        Me.cmdEditTitles.Name = "cmdEditTitles"
        Me.cmdEditTitles.Size = New System.Drawing.Size(32, 23)
        Me.cmdEditTitles.TabIndex = 3
        Me.cmdEditTitles.UseVisualStyleBackColor = True
        '
        'lblEditTitles
        '
        Me.lblEditTitles.AutoSize = True
        Me.lblEditTitles.Location = New System.Drawing.Point(17, 71)
        Me.lblEditTitles.Name = "lblEditTitles"
        Me.lblEditTitles.Size = New System.Drawing.Size(144, 13)
        Me.lblEditTitles.TabIndex = 2
        Me.lblEditTitles.Text = "Edit titles and remove images"
        '
        'cmdMakeFromDir
        '
        Me.cmdMakeFromDir.Location = New System.Drawing.Point(158, 28)
        Me.cmdMakeFromDir.Name = "cmdMakeFromDir"
        Me.cmdMakeFromDir.Size = New System.Drawing.Size(32, 23)
        Me.cmdMakeFromDir.TabIndex = 1
        Me.cmdMakeFromDir.UseVisualStyleBackColor = True
        '
        'lblMakeFromDir
        '
        Me.lblMakeFromDir.AutoSize = True
        Me.lblMakeFromDir.Location = New System.Drawing.Point(17, 33)
        Me.lblMakeFromDir.Name = "lblMakeFromDir"
        Me.lblMakeFromDir.Size = New System.Drawing.Size(90, 13)
        Me.lblMakeFromDir.TabIndex = 0
        Me.lblMakeFromDir.Text = "Create from folder"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(12, 239)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(81, 13)
        Me.LinkLabel1.TabIndex = 58
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "About this page"
        '
        'lblDebug
        '
        Me.lblDebug.AutoSize = True
        Me.lblDebug.ForeColor = System.Drawing.Color.Red
        Me.lblDebug.Location = New System.Drawing.Point(0, 0)
        Me.lblDebug.Name = "lblDebug"
        Me.lblDebug.Size = New System.Drawing.Size(170, 13)
        Me.lblDebug.TabIndex = 59
        Me.lblDebug.Text = "Debug Mode - set off with Settings"
        '
        'frmAction
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(462, 270)
        Me.Controls.Add(Me.lblDebug)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.grpActions)
        Me.Controls.Add(Me.lnkShowAbout)
        Me.Controls.Add(Me.grpPreferences)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.cmdFinish)
        Me.Controls.Add(Me.cboComps)
        Me.Controls.Add(Me.lblVersion)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmAction"
        Me.Text = "frmAction"
        Me.grpPreferences.ResumeLayout(False)
        Me.grpPreferences.PerformLayout()
        Me.grpActions.ResumeLayout(False)
        Me.grpActions.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblVersion As Label
    Friend WithEvents cboComps As ComboBox
    Friend WithEvents cmdFinish As Button
    Friend WithEvents lblStatus As Label
    Friend WithEvents ToolTip As ToolTip
    Friend WithEvents grpPreferences As GroupBox
    Friend WithEvents cmdPrefOptions As Button
    Friend WithEvents lblPrefOptions As Label
    Friend WithEvents lnkShowAbout As LinkLabel
    Friend WithEvents grpActions As GroupBox
    Friend WithEvents cmdEditTitles As Button
    Friend WithEvents lblEditTitles As Label
    Friend WithEvents cmdMakeFromDir As Button
    Friend WithEvents lblMakeFromDir As Label
    Friend WithEvents lblSetSequence As Label
    Friend WithEvents cmdSetSequence As Button
    Friend WithEvents LinkLabel1 As LinkLabel
    Friend WithEvents lblDebug As Label
End Class
