<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateCompAwards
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
        Me.lblCopy = New System.Windows.Forms.Label()
        Me.cboCopyFrom = New System.Windows.Forms.ComboBox()
        Me.lstAwards = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.cmdUpdate = New System.Windows.Forms.Button()
        Me.cmdRemove = New System.Windows.Forms.Button()
        Me.pnlArrows = New System.Windows.Forms.Panel()
        Me.pbDown = New System.Windows.Forms.PictureBox()
        Me.pbUp = New System.Windows.Forms.PictureBox()
        Me.chkApplyAllComp = New System.Windows.Forms.CheckBox()
        Me.chkApplyAllMed = New System.Windows.Forms.CheckBox()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.cmdAuto = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlArrows.SuspendLayout()
        CType(Me.pbDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbUp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblCopy
        '
        Me.lblCopy.AutoSize = True
        Me.lblCopy.Location = New System.Drawing.Point(17, 13)
        Me.lblCopy.Name = "lblCopy"
        Me.lblCopy.Size = New System.Drawing.Size(81, 13)
        Me.lblCopy.TabIndex = 0
        Me.lblCopy.Text = "Copy from class"
        '
        'cboCopyFrom
        '
        Me.cboCopyFrom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCopyFrom.FormattingEnabled = True
        Me.cboCopyFrom.Location = New System.Drawing.Point(104, 10)
        Me.cboCopyFrom.Name = "cboCopyFrom"
        Me.cboCopyFrom.Size = New System.Drawing.Size(236, 21)
        Me.cboCopyFrom.TabIndex = 1
        '
        'lstAwards
        '
        Me.lstAwards.FormattingEnabled = True
        Me.lstAwards.Location = New System.Drawing.Point(87, 47)
        Me.lstAwards.Name = "lstAwards"
        Me.lstAwards.Size = New System.Drawing.Size(233, 82)
        Me.lstAwards.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(17, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Awards"
        '
        'cmdAdd
        '
        Me.cmdAdd.Location = New System.Drawing.Point(367, 47)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(75, 23)
        Me.cmdAdd.TabIndex = 5
        Me.cmdAdd.Text = "Add"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Location = New System.Drawing.Point(367, 77)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(75, 23)
        Me.cmdUpdate.TabIndex = 6
        Me.cmdUpdate.Text = "Update"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        '
        'cmdRemove
        '
        Me.cmdRemove.Location = New System.Drawing.Point(367, 107)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.Size = New System.Drawing.Size(75, 23)
        Me.cmdRemove.TabIndex = 7
        Me.cmdRemove.Text = "Remove"
        Me.cmdRemove.UseVisualStyleBackColor = True
        '
        'pnlArrows
        '
        Me.pnlArrows.Controls.Add(Me.pbDown)
        Me.pnlArrows.Controls.Add(Me.pbUp)
        Me.pnlArrows.Enabled = False
        Me.pnlArrows.Location = New System.Drawing.Point(331, 73)
        Me.pnlArrows.Name = "pnlArrows"
        Me.pnlArrows.Size = New System.Drawing.Size(17, 52)
        Me.pnlArrows.TabIndex = 4
        '
        'pbDown
        '
        Me.pbDown.Image = My.Resources.Resources.DownArrow
        Me.pbDown.Location = New System.Drawing.Point(0, 35)
        Me.pbDown.Name = "pbDown"
        Me.pbDown.Size = New System.Drawing.Size(17, 17)
        Me.pbDown.TabIndex = 14
        Me.pbDown.TabStop = False
        '
        'pbUp
        '
        Me.pbUp.Image = My.Resources.Resources.UpArrow
        Me.pbUp.InitialImage = Nothing
        Me.pbUp.Location = New System.Drawing.Point(0, 0)
        Me.pbUp.Name = "pbUp"
        Me.pbUp.Size = New System.Drawing.Size(17, 17)
        Me.pbUp.TabIndex = 14
        Me.pbUp.TabStop = False
        '
        'chkApplyAllComp
        '
        Me.chkApplyAllComp.AutoSize = True
        Me.chkApplyAllComp.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkApplyAllComp.Location = New System.Drawing.Point(278, 150)
        Me.chkApplyAllComp.Name = "chkApplyAllComp"
        Me.chkApplyAllComp.Size = New System.Drawing.Size(201, 17)
        Me.chkApplyAllComp.TabIndex = 9
        Me.chkApplyAllComp.Text = "Apply to all classes in the competition"
        Me.chkApplyAllComp.UseVisualStyleBackColor = True
        '
        'chkApplyAllMed
        '
        Me.chkApplyAllMed.AutoSize = True
        Me.chkApplyAllMed.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkApplyAllMed.Location = New System.Drawing.Point(38, 150)
        Me.chkApplyAllMed.Name = "chkApplyAllMed"
        Me.chkApplyAllMed.Size = New System.Drawing.Size(184, 17)
        Me.chkApplyAllMed.TabIndex = 8
        Me.chkApplyAllMed.Text = "Apply to all classes in this medium"
        Me.chkApplyAllMed.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(20, 186)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 10
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdApply
        '
        Me.cmdApply.Location = New System.Drawing.Point(398, 186)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 11
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'cmdAuto
        '
        Me.cmdAuto.Location = New System.Drawing.Point(367, 8)
        Me.cmdAuto.Name = "cmdAuto"
        Me.cmdAuto.Size = New System.Drawing.Size(106, 23)
        Me.cmdAuto.TabIndex = 12
        Me.cmdAuto.Text = "1st, 2nd, 3rd HC, C"
        Me.cmdAuto.UseVisualStyleBackColor = True
        '
        'frmUpdateCompAwards
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(492, 221)
        Me.Controls.Add(Me.cmdAuto)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.chkApplyAllMed)
        Me.Controls.Add(Me.chkApplyAllComp)
        Me.Controls.Add(Me.pnlArrows)
        Me.Controls.Add(Me.cmdRemove)
        Me.Controls.Add(Me.cmdUpdate)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lstAwards)
        Me.Controls.Add(Me.cboCopyFrom)
        Me.Controls.Add(Me.lblCopy)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmUpdateCompAwards"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmUpdateCompAwards"
        Me.pnlArrows.ResumeLayout(False)
        CType(Me.pbDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbUp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblCopy As Label
    Friend WithEvents cboCopyFrom As ComboBox
    Friend WithEvents lstAwards As ListBox
    Friend WithEvents Label2 As Label
    Friend WithEvents cmdAdd As Button
    Friend WithEvents cmdUpdate As Button
    Friend WithEvents cmdRemove As Button
    Friend WithEvents pnlArrows As Panel
    Friend WithEvents pbDown As PictureBox
    Friend WithEvents pbUp As PictureBox
    Friend WithEvents chkApplyAllComp As CheckBox
    Friend WithEvents chkApplyAllMed As CheckBox
    Friend WithEvents cmdCancel As Button
    Friend WithEvents cmdApply As Button
    Friend WithEvents cmdAuto As Button
    Friend WithEvents ToolTip As ToolTip
End Class
