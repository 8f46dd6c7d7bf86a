<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExportResults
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
        Me.cmdExport = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.lnkAboutThisPage = New System.Windows.Forms.LinkLabel()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.cboClass = New System.Windows.Forms.ComboBox()
        Me.lblCLass = New System.Windows.Forms.Label()
        Me.cboMedium = New System.Windows.Forms.ComboBox()
        Me.lblMedium = New System.Windows.Forms.Label()
        Me.pnlSeq = New System.Windows.Forms.Panel()
        Me.btnAsShown = New System.Windows.Forms.RadioButton()
        Me.btnByRank = New System.Windows.Forms.RadioButton()
        Me.chkOpenWB = New System.Windows.Forms.CheckBox()
        Me.pnlSeq.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdExport
        '
        Me.cmdExport.Location = New System.Drawing.Point(367, 79)
        Me.cmdExport.Name = "cmdExport"
        Me.cmdExport.Size = New System.Drawing.Size(75, 23)
        Me.cmdExport.TabIndex = 8
        Me.cmdExport.Text = "Export"
        Me.cmdExport.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(16, 79)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 6
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'lnkAboutThisPage
        '
        Me.lnkAboutThisPage.AutoSize = True
        Me.lnkAboutThisPage.Location = New System.Drawing.Point(110, 84)
        Me.lnkAboutThisPage.Name = "lnkAboutThisPage"
        Me.lnkAboutThisPage.Size = New System.Drawing.Size(81, 13)
        Me.lnkAboutThisPage.TabIndex = 7
        Me.lnkAboutThisPage.TabStop = True
        Me.lnkAboutThisPage.Text = "About this page"
        '
        'cboClass
        '
        Me.cboClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClass.FormattingEnabled = True
        Me.cboClass.Location = New System.Drawing.Point(277, 13)
        Me.cboClass.Name = "cboClass"
        Me.cboClass.Size = New System.Drawing.Size(165, 21)
        Me.cboClass.TabIndex = 3
        '
        'lblCLass
        '
        Me.lblCLass.AutoSize = True
        Me.lblCLass.Location = New System.Drawing.Point(212, 16)
        Me.lblCLass.Name = "lblCLass"
        Me.lblCLass.Size = New System.Drawing.Size(64, 13)
        Me.lblCLass.TabIndex = 2
        Me.lblCLass.Text = "Select class"
        '
        'cboMedium
        '
        Me.cboMedium.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMedium.FormattingEnabled = True
        Me.cboMedium.Location = New System.Drawing.Point(95, 13)
        Me.cboMedium.Name = "cboMedium"
        Me.cboMedium.Size = New System.Drawing.Size(93, 21)
        Me.cboMedium.TabIndex = 1
        '
        'lblMedium
        '
        Me.lblMedium.AutoSize = True
        Me.lblMedium.Location = New System.Drawing.Point(13, 16)
        Me.lblMedium.Name = "lblMedium"
        Me.lblMedium.Size = New System.Drawing.Size(76, 13)
        Me.lblMedium.TabIndex = 0
        Me.lblMedium.Text = "Select medium"
        '
        'pnlSeq
        '
        Me.pnlSeq.Controls.Add(Me.btnAsShown)
        Me.pnlSeq.Controls.Add(Me.btnByRank)
        Me.pnlSeq.Location = New System.Drawing.Point(16, 42)
        Me.pnlSeq.Name = "pnlSeq"
        Me.pnlSeq.Size = New System.Drawing.Size(175, 31)
        Me.pnlSeq.TabIndex = 4
        '
        'btnAsShown
        '
        Me.btnAsShown.AutoSize = True
        Me.btnAsShown.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAsShown.Location = New System.Drawing.Point(99, 6)
        Me.btnAsShown.Name = "btnAsShown"
        Me.btnAsShown.Size = New System.Drawing.Size(71, 17)
        Me.btnAsShown.TabIndex = 1
        Me.btnAsShown.Text = "As shown"
        Me.btnAsShown.UseVisualStyleBackColor = True
        '
        'btnByRank
        '
        Me.btnByRank.AutoSize = True
        Me.btnByRank.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnByRank.Checked = True
        Me.btnByRank.Location = New System.Drawing.Point(19, 6)
        Me.btnByRank.Name = "btnByRank"
        Me.btnByRank.Size = New System.Drawing.Size(61, 17)
        Me.btnByRank.TabIndex = 0
        Me.btnByRank.TabStop = True
        Me.btnByRank.Text = "By rank"
        Me.btnByRank.UseVisualStyleBackColor = True
        '
        'chkOpenWB
        '
        Me.chkOpenWB.AutoSize = True
        Me.chkOpenWB.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkOpenWB.Location = New System.Drawing.Point(247, 49)
        Me.chkOpenWB.Name = "chkOpenWB"
        Me.chkOpenWB.Size = New System.Drawing.Size(195, 17)
        Me.chkOpenWB.TabIndex = 5
        Me.chkOpenWB.Text = "Open the workbook when complete"
        Me.chkOpenWB.UseVisualStyleBackColor = True
        '
        'frmExportResults
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(456, 112)
        Me.Controls.Add(Me.chkOpenWB)
        Me.Controls.Add(Me.pnlSeq)
        Me.Controls.Add(Me.cboClass)
        Me.Controls.Add(Me.lblCLass)
        Me.Controls.Add(Me.cboMedium)
        Me.Controls.Add(Me.lblMedium)
        Me.Controls.Add(Me.lnkAboutThisPage)
        Me.Controls.Add(Me.cmdExport)
        Me.Controls.Add(Me.cmdCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmExportResults"
        Me.Text = "frmExportResults"
        Me.pnlSeq.ResumeLayout(False)
        Me.pnlSeq.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cmdExport As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents lnkAboutThisPage As System.Windows.Forms.LinkLabel
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents cboClass As System.Windows.Forms.ComboBox
    Friend WithEvents lblCLass As System.Windows.Forms.Label
    Friend WithEvents cboMedium As System.Windows.Forms.ComboBox
    Friend WithEvents lblMedium As System.Windows.Forms.Label
    Friend WithEvents pnlSeq As System.Windows.Forms.Panel
    Friend WithEvents btnAsShown As System.Windows.Forms.RadioButton
    Friend WithEvents btnByRank As System.Windows.Forms.RadioButton
    Friend WithEvents chkOpenWB As System.Windows.Forms.CheckBox
End Class
