<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmLeagueClassSpec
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
        Me.lblName = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.chkIgnore = New System.Windows.Forms.CheckBox()
        Me.lblMergeWith = New System.Windows.Forms.Label()
        Me.cboMergeWith = New System.Windows.Forms.ComboBox()
        Me.btnPoints = New System.Windows.Forms.RadioButton()
        Me.btnScore = New System.Windows.Forms.RadioButton()
        Me.btnBoth = New System.Windows.Forms.RadioButton()
        Me.chkHalfMarks = New System.Windows.Forms.CheckBox()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Location = New System.Drawing.Point(12, 12)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(65, 13)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "Class name"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(110, 9)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(250, 20)
        Me.txtName.TabIndex = 1
        '
        'chkIgnore
        '
        Me.chkIgnore.AutoSize = True
        Me.chkIgnore.Location = New System.Drawing.Point(12, 40)
        Me.chkIgnore.Name = "chkIgnore"
        Me.chkIgnore.Size = New System.Drawing.Size(250, 17)
        Me.chkIgnore.TabIndex = 2
        Me.chkIgnore.Text = "Leave this class out of the league"
        '
        'lblMergeWith
        '
        Me.lblMergeWith.AutoSize = True
        Me.lblMergeWith.Location = New System.Drawing.Point(12, 68)
        Me.lblMergeWith.Name = "lblMergeWith"
        Me.lblMergeWith.Size = New System.Drawing.Size(65, 13)
        Me.lblMergeWith.TabIndex = 3
        Me.lblMergeWith.Text = "Merge with"
        '
        'cboMergeWith
        '
        Me.cboMergeWith.Location = New System.Drawing.Point(110, 65)
        Me.cboMergeWith.Name = "cboMergeWith"
        Me.cboMergeWith.Size = New System.Drawing.Size(250, 21)
        Me.cboMergeWith.TabIndex = 4
        '
        'btnPoints
        '
        Me.btnPoints.AutoSize = True
        Me.btnPoints.Location = New System.Drawing.Point(12, 96)
        Me.btnPoints.Name = "btnPoints"
        Me.btnPoints.Size = New System.Drawing.Size(70, 17)
        Me.btnPoints.TabIndex = 5
        Me.btnPoints.Text = "Points"
        '
        'btnScore
        '
        Me.btnScore.AutoSize = True
        Me.btnScore.Location = New System.Drawing.Point(100, 96)
        Me.btnScore.Name = "btnScore"
        Me.btnScore.Size = New System.Drawing.Size(70, 17)
        Me.btnScore.TabIndex = 6
        Me.btnScore.Text = "Score"
        '
        'btnBoth
        '
        Me.btnBoth.AutoSize = True
        Me.btnBoth.Location = New System.Drawing.Point(190, 96)
        Me.btnBoth.Name = "btnBoth"
        Me.btnBoth.Size = New System.Drawing.Size(150, 17)
        Me.btnBoth.TabIndex = 7
        Me.btnBoth.Text = "Points and score"
        '
        'chkHalfMarks
        '
        Me.chkHalfMarks.AutoSize = True
        Me.chkHalfMarks.Location = New System.Drawing.Point(12, 122)
        Me.chkHalfMarks.Name = "chkHalfMarks"
        Me.chkHalfMarks.Size = New System.Drawing.Size(150, 17)
        Me.chkHalfMarks.TabIndex = 8
        Me.chkHalfMarks.Text = "Use half marks"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(12, 152)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 9
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        '
        'cmdApply
        '
        Me.cmdApply.Location = New System.Drawing.Point(285, 152)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 10
        Me.cmdApply.Text = "Apply"
        '
        'frmLeagueClassSpec
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(374, 187)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.chkHalfMarks)
        Me.Controls.Add(Me.btnBoth)
        Me.Controls.Add(Me.btnScore)
        Me.Controls.Add(Me.btnPoints)
        Me.Controls.Add(Me.cboMergeWith)
        Me.Controls.Add(Me.lblMergeWith)
        Me.Controls.Add(Me.chkIgnore)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.lblName)
        Me.Name = "frmLeagueClassSpec"
        Me.Text = "frmLeagueClassSpec"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents chkIgnore As System.Windows.Forms.CheckBox
    Friend WithEvents lblMergeWith As System.Windows.Forms.Label
    Friend WithEvents cboMergeWith As System.Windows.Forms.ComboBox
    Friend WithEvents btnPoints As System.Windows.Forms.RadioButton
    Friend WithEvents btnScore As System.Windows.Forms.RadioButton
    Friend WithEvents btnBoth As System.Windows.Forms.RadioButton
    Friend WithEvents chkHalfMarks As System.Windows.Forms.CheckBox
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdApply As System.Windows.Forms.Button
End Class
