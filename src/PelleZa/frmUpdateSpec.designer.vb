<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateSpec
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUpdateSpec))
        Me.cmdPublish = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.lnkAbout = New System.Windows.Forms.LinkLabel()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.cboCellSpec = New System.Windows.Forms.ComboBox()
        Me.cmdCreateLayout = New System.Windows.Forms.Button()
        Me.cmdDeleteLayout = New System.Windows.Forms.Button()
        Me.cmdFinish = New System.Windows.Forms.Button()
        Me.grpCellLayout = New System.Windows.Forms.GroupBox()
        Me.cmdUpdateLayout = New System.Windows.Forms.Button()
        Me.grpOutput = New System.Windows.Forms.GroupBox()
        Me.cmdUpdateOutput = New System.Windows.Forms.Button()
        Me.cmdDeleteOutput = New System.Windows.Forms.Button()
        Me.cmdCreateOutput = New System.Windows.Forms.Button()
        Me.cboOutputSpec = New System.Windows.Forms.ComboBox()
        Me.grpDataSource = New System.Windows.Forms.GroupBox()
        Me.cmdUpdateSelection = New System.Windows.Forms.Button()
        Me.cmdDeleteSelection = New System.Windows.Forms.Button()
        Me.cmdCreateSelection = New System.Windows.Forms.Button()
        Me.cboSelectionSpec = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cboDataSource = New System.Windows.Forms.ComboBox()
        Me.grpCellLayout.SuspendLayout()
        Me.grpOutput.SuspendLayout()
        Me.grpDataSource.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdPublish
        '
        Me.cmdPublish.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPublish.Enabled = False
        Me.cmdPublish.Location = New System.Drawing.Point(517, 319)
        Me.cmdPublish.Name = "cmdPublish"
        Me.cmdPublish.Size = New System.Drawing.Size(75, 23)
        Me.cmdPublish.TabIndex = 7
        Me.cmdPublish.Text = "Publish"
        Me.cmdPublish.UseVisualStyleBackColor = True
        '
        'lnkAbout
        '
        Me.lnkAbout.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkAbout.AutoSize = True
        Me.lnkAbout.Location = New System.Drawing.Point(106, 324)
        Me.lnkAbout.Name = "lnkAbout"
        Me.lnkAbout.Size = New System.Drawing.Size(81, 13)
        Me.lnkAbout.TabIndex = 5
        Me.lnkAbout.TabStop = True
        Me.lnkAbout.Text = "About this page"
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(202, 324)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(37, 13)
        Me.lblStatus.TabIndex = 6
        Me.lblStatus.Text = "Status"
        Me.lblStatus.Visible = False
        '
        'cboCellSpec
        '
        Me.cboCellSpec.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCellSpec.FormattingEnabled = True
        Me.cboCellSpec.Location = New System.Drawing.Point(15, 29)
        Me.cboCellSpec.Name = "cboCellSpec"
        Me.cboCellSpec.Size = New System.Drawing.Size(382, 21)
        Me.cboCellSpec.TabIndex = 0
        '
        'cmdCreateLayout
        '
        Me.cmdCreateLayout.Location = New System.Drawing.Point(465, 27)
        Me.cmdCreateLayout.Name = "cmdCreateLayout"
        Me.cmdCreateLayout.Size = New System.Drawing.Size(50, 23)
        Me.cmdCreateLayout.TabIndex = 2
        Me.cmdCreateLayout.Text = "Create"
        Me.cmdCreateLayout.UseVisualStyleBackColor = True
        '
        'cmdDeleteLayout
        '
        Me.cmdDeleteLayout.Location = New System.Drawing.Point(521, 27)
        Me.cmdDeleteLayout.Name = "cmdDeleteLayout"
        Me.cmdDeleteLayout.Size = New System.Drawing.Size(50, 23)
        Me.cmdDeleteLayout.TabIndex = 3
        Me.cmdDeleteLayout.Text = "Delete"
        Me.cmdDeleteLayout.UseVisualStyleBackColor = True
        Me.cmdDeleteLayout.Visible = False
        '
        'cmdFinish
        '
        Me.cmdFinish.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdFinish.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdFinish.Location = New System.Drawing.Point(12, 319)
        Me.cmdFinish.Name = "cmdFinish"
        Me.cmdFinish.Size = New System.Drawing.Size(75, 23)
        Me.cmdFinish.TabIndex = 4
        Me.cmdFinish.Text = "Finish"
        Me.cmdFinish.UseVisualStyleBackColor = True
        '
        'grpCellLayout
        '
        Me.grpCellLayout.Controls.Add(Me.cmdUpdateLayout)
        Me.grpCellLayout.Controls.Add(Me.cboCellSpec)
        Me.grpCellLayout.Controls.Add(Me.cmdDeleteLayout)
        Me.grpCellLayout.Controls.Add(Me.cmdCreateLayout)
        Me.grpCellLayout.Location = New System.Drawing.Point(12, 24)
        Me.grpCellLayout.Name = "grpCellLayout"
        Me.grpCellLayout.Size = New System.Drawing.Size(585, 67)
        Me.grpCellLayout.TabIndex = 0
        Me.grpCellLayout.TabStop = False
        Me.grpCellLayout.Text = "1. Single cell design"
        '
        'cmdUpdateLayout
        '
        Me.cmdUpdateLayout.Enabled = False
        Me.cmdUpdateLayout.Location = New System.Drawing.Point(409, 27)
        Me.cmdUpdateLayout.Name = "cmdUpdateLayout"
        Me.cmdUpdateLayout.Size = New System.Drawing.Size(50, 23)
        Me.cmdUpdateLayout.TabIndex = 1
        Me.cmdUpdateLayout.Text = "Update"
        Me.cmdUpdateLayout.UseVisualStyleBackColor = True
        '
        'grpOutput
        '
        Me.grpOutput.Controls.Add(Me.cmdUpdateOutput)
        Me.grpOutput.Controls.Add(Me.cmdDeleteOutput)
        Me.grpOutput.Controls.Add(Me.cmdCreateOutput)
        Me.grpOutput.Controls.Add(Me.cboOutputSpec)
        Me.grpOutput.Location = New System.Drawing.Point(12, 97)
        Me.grpOutput.Name = "grpOutput"
        Me.grpOutput.Size = New System.Drawing.Size(585, 67)
        Me.grpOutput.TabIndex = 1
        Me.grpOutput.TabStop = False
        Me.grpOutput.Text = "2. Printer and stationary"
        '
        'cmdUpdateOutput
        '
        Me.cmdUpdateOutput.Enabled = False
        Me.cmdUpdateOutput.Location = New System.Drawing.Point(410, 27)
        Me.cmdUpdateOutput.Name = "cmdUpdateOutput"
        Me.cmdUpdateOutput.Size = New System.Drawing.Size(50, 23)
        Me.cmdUpdateOutput.TabIndex = 1
        Me.cmdUpdateOutput.Text = "Update"
        Me.cmdUpdateOutput.UseVisualStyleBackColor = True
        '
        'cmdDeleteOutput
        '
        Me.cmdDeleteOutput.Location = New System.Drawing.Point(522, 27)
        Me.cmdDeleteOutput.Name = "cmdDeleteOutput"
        Me.cmdDeleteOutput.Size = New System.Drawing.Size(50, 23)
        Me.cmdDeleteOutput.TabIndex = 3
        Me.cmdDeleteOutput.Text = "Delete"
        Me.cmdDeleteOutput.UseVisualStyleBackColor = True
        Me.cmdDeleteOutput.Visible = False
        '
        'cmdCreateOutput
        '
        Me.cmdCreateOutput.Location = New System.Drawing.Point(466, 27)
        Me.cmdCreateOutput.Name = "cmdCreateOutput"
        Me.cmdCreateOutput.Size = New System.Drawing.Size(50, 23)
        Me.cmdCreateOutput.TabIndex = 2
        Me.cmdCreateOutput.Text = "Create"
        Me.cmdCreateOutput.UseVisualStyleBackColor = True
        '
        'cboOutputSpec
        '
        Me.cboOutputSpec.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOutputSpec.FormattingEnabled = True
        Me.cboOutputSpec.Location = New System.Drawing.Point(15, 29)
        Me.cboOutputSpec.Name = "cboOutputSpec"
        Me.cboOutputSpec.Size = New System.Drawing.Size(382, 21)
        Me.cboOutputSpec.TabIndex = 0
        '
        'grpDataSource
        '
        Me.grpDataSource.Controls.Add(Me.cmdUpdateSelection)
        Me.grpDataSource.Controls.Add(Me.cmdDeleteSelection)
        Me.grpDataSource.Controls.Add(Me.cmdCreateSelection)
        Me.grpDataSource.Controls.Add(Me.cboSelectionSpec)
        Me.grpDataSource.Location = New System.Drawing.Point(13, 170)
        Me.grpDataSource.Name = "grpDataSource"
        Me.grpDataSource.Size = New System.Drawing.Size(585, 67)
        Me.grpDataSource.TabIndex = 2
        Me.grpDataSource.TabStop = False
        Me.grpDataSource.Text = "3. Selection criteria"
        '
        'cmdUpdateSelection
        '
        Me.cmdUpdateSelection.Enabled = False
        Me.cmdUpdateSelection.Location = New System.Drawing.Point(408, 29)
        Me.cmdUpdateSelection.Name = "cmdUpdateSelection"
        Me.cmdUpdateSelection.Size = New System.Drawing.Size(50, 23)
        Me.cmdUpdateSelection.TabIndex = 1
        Me.cmdUpdateSelection.Text = "Update"
        Me.cmdUpdateSelection.UseVisualStyleBackColor = True
        '
        'cmdDeleteSelection
        '
        Me.cmdDeleteSelection.Location = New System.Drawing.Point(520, 29)
        Me.cmdDeleteSelection.Name = "cmdDeleteSelection"
        Me.cmdDeleteSelection.Size = New System.Drawing.Size(50, 23)
        Me.cmdDeleteSelection.TabIndex = 3
        Me.cmdDeleteSelection.Text = "Delete"
        Me.cmdDeleteSelection.UseVisualStyleBackColor = True
        Me.cmdDeleteSelection.Visible = False
        '
        'cmdCreateSelection
        '
        Me.cmdCreateSelection.Location = New System.Drawing.Point(464, 29)
        Me.cmdCreateSelection.Name = "cmdCreateSelection"
        Me.cmdCreateSelection.Size = New System.Drawing.Size(50, 23)
        Me.cmdCreateSelection.TabIndex = 2
        Me.cmdCreateSelection.Text = "Create"
        Me.cmdCreateSelection.UseVisualStyleBackColor = True
        '
        'cboSelectionSpec
        '
        Me.cboSelectionSpec.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSelectionSpec.FormattingEnabled = True
        Me.cboSelectionSpec.Location = New System.Drawing.Point(15, 29)
        Me.cboSelectionSpec.Name = "cboSelectionSpec"
        Me.cboSelectionSpec.Size = New System.Drawing.Size(381, 21)
        Me.cboSelectionSpec.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cboDataSource)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 244)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(585, 67)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "4. Competition/Exhibition"
        '
        'cboDataSource
        '
        Me.cboDataSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDataSource.FormattingEnabled = True
        Me.cboDataSource.Location = New System.Drawing.Point(15, 29)
        Me.cboDataSource.Name = "cboDataSource"
        Me.cboDataSource.Size = New System.Drawing.Size(555, 21)
        Me.cboDataSource.TabIndex = 0
        '
        'frmUpdateSpec
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.CancelButton = Me.cmdFinish
        Me.ClientSize = New System.Drawing.Size(608, 355)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.grpDataSource)
        Me.Controls.Add(Me.grpOutput)
        Me.Controls.Add(Me.grpCellLayout)
        Me.Controls.Add(Me.cmdFinish)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.lnkAbout)
        Me.Controls.Add(Me.cmdPublish)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmUpdateSpec"
        Me.Text = "frmAction"
        Me.grpCellLayout.ResumeLayout(False)
        Me.grpOutput.ResumeLayout(False)
        Me.grpDataSource.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

