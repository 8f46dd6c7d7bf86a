<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDataType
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
        Me.grpSelect = New System.Windows.Forms.GroupBox
        Me.btnAwards = New System.Windows.Forms.RadioButton
        Me.btnGroups = New System.Windows.Forms.RadioButton
        Me.btnPackages = New System.Windows.Forms.RadioButton
        Me.btnClubs = New System.Windows.Forms.RadioButton
        Me.btnEntrants = New System.Windows.Forms.RadioButton
        Me.btnEntries = New System.Windows.Forms.RadioButton
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdReturn = New System.Windows.Forms.Button
        Me.grpSelect.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpSelect
        '
        Me.grpSelect.Controls.Add(Me.btnAwards)
        Me.grpSelect.Controls.Add(Me.btnGroups)
        Me.grpSelect.Controls.Add(Me.btnPackages)
        Me.grpSelect.Controls.Add(Me.btnClubs)
        Me.grpSelect.Controls.Add(Me.btnEntrants)
        Me.grpSelect.Controls.Add(Me.btnEntries)
        Me.grpSelect.Location = New System.Drawing.Point(12, 12)
        Me.grpSelect.Name = "grpSelect"
        Me.grpSelect.Size = New System.Drawing.Size(335, 194)
        Me.grpSelect.TabIndex = 61
        Me.grpSelect.TabStop = False
        Me.grpSelect.Text = "Select the top level of output"
        '
        'btnAwards
        '
        Me.btnAwards.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAwards.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAwards.Location = New System.Drawing.Point(44, 169)
        Me.btnAwards.Name = "btnAwards"
        Me.btnAwards.Size = New System.Drawing.Size(255, 24)
        Me.btnAwards.TabIndex = 65
        Me.btnAwards.Text = "Awards"
        Me.btnAwards.UseVisualStyleBackColor = True
        '
        'btnGroups
        '
        Me.btnGroups.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGroups.Location = New System.Drawing.Point(44, 79)
        Me.btnGroups.Name = "btnGroups"
        Me.btnGroups.Size = New System.Drawing.Size(255, 24)
        Me.btnGroups.TabIndex = 64
        Me.btnGroups.Text = "Group owners"
        Me.btnGroups.UseVisualStyleBackColor = True
        '
        'btnPackages
        '
        Me.btnPackages.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPackages.Location = New System.Drawing.Point(44, 49)
        Me.btnPackages.Name = "btnPackages"
        Me.btnPackages.Size = New System.Drawing.Size(255, 24)
        Me.btnPackages.TabIndex = 61
        Me.btnPackages.Text = "Package owners"
        Me.btnPackages.UseVisualStyleBackColor = True
        '
        'btnClubs
        '
        Me.btnClubs.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClubs.Location = New System.Drawing.Point(44, 19)
        Me.btnClubs.Name = "btnClubs"
        Me.btnClubs.Size = New System.Drawing.Size(255, 24)
        Me.btnClubs.TabIndex = 58
        Me.btnClubs.Text = "Clubs/Schools"
        Me.btnClubs.UseVisualStyleBackColor = True
        '
        'btnEntrants
        '
        Me.btnEntrants.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEntrants.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEntrants.Checked = True
        Me.btnEntrants.Location = New System.Drawing.Point(44, 109)
        Me.btnEntrants.Name = "btnEntrants"
        Me.btnEntrants.Size = New System.Drawing.Size(255, 24)
        Me.btnEntrants.TabIndex = 59
        Me.btnEntrants.TabStop = True
        Me.btnEntrants.Text = "Entrants"
        Me.btnEntrants.UseVisualStyleBackColor = True
        '
        'btnEntries
        '
        Me.btnEntries.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEntries.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEntries.Location = New System.Drawing.Point(44, 139)
        Me.btnEntries.Name = "btnEntries"
        Me.btnEntries.Size = New System.Drawing.Size(255, 24)
        Me.btnEntries.TabIndex = 60
        Me.btnEntries.Text = "Entries"
        Me.btnEntries.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(11, 212)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 66
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        Me.cmdCancel.Visible = False
        '
        'cmdReturn
        '
        Me.cmdReturn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdReturn.Location = New System.Drawing.Point(274, 211)
        Me.cmdReturn.Name = "cmdReturn"
        Me.cmdReturn.Size = New System.Drawing.Size(75, 23)
        Me.cmdReturn.TabIndex = 65
        Me.cmdReturn.Text = "Return"
        Me.cmdReturn.UseVisualStyleBackColor = True
        '
        'frmDataType
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(361, 247)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdReturn)
        Me.Controls.Add(Me.grpSelect)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmDataType"
        Me.Text = "frmOutputType"
        Me.grpSelect.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpSelect As System.Windows.Forms.GroupBox
    Friend WithEvents btnGroups As System.Windows.Forms.RadioButton
    Friend WithEvents btnPackages As System.Windows.Forms.RadioButton
    Friend WithEvents btnClubs As System.Windows.Forms.RadioButton
    Friend WithEvents btnEntrants As System.Windows.Forms.RadioButton
    Friend WithEvents btnEntries As System.Windows.Forms.RadioButton
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdReturn As System.Windows.Forms.Button
    Friend WithEvents btnAwards As System.Windows.Forms.RadioButton
End Class
