<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPublish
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
        Me.lstPrinters = New System.Windows.Forms.ListBox()
        Me.grpPrinters = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboPaperSource = New System.Windows.Forms.ComboBox()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.pnlStartEnd = New System.Windows.Forms.Panel()
        Me.cboPageRecord = New System.Windows.Forms.ComboBox()
        Me.txtEndAt = New System.Windows.Forms.TextBox()
        Me.lblEndAt = New System.Windows.Forms.Label()
        Me.lblStartAt = New System.Windows.Forms.Label()
        Me.txtStartAt = New System.Windows.Forms.TextBox()
        Me.chkAll = New System.Windows.Forms.CheckBox()
        Me.cmdPreview = New System.Windows.Forms.Button()
        Me.pnlCells = New System.Windows.Forms.Panel()
        Me.pnlStartCell = New System.Windows.Forms.Panel()
        Me.lblPagesNeeded = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lnkAbout = New System.Windows.Forms.LinkLabel()
        Me.lblToPrint = New System.Windows.Forms.Label()
        Me.grpPrinters.SuspendLayout()
        Me.pnlStartEnd.SuspendLayout()
        Me.pnlStartCell.SuspendLayout()
        Me.SuspendLayout()
        '
        'lstPrinters
        '
        Me.lstPrinters.FormattingEnabled = True
        Me.lstPrinters.Location = New System.Drawing.Point(9, 18)
        Me.lstPrinters.Name = "lstPrinters"
        Me.lstPrinters.Size = New System.Drawing.Size(309, 82)
        Me.lstPrinters.TabIndex = 9
        '
        'grpPrinters
        '
        Me.grpPrinters.Controls.Add(Me.Label1)
        Me.grpPrinters.Controls.Add(Me.cboPaperSource)
        Me.grpPrinters.Controls.Add(Me.lstPrinters)
        Me.grpPrinters.Location = New System.Drawing.Point(12, 212)
        Me.grpPrinters.Name = "grpPrinters"
        Me.grpPrinters.Size = New System.Drawing.Size(504, 106)
        Me.grpPrinters.TabIndex = 18
        Me.grpPrinters.TabStop = False
        Me.grpPrinters.Text = "Select a printer"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(324, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Paper source"
        '
        'cboPaperSource
        '
        Me.cboPaperSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPaperSource.FormattingEnabled = True
        Me.cboPaperSource.Location = New System.Drawing.Point(324, 50)
        Me.cboPaperSource.Name = "cboPaperSource"
        Me.cboPaperSource.Size = New System.Drawing.Size(174, 21)
        Me.cboPaperSource.TabIndex = 10
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(21, 325)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 19
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdPrint
        '
        Me.cmdPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint.Location = New System.Drawing.Point(435, 325)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(75, 23)
        Me.cmdPrint.TabIndex = 20
        Me.cmdPrint.Text = "Print"
        Me.cmdPrint.UseVisualStyleBackColor = True
        '
        'pnlStartEnd
        '
        Me.pnlStartEnd.Controls.Add(Me.cboPageRecord)
        Me.pnlStartEnd.Controls.Add(Me.txtEndAt)
        Me.pnlStartEnd.Controls.Add(Me.lblEndAt)
        Me.pnlStartEnd.Controls.Add(Me.lblStartAt)
        Me.pnlStartEnd.Controls.Add(Me.txtStartAt)
        Me.pnlStartEnd.Enabled = False
        Me.pnlStartEnd.Location = New System.Drawing.Point(268, 7)
        Me.pnlStartEnd.Name = "pnlStartEnd"
        Me.pnlStartEnd.Size = New System.Drawing.Size(242, 28)
        Me.pnlStartEnd.TabIndex = 21
        '
        'cboPageRecord
        '
        Me.cboPageRecord.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPageRecord.FormattingEnabled = True
        Me.cboPageRecord.Items.AddRange(New Object() {"page", "record"})
        Me.cboPageRecord.Location = New System.Drawing.Point(43, 3)
        Me.cboPageRecord.Name = "cboPageRecord"
        Me.cboPageRecord.Size = New System.Drawing.Size(57, 21)
        Me.cboPageRecord.TabIndex = 5
        '
        'txtEndAt
        '
        Me.txtEndAt.Location = New System.Drawing.Point(193, 3)
        Me.txtEndAt.Name = "txtEndAt"
        Me.txtEndAt.Size = New System.Drawing.Size(39, 20)
        Me.txtEndAt.TabIndex = 4
        Me.txtEndAt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblEndAt
        '
        Me.lblEndAt.AutoSize = True
        Me.lblEndAt.Location = New System.Drawing.Point(150, 6)
        Me.lblEndAt.Name = "lblEndAt"
        Me.lblEndAt.Size = New System.Drawing.Size(37, 13)
        Me.lblEndAt.TabIndex = 3
        Me.lblEndAt.Text = "end at"
        '
        'lblStartAt
        '
        Me.lblStartAt.AutoSize = True
        Me.lblStartAt.Location = New System.Drawing.Point(3, 6)
        Me.lblStartAt.Name = "lblStartAt"
        Me.lblStartAt.Size = New System.Drawing.Size(41, 13)
        Me.lblStartAt.TabIndex = 2
        Me.lblStartAt.Text = "Start at"
        '
        'txtStartAt
        '
        Me.txtStartAt.Location = New System.Drawing.Point(105, 4)
        Me.txtStartAt.Name = "txtStartAt"
        Me.txtStartAt.Size = New System.Drawing.Size(39, 20)
        Me.txtStartAt.TabIndex = 1
        Me.txtStartAt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkAll
        '
        Me.chkAll.AutoSize = True
        Me.chkAll.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAll.Checked = True
        Me.chkAll.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAll.Location = New System.Drawing.Point(189, 12)
        Me.chkAll.Name = "chkAll"
        Me.chkAll.Size = New System.Drawing.Size(73, 17)
        Me.chkAll.TabIndex = 0
        Me.chkAll.Text = "Publish all"
        Me.chkAll.UseVisualStyleBackColor = True
        '
        'cmdPreview
        '
        Me.cmdPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPreview.Location = New System.Drawing.Point(336, 325)
        Me.cmdPreview.Name = "cmdPreview"
        Me.cmdPreview.Size = New System.Drawing.Size(83, 23)
        Me.cmdPreview.TabIndex = 22
        Me.cmdPreview.Text = "Print Preview"
        Me.cmdPreview.UseVisualStyleBackColor = True
        '
        'pnlCells
        '
        Me.pnlCells.BackColor = System.Drawing.Color.White
        Me.pnlCells.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlCells.Location = New System.Drawing.Point(89, 10)
        Me.pnlCells.Name = "pnlCells"
        Me.pnlCells.Size = New System.Drawing.Size(108, 142)
        Me.pnlCells.TabIndex = 23
        '
        'pnlStartCell
        '
        Me.pnlStartCell.Controls.Add(Me.lblPagesNeeded)
        Me.pnlStartCell.Controls.Add(Me.Label3)
        Me.pnlStartCell.Controls.Add(Me.pnlCells)
        Me.pnlStartCell.Location = New System.Drawing.Point(15, 41)
        Me.pnlStartCell.Name = "pnlStartCell"
        Me.pnlStartCell.Size = New System.Drawing.Size(495, 165)
        Me.pnlStartCell.TabIndex = 24
        '
        'lblPagesNeeded
        '
        Me.lblPagesNeeded.Location = New System.Drawing.Point(222, 139)
        Me.lblPagesNeeded.Name = "lblPagesNeeded"
        Me.lblPagesNeeded.Size = New System.Drawing.Size(263, 13)
        Me.lblPagesNeeded.TabIndex = 25
        Me.lblPagesNeeded.Text = "Label1"
        Me.lblPagesNeeded.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 13)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "Start at cell..."
        '
        'lnkAbout
        '
        Me.lnkAbout.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkAbout.AutoSize = True
        Me.lnkAbout.Location = New System.Drawing.Point(115, 330)
        Me.lnkAbout.Name = "lnkAbout"
        Me.lnkAbout.Size = New System.Drawing.Size(81, 13)
        Me.lnkAbout.TabIndex = 25
        Me.lnkAbout.TabStop = True
        Me.lnkAbout.Text = "About this page"
        '
        'lblToPrint
        '
        Me.lblToPrint.AutoSize = True
        Me.lblToPrint.Location = New System.Drawing.Point(21, 13)
        Me.lblToPrint.Name = "lblToPrint"
        Me.lblToPrint.Size = New System.Drawing.Size(39, 13)
        Me.lblToPrint.TabIndex = 26
        Me.lblToPrint.Text = "Label1"
        '
        'frmPublish
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(528, 360)
        Me.Controls.Add(Me.lblToPrint)
        Me.Controls.Add(Me.lnkAbout)
        Me.Controls.Add(Me.pnlStartCell)
        Me.Controls.Add(Me.cmdPreview)
        Me.Controls.Add(Me.pnlStartEnd)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.grpPrinters)
        Me.Controls.Add(Me.chkAll)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmPublish"
        Me.Text = "frmPrint"
        Me.grpPrinters.ResumeLayout(False)
        Me.grpPrinters.PerformLayout()
        Me.pnlStartEnd.ResumeLayout(False)
        Me.pnlStartEnd.PerformLayout()
        Me.pnlStartCell.ResumeLayout(False)
        Me.pnlStartCell.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lstPrinters As System.Windows.Forms.ListBox
    Friend WithEvents grpPrinters As System.Windows.Forms.GroupBox
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents pnlStartEnd As System.Windows.Forms.Panel
    Friend WithEvents txtStartAt As System.Windows.Forms.TextBox
    Friend WithEvents chkAll As System.Windows.Forms.CheckBox
    Friend WithEvents txtEndAt As System.Windows.Forms.TextBox
    Friend WithEvents lblEndAt As System.Windows.Forms.Label
    Friend WithEvents lblStartAt As System.Windows.Forms.Label
    Friend WithEvents cmdPreview As System.Windows.Forms.Button
    Friend WithEvents pnlCells As System.Windows.Forms.Panel
    Friend WithEvents pnlStartCell As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lnkAbout As System.Windows.Forms.LinkLabel
    Friend WithEvents lblToPrint As System.Windows.Forms.Label
    Friend WithEvents cboPageRecord As System.Windows.Forms.ComboBox
    Friend WithEvents lblPagesNeeded As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboPaperSource As System.Windows.Forms.ComboBox
End Class
