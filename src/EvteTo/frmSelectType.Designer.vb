<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelectType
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
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.btnClubs = New System.Windows.Forms.RadioButton()
        Me.btnEntrants = New System.Windows.Forms.RadioButton()
        Me.btnEntries = New System.Windows.Forms.RadioButton()
        Me.btnPackages = New System.Windows.Forms.RadioButton()
        Me.cmdReturn = New System.Windows.Forms.Button()
        Me.grpSelect = New System.Windows.Forms.GroupBox()
        Me.btnClasses = New System.Windows.Forms.RadioButton()
        Me.btnMedia = New System.Windows.Forms.RadioButton()
        Me.btnGroups = New System.Windows.Forms.RadioButton()
        Me.cmdUpdate = New System.Windows.Forms.Button()
        Me.grpExport = New System.Windows.Forms.GroupBox()
        Me.pnlExcel = New System.Windows.Forms.Panel()
        Me.btnTxt = New System.Windows.Forms.RadioButton()
        Me.btnCSV = New System.Windows.Forms.RadioButton()
        Me.btnExcel = New System.Windows.Forms.RadioButton()
        Me.cmdExport = New System.Windows.Forms.Button()
        Me.lblSelect = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.grpSelect.SuspendLayout()
        Me.grpExport.SuspendLayout()
        Me.pnlExcel.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdDelete
        '
        Me.cmdDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDelete.Location = New System.Drawing.Point(109, 362)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(75, 23)
        Me.cmdDelete.TabIndex = 56
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.UseVisualStyleBackColor = True
        Me.cmdDelete.Visible = False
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
        Me.btnEntrants.Location = New System.Drawing.Point(44, 186)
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
        Me.btnEntries.Location = New System.Drawing.Point(44, 216)
        Me.btnEntries.Name = "btnEntries"
        Me.btnEntries.Size = New System.Drawing.Size(255, 24)
        Me.btnEntries.TabIndex = 60
        Me.btnEntries.Text = "Entries"
        Me.btnEntries.UseVisualStyleBackColor = True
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
        'cmdReturn
        '
        Me.cmdReturn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdReturn.Location = New System.Drawing.Point(272, 362)
        Me.cmdReturn.Name = "cmdReturn"
        Me.cmdReturn.Size = New System.Drawing.Size(75, 23)
        Me.cmdReturn.TabIndex = 59
        Me.cmdReturn.Text = "Return"
        Me.cmdReturn.UseVisualStyleBackColor = True
        '
        'grpSelect
        '
        Me.grpSelect.Controls.Add(Me.btnClasses)
        Me.grpSelect.Controls.Add(Me.btnMedia)
        Me.grpSelect.Controls.Add(Me.btnGroups)
        Me.grpSelect.Controls.Add(Me.btnPackages)
        Me.grpSelect.Controls.Add(Me.btnClubs)
        Me.grpSelect.Controls.Add(Me.btnEntrants)
        Me.grpSelect.Controls.Add(Me.btnEntries)
        Me.grpSelect.Location = New System.Drawing.Point(12, 12)
        Me.grpSelect.Name = "grpSelect"
        Me.grpSelect.Size = New System.Drawing.Size(335, 244)
        Me.grpSelect.TabIndex = 60
        Me.grpSelect.TabStop = False
        Me.grpSelect.Text = "Select the top level of output"
        '
        'btnClasses
        '
        Me.btnClasses.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClasses.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClasses.Location = New System.Drawing.Point(44, 145)
        Me.btnClasses.Name = "btnClasses"
        Me.btnClasses.Size = New System.Drawing.Size(255, 24)
        Me.btnClasses.TabIndex = 66
        Me.btnClasses.Text = "Classes"
        Me.btnClasses.UseVisualStyleBackColor = True
        '
        'btnMedia
        '
        Me.btnMedia.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnMedia.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnMedia.Location = New System.Drawing.Point(44, 115)
        Me.btnMedia.Name = "btnMedia"
        Me.btnMedia.Size = New System.Drawing.Size(255, 24)
        Me.btnMedia.TabIndex = 65
        Me.btnMedia.Text = "Media"
        Me.btnMedia.UseVisualStyleBackColor = True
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
        'cmdUpdate
        '
        Me.cmdUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdUpdate.Location = New System.Drawing.Point(272, 265)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(75, 23)
        Me.cmdUpdate.TabIndex = 61
        Me.cmdUpdate.Text = "Update"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        '
        'grpExport
        '
        Me.grpExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpExport.Controls.Add(Me.pnlExcel)
        Me.grpExport.Controls.Add(Me.cmdExport)
        Me.grpExport.Location = New System.Drawing.Point(12, 292)
        Me.grpExport.Name = "grpExport"
        Me.grpExport.Size = New System.Drawing.Size(335, 52)
        Me.grpExport.TabIndex = 62
        Me.grpExport.TabStop = False
        Me.grpExport.Text = "Export"
        '
        'pnlExcel
        '
        Me.pnlExcel.Controls.Add(Me.btnTxt)
        Me.pnlExcel.Controls.Add(Me.btnCSV)
        Me.pnlExcel.Controls.Add(Me.btnExcel)
        Me.pnlExcel.Location = New System.Drawing.Point(6, 16)
        Me.pnlExcel.Name = "pnlExcel"
        Me.pnlExcel.Size = New System.Drawing.Size(206, 35)
        Me.pnlExcel.TabIndex = 72
        '
        'btnTxt
        '
        Me.btnTxt.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnTxt.Location = New System.Drawing.Point(140, 3)
        Me.btnTxt.Name = "btnTxt"
        Me.btnTxt.Size = New System.Drawing.Size(54, 24)
        Me.btnTxt.TabIndex = 71
        Me.btnTxt.TabStop = True
        Me.btnTxt.Text = ".txt"
        Me.btnTxt.UseVisualStyleBackColor = True
        '
        'btnCSV
        '
        Me.btnCSV.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCSV.Location = New System.Drawing.Point(70, 3)
        Me.btnCSV.Name = "btnCSV"
        Me.btnCSV.Size = New System.Drawing.Size(54, 24)
        Me.btnCSV.TabIndex = 70
        Me.btnCSV.TabStop = True
        Me.btnCSV.Text = ".csv"
        Me.btnCSV.UseVisualStyleBackColor = True
        '
        'btnExcel
        '
        Me.btnExcel.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExcel.Location = New System.Drawing.Point(6, 3)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(58, 24)
        Me.btnExcel.TabIndex = 69
        Me.btnExcel.TabStop = True
        Me.btnExcel.Text = "Excel"
        Me.btnExcel.UseVisualStyleBackColor = True
        '
        'cmdExport
        '
        Me.cmdExport.Location = New System.Drawing.Point(261, 16)
        Me.cmdExport.Name = "cmdExport"
        Me.cmdExport.Size = New System.Drawing.Size(75, 23)
        Me.cmdExport.TabIndex = 71
        Me.cmdExport.Text = "Export"
        Me.cmdExport.UseVisualStyleBackColor = True
        '
        'lblSelect
        '
        Me.lblSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblSelect.AutoSize = True
        Me.lblSelect.Location = New System.Drawing.Point(182, 270)
        Me.lblSelect.Name = "lblSelect"
        Me.lblSelect.Size = New System.Drawing.Size(86, 13)
        Me.lblSelect.TabIndex = 63
        Me.lblSelect.Text = "Data to export ..."
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(18, 362)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 64
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        Me.cmdCancel.Visible = False
        '
        'frmSelectType
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(360, 397)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.lblSelect)
        Me.Controls.Add(Me.grpExport)
        Me.Controls.Add(Me.cmdUpdate)
        Me.Controls.Add(Me.grpSelect)
        Me.Controls.Add(Me.cmdReturn)
        Me.Controls.Add(Me.cmdDelete)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSelectType"
        Me.Text = "frmSelectType"
        Me.grpSelect.ResumeLayout(False)
        Me.grpExport.ResumeLayout(False)
        Me.pnlExcel.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents btnPackages As System.Windows.Forms.RadioButton
    Friend WithEvents btnEntries As System.Windows.Forms.RadioButton
    Friend WithEvents btnEntrants As System.Windows.Forms.RadioButton
    Friend WithEvents btnClubs As System.Windows.Forms.RadioButton
    Friend WithEvents cmdReturn As System.Windows.Forms.Button
    Friend WithEvents grpSelect As System.Windows.Forms.GroupBox
    Friend WithEvents btnGroups As System.Windows.Forms.RadioButton
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents grpExport As System.Windows.Forms.GroupBox
    Friend WithEvents pnlExcel As System.Windows.Forms.Panel
    Friend WithEvents btnCSV As System.Windows.Forms.RadioButton
    Friend WithEvents btnExcel As System.Windows.Forms.RadioButton
    Friend WithEvents cmdExport As System.Windows.Forms.Button
    Friend WithEvents lblSelect As System.Windows.Forms.Label
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents btnTxt As System.Windows.Forms.RadioButton
    Friend WithEvents btnClasses As System.Windows.Forms.RadioButton
    Friend WithEvents btnMedia As System.Windows.Forms.RadioButton
End Class
