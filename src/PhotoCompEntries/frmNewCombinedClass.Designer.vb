<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNewCombinedClass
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
        Me.lblDescLit = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.pnlAwards = New System.Windows.Forms.Panel()
        Me.chkAwdReset = New System.Windows.Forms.CheckBox()
        Me.lblAwards = New System.Windows.Forms.Label()
        Me.cmdAwards = New System.Windows.Forms.Button()
        Me.pnlScores = New System.Windows.Forms.Panel()
        Me.lblScore = New System.Windows.Forms.Label()
        Me.txtMaxScore = New System.Windows.Forms.TextBox()
        Me.chkHalfMarks = New System.Windows.Forms.CheckBox()
        Me.chkAwards = New System.Windows.Forms.CheckBox()
        Me.chkRecordScores = New System.Windows.Forms.CheckBox()
        Me.lnkAboutThisPage = New System.Windows.Forms.LinkLabel()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblClassName = New System.Windows.Forms.Label()
        Me.chkVirtual = New System.Windows.Forms.CheckBox()
        Me.pnlAwards.SuspendLayout()
        Me.pnlScores.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblDescLit
        '
        Me.lblDescLit.AutoSize = True
        Me.lblDescLit.Location = New System.Drawing.Point(14, 52)
        Me.lblDescLit.Name = "lblDescLit"
        Me.lblDescLit.Size = New System.Drawing.Size(58, 13)
        Me.lblDescLit.TabIndex = 1
        Me.lblDescLit.Text = "Descripton"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(90, 49)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(555, 20)
        Me.txtDescription.TabIndex = 2
        '
        'pnlAwards
        '
        Me.pnlAwards.Controls.Add(Me.chkAwdReset)
        Me.pnlAwards.Controls.Add(Me.lblAwards)
        Me.pnlAwards.Controls.Add(Me.cmdAwards)
        Me.pnlAwards.Location = New System.Drawing.Point(220, 108)
        Me.pnlAwards.Name = "pnlAwards"
        Me.pnlAwards.Size = New System.Drawing.Size(243, 27)
        Me.pnlAwards.TabIndex = 6
        Me.pnlAwards.Visible = False
        '
        'chkAwdReset
        '
        Me.chkAwdReset.AutoSize = True
        Me.chkAwdReset.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAwdReset.Location = New System.Drawing.Point(123, 6)
        Me.chkAwdReset.Name = "chkAwdReset"
        Me.chkAwdReset.Size = New System.Drawing.Size(111, 17)
        Me.chkAwdReset.TabIndex = 2
        Me.chkAwdReset.Text = "Make all available"
        Me.chkAwdReset.UseVisualStyleBackColor = True
        '
        'lblAwards
        '
        Me.lblAwards.AutoSize = True
        Me.lblAwards.Location = New System.Drawing.Point(3, 7)
        Me.lblAwards.Name = "lblAwards"
        Me.lblAwards.Size = New System.Drawing.Size(75, 13)
        Me.lblAwards.TabIndex = 0
        Me.lblAwards.Text = "Define awards"
        '
        'cmdAwards
        '
        Me.cmdAwards.Location = New System.Drawing.Point(84, 2)
        Me.cmdAwards.Name = "cmdAwards"
        Me.cmdAwards.Size = New System.Drawing.Size(33, 23)
        Me.cmdAwards.TabIndex = 1
        Me.cmdAwards.UseVisualStyleBackColor = True
        '
        'pnlScores
        '
        Me.pnlScores.Controls.Add(Me.lblScore)
        Me.pnlScores.Controls.Add(Me.txtMaxScore)
        Me.pnlScores.Controls.Add(Me.chkHalfMarks)
        Me.pnlScores.Location = New System.Drawing.Point(220, 79)
        Me.pnlScores.Name = "pnlScores"
        Me.pnlScores.Size = New System.Drawing.Size(222, 27)
        Me.pnlScores.TabIndex = 4
        Me.pnlScores.Visible = False
        '
        'lblScore
        '
        Me.lblScore.AutoSize = True
        Me.lblScore.Location = New System.Drawing.Point(3, 6)
        Me.lblScore.Name = "lblScore"
        Me.lblScore.Size = New System.Drawing.Size(65, 13)
        Me.lblScore.TabIndex = 0
        Me.lblScore.Text = "Score out of"
        Me.lblScore.Visible = False
        '
        'txtMaxScore
        '
        Me.txtMaxScore.Location = New System.Drawing.Point(74, 3)
        Me.txtMaxScore.Name = "txtMaxScore"
        Me.txtMaxScore.Size = New System.Drawing.Size(28, 20)
        Me.txtMaxScore.TabIndex = 1
        '
        'chkHalfMarks
        '
        Me.chkHalfMarks.AutoSize = True
        Me.chkHalfMarks.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkHalfMarks.Location = New System.Drawing.Point(108, 6)
        Me.chkHalfMarks.Name = "chkHalfMarks"
        Me.chkHalfMarks.Size = New System.Drawing.Size(96, 17)
        Me.chkHalfMarks.TabIndex = 2
        Me.chkHalfMarks.Text = "Use half marks"
        Me.chkHalfMarks.UseVisualStyleBackColor = True
        '
        'chkAwards
        '
        Me.chkAwards.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAwards.Location = New System.Drawing.Point(17, 113)
        Me.chkAwards.Name = "chkAwards"
        Me.chkAwards.Size = New System.Drawing.Size(162, 19)
        Me.chkAwards.TabIndex = 5
        Me.chkAwards.Text = "Give awards "
        Me.chkAwards.UseVisualStyleBackColor = True
        '
        'chkRecordScores
        '
        Me.chkRecordScores.AutoSize = True
        Me.chkRecordScores.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkRecordScores.Location = New System.Drawing.Point(17, 84)
        Me.chkRecordScores.Name = "chkRecordScores"
        Me.chkRecordScores.Size = New System.Drawing.Size(162, 17)
        Me.chkRecordScores.TabIndex = 3
        Me.chkRecordScores.Text = "Record scores for this class?"
        Me.chkRecordScores.UseVisualStyleBackColor = True
        '
        'lnkAboutThisPage
        '
        Me.lnkAboutThisPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkAboutThisPage.AutoSize = True
        Me.lnkAboutThisPage.Location = New System.Drawing.Point(111, 153)
        Me.lnkAboutThisPage.Name = "lnkAboutThisPage"
        Me.lnkAboutThisPage.Size = New System.Drawing.Size(81, 13)
        Me.lnkAboutThisPage.TabIndex = 8
        Me.lnkAboutThisPage.TabStop = True
        Me.lnkAboutThisPage.Text = "About this page"
        '
        'cmdApply
        '
        Me.cmdApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdApply.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdApply.Location = New System.Drawing.Point(572, 148)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 9
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(17, 148)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(79, 23)
        Me.cmdCancel.TabIndex = 7
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'lblClassName
        '
        Me.lblClassName.AutoSize = True
        Me.lblClassName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClassName.Location = New System.Drawing.Point(14, 19)
        Me.lblClassName.Name = "lblClassName"
        Me.lblClassName.Size = New System.Drawing.Size(45, 13)
        Me.lblClassName.TabIndex = 0
        Me.lblClassName.Text = "Label1"
        '
        'chkVirtual
        '
        Me.chkVirtual.AutoSize = True
        Me.chkVirtual.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkVirtual.Checked = True
        Me.chkVirtual.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVirtual.Location = New System.Drawing.Point(561, 85)
        Me.chkVirtual.Name = "chkVirtual"
        Me.chkVirtual.Size = New System.Drawing.Size(84, 17)
        Me.chkVirtual.TabIndex = 10
        Me.chkVirtual.Text = "Make virtual"
        Me.chkVirtual.UseVisualStyleBackColor = True
        '
        'frmNewCombinedClass
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(664, 183)
        Me.Controls.Add(Me.chkVirtual)
        Me.Controls.Add(Me.lblClassName)
        Me.Controls.Add(Me.lnkAboutThisPage)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.pnlAwards)
        Me.Controls.Add(Me.pnlScores)
        Me.Controls.Add(Me.chkAwards)
        Me.Controls.Add(Me.chkRecordScores)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.lblDescLit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmNewCombinedClass"
        Me.Text = "frmNewCombinedClass"
        Me.pnlAwards.ResumeLayout(False)
        Me.pnlAwards.PerformLayout()
        Me.pnlScores.ResumeLayout(False)
        Me.pnlScores.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblDescLit As Label
    Friend WithEvents txtDescription As TextBox
    Friend WithEvents pnlAwards As Panel
    Friend WithEvents lblAwards As Label
    Friend WithEvents cmdAwards As Button
    Friend WithEvents pnlScores As Panel
    Friend WithEvents lblScore As Label
    Friend WithEvents txtMaxScore As TextBox
    Friend WithEvents chkHalfMarks As CheckBox
    Friend WithEvents chkAwards As CheckBox
    Friend WithEvents chkRecordScores As CheckBox
    Friend WithEvents lnkAboutThisPage As LinkLabel
    Friend WithEvents cmdApply As Button
    Friend WithEvents cmdCancel As Button
    Friend WithEvents ToolTip As ToolTip
    Friend WithEvents lblClassName As Label
    Friend WithEvents chkAwdReset As CheckBox
    Friend WithEvents chkVirtual As CheckBox
End Class
