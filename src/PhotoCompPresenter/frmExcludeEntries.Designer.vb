<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExcludeEntries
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
        Me.pnlCommands = New System.Windows.Forms.Panel()
        Me.lblIncludeAll = New System.Windows.Forms.Label()
        Me.cmdIncudeAll = New System.Windows.Forms.Button()
        Me.lnkShowAbout = New System.Windows.Forms.LinkLabel()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboClass = New System.Windows.Forms.ComboBox()
        Me.cboMedium = New System.Windows.Forms.ComboBox()
        Me.lblClass = New System.Windows.Forms.Label()
        Me.lblMedium = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.dgvExclude = New System.Windows.Forms.DataGridView()
        Me.colRound = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colChk = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.pnlCommands.SuspendLayout()
        CType(Me.dgvExclude, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlCommands
        '
        Me.pnlCommands.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlCommands.Controls.Add(Me.lblIncludeAll)
        Me.pnlCommands.Controls.Add(Me.cmdIncudeAll)
        Me.pnlCommands.Controls.Add(Me.lnkShowAbout)
        Me.pnlCommands.Controls.Add(Me.cmdApply)
        Me.pnlCommands.Controls.Add(Me.cmdCancel)
        Me.pnlCommands.Location = New System.Drawing.Point(0, 78)
        Me.pnlCommands.Name = "pnlCommands"
        Me.pnlCommands.Size = New System.Drawing.Size(423, 65)
        Me.pnlCommands.TabIndex = 0
        '
        'lblIncludeAll
        '
        Me.lblIncludeAll.AutoSize = True
        Me.lblIncludeAll.Location = New System.Drawing.Point(139, 7)
        Me.lblIncludeAll.Name = "lblIncludeAll"
        Me.lblIncludeAll.Size = New System.Drawing.Size(55, 13)
        Me.lblIncludeAll.TabIndex = 4
        Me.lblIncludeAll.Text = "Include all"
        '
        'cmdIncudeAll
        '
        Me.cmdIncudeAll.Location = New System.Drawing.Point(205, 1)
        Me.cmdIncudeAll.Name = "cmdIncudeAll"
        Me.cmdIncudeAll.Size = New System.Drawing.Size(24, 24)
        Me.cmdIncudeAll.TabIndex = 3
        Me.cmdIncudeAll.UseVisualStyleBackColor = True
        '
        'lnkShowAbout
        '
        Me.lnkShowAbout.AutoSize = True
        Me.lnkShowAbout.Location = New System.Drawing.Point(121, 37)
        Me.lnkShowAbout.Name = "lnkShowAbout"
        Me.lnkShowAbout.Size = New System.Drawing.Size(77, 13)
        Me.lnkShowAbout.TabIndex = 2
        Me.lnkShowAbout.TabStop = True
        Me.lnkShowAbout.Text = "About this form"
        '
        'cmdApply
        '
        Me.cmdApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdApply.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdApply.Location = New System.Drawing.Point(336, 32)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 1
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(13, 32)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 0
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(139, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Exclude"
        '
        'cboClass
        '
        Me.cboClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClass.FormattingEnabled = True
        Me.cboClass.Location = New System.Drawing.Point(230, 12)
        Me.cboClass.Name = "cboClass"
        Me.cboClass.Size = New System.Drawing.Size(182, 21)
        Me.cboClass.TabIndex = 7
        '
        'cboMedium
        '
        Me.cboMedium.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMedium.FormattingEnabled = True
        Me.cboMedium.Location = New System.Drawing.Point(65, 12)
        Me.cboMedium.Name = "cboMedium"
        Me.cboMedium.Size = New System.Drawing.Size(119, 21)
        Me.cboMedium.TabIndex = 5
        '
        'lblClass
        '
        Me.lblClass.AutoSize = True
        Me.lblClass.Location = New System.Drawing.Point(190, 15)
        Me.lblClass.Name = "lblClass"
        Me.lblClass.Size = New System.Drawing.Size(32, 13)
        Me.lblClass.TabIndex = 6
        Me.lblClass.Text = "Class"
        '
        'lblMedium
        '
        Me.lblMedium.AutoSize = True
        Me.lblMedium.Location = New System.Drawing.Point(15, 15)
        Me.lblMedium.Name = "lblMedium"
        Me.lblMedium.Size = New System.Drawing.Size(44, 13)
        Me.lblMedium.TabIndex = 4
        Me.lblMedium.Text = "Medium"
        '
        'dgvExclude
        '
        Me.dgvExclude.AllowUserToAddRows = False
        Me.dgvExclude.AllowUserToDeleteRows = False
        Me.dgvExclude.AllowUserToOrderColumns = True
        Me.dgvExclude.AllowUserToResizeColumns = False
        Me.dgvExclude.AllowUserToResizeRows = False
        Me.dgvExclude.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvExclude.ColumnHeadersVisible = False
        Me.dgvExclude.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colRound, Me.colChk})
        Me.dgvExclude.Location = New System.Drawing.Point(193, 46)
        Me.dgvExclude.Name = "dgvExclude"
        Me.dgvExclude.RowHeadersVisible = False
        Me.dgvExclude.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvExclude.Size = New System.Drawing.Size(101, 26)
        Me.dgvExclude.TabIndex = 8
        '
        'colRound
        '
        Me.colRound.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colRound.HeaderText = ""
        Me.colRound.Name = "colRound"
        Me.colRound.ReadOnly = True
        '
        'colChk
        '
        Me.colChk.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colChk.HeaderText = ""
        Me.colChk.Name = "colChk"
        Me.colChk.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colChk.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colChk.Width = 5
        '
        'frmExcludeEntries
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdApply
        Me.ClientSize = New System.Drawing.Size(423, 143)
        Me.Controls.Add(Me.dgvExclude)
        Me.Controls.Add(Me.cboClass)
        Me.Controls.Add(Me.cboMedium)
        Me.Controls.Add(Me.lblClass)
        Me.Controls.Add(Me.lblMedium)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pnlCommands)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmExcludeEntries"
        Me.Text = "frmExcludeEntries"
        Me.pnlCommands.ResumeLayout(False)
        Me.pnlCommands.PerformLayout()
        CType(Me.dgvExclude, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlCommands As Panel
    Friend WithEvents lblIncludeAll As Label
    Friend WithEvents lnkShowAbout As LinkLabel
    Friend WithEvents cmdApply As Button
    Friend WithEvents cmdCancel As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents cmdIncudeAll As Button
    Friend WithEvents cboClass As ComboBox
    Friend WithEvents cboMedium As ComboBox
    Friend WithEvents lblClass As Label
    Friend WithEvents lblMedium As Label
    Friend WithEvents ToolTip As ToolTip
    Friend WithEvents dgvExclude As DataGridView
    Friend WithEvents colRound As DataGridViewTextBoxColumn
    Friend WithEvents colChk As DataGridViewCheckBoxColumn
End Class