End Sub
    Friend WithEvents cmdPublish As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents lnkAbout As System.Windows.Forms.LinkLabel
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents cboCellSpec As System.Windows.Forms.ComboBox
    Friend WithEvents cmdCreateLayout As System.Windows.Forms.Button
    Friend WithEvents cmdDeleteLayout As System.Windows.Forms.Button
    Friend WithEvents cmdFinish As System.Windows.Forms.Button
    Friend WithEvents grpCellLayout As System.Windows.Forms.GroupBox
    Friend WithEvents cmdUpdateLayout As System.Windows.Forms.Button
    Friend WithEvents grpOutput As System.Windows.Forms.GroupBox
    Friend WithEvents cmdUpdateOutput As System.Windows.Forms.Button
    Friend WithEvents cmdDeleteOutput As System.Windows.Forms.Button
    Friend WithEvents cmdCreateOutput As System.Windows.Forms.Button
    Friend WithEvents cboOutputSpec As System.Windows.Forms.ComboBox
    Friend WithEvents grpDataSource As System.Windows.Forms.GroupBox
    Friend WithEvents cboSelectionSpec As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cboDataSource As System.Windows.Forms.ComboBox
    Friend WithEvents cmdUpdateSelection As System.Windows.Forms.Button
    Friend WithEvents cmdDeleteSelection As System.Windows.Forms.Button
    Friend WithEvents cmdCreateSelection As System.Windows.Forms.Button
End Class
