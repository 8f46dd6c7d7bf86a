<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateMedium
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblName = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.cmdTitle = New System.Windows.Forms.Button()
        Me.cmdDescription = New System.Windows.Forms.Button()
        Me.lblLimits = New System.Windows.Forms.Label()
        Me.txtMaxClasses = New System.Windows.Forms.TextBox()
        Me.lblLimitClasses = New System.Windows.Forms.Label()
        Me.txtMaxEntries = New System.Windows.Forms.TextBox()
        Me.lblLimitEntries = New System.Windows.Forms.Label()
        Me.lblClasses = New System.Windows.Forms.Label()
        Me.lstClasses = New System.Windows.Forms.ListBox()
        Me.cmdAddClass = New System.Windows.Forms.Button()
        Me.cmdRemoveClass = New System.Windows.Forms.Button()
        Me.cmdClassTitle = New System.Windows.Forms.Button()
        Me.cmdClassDescription = New System.Windows.Forms.Button()
        Me.cmdAwards = New System.Windows.Forms.Button()
        Me.lblClassMax = New System.Windows.Forms.Label()
        Me.txtClassMaxEntries = New System.Windows.Forms.TextBox()
        Me.lblJudges = New System.Windows.Forms.Label()
        Me.clbJudges = New System.Windows.Forms.CheckedListBox()
        Me.cmdAddJudge = New System.Windows.Forms.Button()
        Me.cmdUpdateJudge = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(12, 15)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(80, 18)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "Name"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(100, 12)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(220, 20)
        Me.txtName.TabIndex = 1
        '
        'cmdTitle
        '
        Me.cmdTitle.Location = New System.Drawing.Point(330, 10)
        Me.cmdTitle.Name = "cmdTitle"
        Me.cmdTitle.Size = New System.Drawing.Size(85, 23)
        Me.cmdTitle.TabIndex = 2
        Me.cmdTitle.Text = "Title..."
        '
        'cmdDescription
        '
        Me.cmdDescription.Location = New System.Drawing.Point(425, 10)
        Me.cmdDescription.Name = "cmdDescription"
        Me.cmdDescription.Size = New System.Drawing.Size(85, 23)
        Me.cmdDescription.TabIndex = 3
        Me.cmdDescription.Text = "Description..."
        '
        'lblLimits
        '
        Me.lblLimits.Location = New System.Drawing.Point(12, 45)
        Me.lblLimits.Name = "lblLimits"
        Me.lblLimits.Size = New System.Drawing.Size(110, 18)
        Me.lblLimits.TabIndex = 4
        Me.lblLimits.Text = "Limit each entrant to"
        '
        'txtMaxClasses
        '
        Me.txtMaxClasses.Location = New System.Drawing.Point(125, 42)
        Me.txtMaxClasses.Name = "txtMaxClasses"
        Me.txtMaxClasses.Size = New System.Drawing.Size(30, 20)
        Me.txtMaxClasses.TabIndex = 5
        Me.txtMaxClasses.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblLimitClasses
        '
        Me.lblLimitClasses.Location = New System.Drawing.Point(160, 45)
        Me.lblLimitClasses.Name = "lblLimitClasses"
        Me.lblLimitClasses.Size = New System.Drawing.Size(70, 18)
        Me.lblLimitClasses.TabIndex = 6
        Me.lblLimitClasses.Text = "classes and"
        '
        'txtMaxEntries
        '
        Me.txtMaxEntries.Location = New System.Drawing.Point(232, 42)
        Me.txtMaxEntries.Name = "txtMaxEntries"
        Me.txtMaxEntries.Size = New System.Drawing.Size(30, 20)
        Me.txtMaxEntries.TabIndex = 7
        Me.txtMaxEntries.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblLimitEntries
        '
        Me.lblLimitEntries.Location = New System.Drawing.Point(267, 45)
        Me.lblLimitEntries.Name = "lblLimitEntries"
        Me.lblLimitEntries.Size = New System.Drawing.Size(160, 18)
        Me.lblLimitEntries.TabIndex = 8
        Me.lblLimitEntries.Text = "entries in this medium"
        '
        'lblClasses
        '
        Me.lblClasses.Location = New System.Drawing.Point(12, 75)
        Me.lblClasses.Name = "lblClasses"
        Me.lblClasses.Size = New System.Drawing.Size(80, 18)
        Me.lblClasses.TabIndex = 9
        Me.lblClasses.Text = "Classes"
        '
        'lstClasses
        '
        Me.lstClasses.Location = New System.Drawing.Point(100, 75)
        Me.lstClasses.Name = "lstClasses"
        Me.lstClasses.Size = New System.Drawing.Size(220, 160)
        Me.lstClasses.TabIndex = 10
        '
        'cmdAddClass
        '
        Me.cmdAddClass.Location = New System.Drawing.Point(330, 75)
        Me.cmdAddClass.Name = "cmdAddClass"
        Me.cmdAddClass.Size = New System.Drawing.Size(85, 23)
        Me.cmdAddClass.TabIndex = 11
        Me.cmdAddClass.Text = "Add"
        '
        'cmdRemoveClass
        '
        Me.cmdRemoveClass.Location = New System.Drawing.Point(425, 75)
        Me.cmdRemoveClass.Name = "cmdRemoveClass"
        Me.cmdRemoveClass.Size = New System.Drawing.Size(85, 23)
        Me.cmdRemoveClass.TabIndex = 12
        Me.cmdRemoveClass.Text = "Remove"
        '
        'cmdClassTitle
        '
        Me.cmdClassTitle.Location = New System.Drawing.Point(330, 104)
        Me.cmdClassTitle.Name = "cmdClassTitle"
        Me.cmdClassTitle.Size = New System.Drawing.Size(85, 23)
        Me.cmdClassTitle.TabIndex = 13
        Me.cmdClassTitle.Text = "Title..."
        '
        'cmdClassDescription
        '
        Me.cmdClassDescription.Location = New System.Drawing.Point(425, 104)
        Me.cmdClassDescription.Name = "cmdClassDescription"
        Me.cmdClassDescription.Size = New System.Drawing.Size(85, 23)
        Me.cmdClassDescription.TabIndex = 14
        Me.cmdClassDescription.Text = "Description..."
        '
        'cmdAwards
        '
        Me.cmdAwards.Location = New System.Drawing.Point(330, 133)
        Me.cmdAwards.Name = "cmdAwards"
        Me.cmdAwards.Size = New System.Drawing.Size(85, 23)
        Me.cmdAwards.TabIndex = 15
        Me.cmdAwards.Text = "Awards..."
        '
        'lblClassMax
        '
        Me.lblClassMax.Location = New System.Drawing.Point(330, 165)
        Me.lblClassMax.Name = "lblClassMax"
        Me.lblClassMax.Size = New System.Drawing.Size(120, 18)
        Me.lblClassMax.TabIndex = 16
        Me.lblClassMax.Text = "Entries in the class"
        '
        'txtClassMaxEntries
        '
        Me.txtClassMaxEntries.Location = New System.Drawing.Point(455, 162)
        Me.txtClassMaxEntries.Name = "txtClassMaxEntries"
        Me.txtClassMaxEntries.Size = New System.Drawing.Size(30, 20)
        Me.txtClassMaxEntries.TabIndex = 17
        Me.txtClassMaxEntries.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblJudges
        '
        Me.lblJudges.Location = New System.Drawing.Point(12, 245)
        Me.lblJudges.Name = "lblJudges"
        Me.lblJudges.Size = New System.Drawing.Size(85, 30)
        Me.lblJudges.TabIndex = 18
        Me.lblJudges.Text = "Judges of the class"
        '
        'clbJudges
        '
        Me.clbJudges.Location = New System.Drawing.Point(100, 245)
        Me.clbJudges.Name = "clbJudges"
        Me.clbJudges.Size = New System.Drawing.Size(220, 94)
        Me.clbJudges.TabIndex = 19
        Me.clbJudges.CheckOnClick = True
        '
        'cmdAddJudge
        '
        Me.cmdAddJudge.Location = New System.Drawing.Point(330, 245)
        Me.cmdAddJudge.Name = "cmdAddJudge"
        Me.cmdAddJudge.Size = New System.Drawing.Size(85, 23)
        Me.cmdAddJudge.TabIndex = 20
        Me.cmdAddJudge.Text = "Add judge"
        '
        'cmdUpdateJudge
        '
        Me.cmdUpdateJudge.Location = New System.Drawing.Point(425, 245)
        Me.cmdUpdateJudge.Name = "cmdUpdateJudge"
        Me.cmdUpdateJudge.Size = New System.Drawing.Size(85, 23)
        Me.cmdUpdateJudge.TabIndex = 21
        Me.cmdUpdateJudge.Text = "Update judge"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(12, 355)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 22
        Me.cmdCancel.Text = "Cancel"
        '
        'cmdApply
        '
        Me.cmdApply.Location = New System.Drawing.Point(435, 355)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 23
        Me.cmdApply.Text = "Apply"
        '
        'frmUpdateMedium
        '
        Me.AcceptButton = Me.cmdApply
        Me.CancelButton = Me.cmdCancel
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(522, 390)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.cmdTitle)
        Me.Controls.Add(Me.cmdDescription)
        Me.Controls.Add(Me.lblLimits)
        Me.Controls.Add(Me.txtMaxClasses)
        Me.Controls.Add(Me.lblLimitClasses)
        Me.Controls.Add(Me.txtMaxEntries)
        Me.Controls.Add(Me.lblLimitEntries)
        Me.Controls.Add(Me.lblClasses)
        Me.Controls.Add(Me.lstClasses)
        Me.Controls.Add(Me.cmdAddClass)
        Me.Controls.Add(Me.cmdRemoveClass)
        Me.Controls.Add(Me.cmdClassTitle)
        Me.Controls.Add(Me.cmdClassDescription)
        Me.Controls.Add(Me.cmdAwards)
        Me.Controls.Add(Me.lblClassMax)
        Me.Controls.Add(Me.txtClassMaxEntries)
        Me.Controls.Add(Me.lblJudges)
        Me.Controls.Add(Me.clbJudges)
        Me.Controls.Add(Me.cmdAddJudge)
        Me.Controls.Add(Me.cmdUpdateJudge)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdApply)
        Me.Name = "frmUpdateMedium"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Update medium"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents cmdTitle As System.Windows.Forms.Button
    Friend WithEvents cmdDescription As System.Windows.Forms.Button
    Friend WithEvents lblLimits As System.Windows.Forms.Label
    Friend WithEvents txtMaxClasses As System.Windows.Forms.TextBox
    Friend WithEvents lblLimitClasses As System.Windows.Forms.Label
    Friend WithEvents txtMaxEntries As System.Windows.Forms.TextBox
    Friend WithEvents lblLimitEntries As System.Windows.Forms.Label
    Friend WithEvents lblClasses As System.Windows.Forms.Label
    Friend WithEvents lstClasses As System.Windows.Forms.ListBox
    Friend WithEvents cmdAddClass As System.Windows.Forms.Button
    Friend WithEvents cmdRemoveClass As System.Windows.Forms.Button
    Friend WithEvents cmdClassTitle As System.Windows.Forms.Button
    Friend WithEvents cmdClassDescription As System.Windows.Forms.Button
    Friend WithEvents cmdAwards As System.Windows.Forms.Button
    Friend WithEvents lblClassMax As System.Windows.Forms.Label
    Friend WithEvents txtClassMaxEntries As System.Windows.Forms.TextBox
    Friend WithEvents lblJudges As System.Windows.Forms.Label
    Friend WithEvents clbJudges As System.Windows.Forms.CheckedListBox
    Friend WithEvents cmdAddJudge As System.Windows.Forms.Button
    Friend WithEvents cmdUpdateJudge As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdApply As System.Windows.Forms.Button
End Class
