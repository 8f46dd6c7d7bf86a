<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSplitCompetition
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
        Me.cmdSplit = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cboClass = New System.Windows.Forms.ComboBox()
        Me.cboMedium = New System.Windows.Forms.ComboBox()
        Me.lblMedium = New System.Windows.Forms.Label()
        Me.lblMove = New System.Windows.Forms.Label()
        Me.btnMarked = New System.Windows.Forms.RadioButton()
        Me.btnNotMarked = New System.Windows.Forms.RadioButton()
        Me.btnScoreIs = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboScoreType = New System.Windows.Forms.ComboBox()
        Me.txtScore = New System.Windows.Forms.TextBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkRemoveQualifiers = New System.Windows.Forms.CheckBox()
        Me.btnSelected = New System.Windows.Forms.RadioButton()
        Me.btnNotSelected = New System.Windows.Forms.RadioButton()
        Me.btnNotAccepted = New System.Windows.Forms.RadioButton()
        Me.btnAccepted = New System.Windows.Forms.RadioButton()
        Me.lnkShowAbout = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        '
        'cmdSplit
        '
        Me.cmdSplit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSplit.Location = New System.Drawing.Point(279, 239)
        Me.cmdSplit.Name = "cmdSplit"
        Me.cmdSplit.Size = New System.Drawing.Size(75, 23)
        Me.cmdSplit.TabIndex = 14
        Me.cmdSplit.Text = "Split"
        Me.cmdSplit.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.CausesValidation = False
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(12, 239)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(81, 23)
        Me.cmdCancel.TabIndex = 12
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cboClass
        '
        Me.cboClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClass.FormattingEnabled = True
        Me.cboClass.Location = New System.Drawing.Point(121, 68)
        Me.cboClass.Name = "cboClass"
        Me.cboClass.Size = New System.Drawing.Size(195, 21)
        Me.cboClass.TabIndex = 4
        '
        'cboMedium
        '
        Me.cboMedium.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMedium.FormattingEnabled = True
        Me.cboMedium.Location = New System.Drawing.Point(62, 6)
        Me.cboMedium.Name = "cboMedium"
        Me.cboMedium.Size = New System.Drawing.Size(119, 21)
        Me.cboMedium.TabIndex = 1
        '
        'lblMedium
        '
        Me.lblMedium.AutoSize = True
        Me.lblMedium.Location = New System.Drawing.Point(12, 9)
        Me.lblMedium.Name = "lblMedium"
        Me.lblMedium.Size = New System.Drawing.Size(44, 13)
        Me.lblMedium.TabIndex = 0
        Me.lblMedium.Text = "Medium"
        '
        'lblMove
        '
        Me.lblMove.AutoSize = True
        Me.lblMove.Location = New System.Drawing.Point(22, 40)
        Me.lblMove.Name = "lblMove"
        Me.lblMove.Size = New System.Drawing.Size(210, 13)
        Me.lblMove.TabIndex = 2
        Me.lblMove.Text = "Move entries to a new competition where..."
        '
        'btnMarked
        '
        Me.btnMarked.AutoSize = True
        Me.btnMarked.Location = New System.Drawing.Point(25, 137)
        Me.btnMarked.Name = "btnMarked"
        Me.btnMarked.Size = New System.Drawing.Size(134, 17)
        Me.btnMarked.TabIndex = 9
        Me.btnMarked.Text = "is marked as held back"
        Me.btnMarked.UseVisualStyleBackColor = True
        '
        'btnNotMarked
        '
        Me.btnNotMarked.AutoSize = True
        Me.btnNotMarked.Location = New System.Drawing.Point(176, 137)
        Me.btnNotMarked.Name = "btnNotMarked"
        Me.btnNotMarked.Size = New System.Drawing.Size(152, 17)
        Me.btnNotMarked.TabIndex = 10
        Me.btnNotMarked.Text = "is not marked as held back"
        Me.btnNotMarked.UseVisualStyleBackColor = True
        '
        'btnScoreIs
        '
        Me.btnScoreIs.AutoSize = True
        Me.btnScoreIs.Checked = True
        Me.btnScoreIs.Location = New System.Drawing.Point(126, 102)
        Me.btnScoreIs.Name = "btnScoreIs"
        Me.btnScoreIs.Size = New System.Drawing.Size(80, 17)
        Me.btnScoreIs.TabIndex = 6
        Me.btnScoreIs.TabStop = True
        Me.btnScoreIs.Text = "has a score"
        Me.btnScoreIs.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(52, 71)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "the class is"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(52, 104)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "and the entry"
        '
        'cboScoreType
        '
        Me.cboScoreType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboScoreType.FormattingEnabled = True
        Me.cboScoreType.Location = New System.Drawing.Point(203, 101)
        Me.cboScoreType.Name = "cboScoreType"
        Me.cboScoreType.Size = New System.Drawing.Size(84, 21)
        Me.cboScoreType.TabIndex = 7
        '
        'txtScore
        '
        Me.txtScore.Location = New System.Drawing.Point(293, 101)
        Me.txtScore.Name = "txtScore"
        Me.txtScore.Size = New System.Drawing.Size(23, 20)
        Me.txtScore.TabIndex = 8
        Me.txtScore.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkRemoveQualifiers
        '
        Me.chkRemoveQualifiers.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkRemoveQualifiers.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkRemoveQualifiers.Location = New System.Drawing.Point(27, 207)
        Me.chkRemoveQualifiers.Name = "chkRemoveQualifiers"
        Me.chkRemoveQualifiers.Size = New System.Drawing.Size(291, 26)
        Me.chkRemoveQualifiers.TabIndex = 11
        Me.chkRemoveQualifiers.Text = "Remove qualifying entries from the exisitng competition"
        Me.chkRemoveQualifiers.UseVisualStyleBackColor = True
        '
        'btnSelected
        '
        Me.btnSelected.AutoSize = True
        Me.btnSelected.Location = New System.Drawing.Point(25, 160)
        Me.btnSelected.Name = "btnSelected"
        Me.btnSelected.Size = New System.Drawing.Size(145, 17)
        Me.btnSelected.TabIndex = 15
        Me.btnSelected.Text = "is marked as pre-selected"
        Me.btnSelected.UseVisualStyleBackColor = True
        '
        'btnNotSelected
        '
        Me.btnNotSelected.AutoSize = True
        Me.btnNotSelected.Location = New System.Drawing.Point(176, 160)
        Me.btnNotSelected.Name = "btnNotSelected"
        Me.btnNotSelected.Size = New System.Drawing.Size(181, 17)
        Me.btnNotSelected.TabIndex = 16
        Me.btnNotSelected.Text = "is not not marked as pre-selected"
        Me.btnNotSelected.UseVisualStyleBackColor = True
        '
        'btnNotAccepted
        '
        Me.btnNotAccepted.AutoSize = True
        Me.btnNotAccepted.Location = New System.Drawing.Point(176, 183)
        Me.btnNotAccepted.Name = "btnNotAccepted"
        Me.btnNotAccepted.Size = New System.Drawing.Size(168, 17)
        Me.btnNotAccepted.TabIndex = 18
        Me.btnNotAccepted.Text = "is not not marked as accepted"
        Me.btnNotAccepted.UseVisualStyleBackColor = True
        '
        'btnAccepted
        '
        Me.btnAccepted.AutoSize = True
        Me.btnAccepted.Location = New System.Drawing.Point(25, 183)
        Me.btnAccepted.Name = "btnAccepted"
        Me.btnAccepted.Size = New System.Drawing.Size(132, 17)
        Me.btnAccepted.TabIndex = 17
        Me.btnAccepted.Text = "is marked as accepted"
        Me.btnAccepted.UseVisualStyleBackColor = True
        '
        'lnkShowAbout
        '
        Me.lnkShowAbout.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkShowAbout.AutoSize = True
        Me.lnkShowAbout.Location = New System.Drawing.Point(118, 244)
        Me.lnkShowAbout.Name = "lnkShowAbout"
        Me.lnkShowAbout.Size = New System.Drawing.Size(81, 13)
        Me.lnkShowAbout.TabIndex = 19
        Me.lnkShowAbout.TabStop = True
        Me.lnkShowAbout.Text = "About this page"
        '
        'frmSplitCompetition
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(369, 274)
        Me.Controls.Add(Me.lnkShowAbout)
        Me.Controls.Add(Me.btnNotAccepted)
        Me.Controls.Add(Me.btnAccepted)
        Me.Controls.Add(Me.btnNotSelected)
        Me.Controls.Add(Me.btnSelected)
        Me.Controls.Add(Me.chkRemoveQualifiers)
        Me.Controls.Add(Me.txtScore)
        Me.Controls.Add(Me.cboScoreType)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnScoreIs)
        Me.Controls.Add(Me.btnNotMarked)
        Me.Controls.Add(Me.btnMarked)
        Me.Controls.Add(Me.lblMove)
        Me.Controls.Add(Me.cmdSplit)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cboClass)
        Me.Controls.Add(Me.cboMedium)
        Me.Controls.Add(Me.lblMedium)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSplitCompetition"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmSplitCompetition"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdSplit As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cboClass As System.Windows.Forms.ComboBox
    Friend WithEvents cboMedium As System.Windows.Forms.ComboBox
    Friend WithEvents lblMedium As System.Windows.Forms.Label
    Friend WithEvents lblMove As System.Windows.Forms.Label
    Friend WithEvents btnMarked As System.Windows.Forms.RadioButton
    Friend WithEvents btnNotMarked As System.Windows.Forms.RadioButton
    Friend WithEvents btnScoreIs As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboScoreType As System.Windows.Forms.ComboBox
    Friend WithEvents txtScore As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents chkRemoveQualifiers As System.Windows.Forms.CheckBox
    Friend WithEvents btnSelected As System.Windows.Forms.RadioButton
    Friend WithEvents btnNotSelected As System.Windows.Forms.RadioButton
    Friend WithEvents btnNotAccepted As System.Windows.Forms.RadioButton
    Friend WithEvents btnAccepted As System.Windows.Forms.RadioButton
    Friend WithEvents lnkShowAbout As LinkLabel
End Class
