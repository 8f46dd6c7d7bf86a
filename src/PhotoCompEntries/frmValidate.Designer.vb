<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmValidate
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblClick = New System.Windows.Forms.Label()
        Me.cmdFinish = New System.Windows.Forms.Button()
        Me.lnkAboutThisPage = New System.Windows.Forms.LinkLabel()
        Me.dgvIssues = New System.Windows.Forms.DataGridView()
        Me.colIssue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAction = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.chkAck = New System.Windows.Forms.CheckBox()
        CType(Me.dgvIssues, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblClick
        '
        Me.lblClick.AutoSize = True
        Me.lblClick.Location = New System.Drawing.Point(9, 9)
        Me.lblClick.Name = "lblClick"
        Me.lblClick.Size = New System.Drawing.Size(228, 13)
        Me.lblClick.TabIndex = 0
        Me.lblClick.Text = "Click on an entry to take the proposed action..."
        '
        'cmdFinish
        '
        Me.cmdFinish.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdFinish.Location = New System.Drawing.Point(718, 83)
        Me.cmdFinish.Name = "cmdFinish"
        Me.cmdFinish.Size = New System.Drawing.Size(75, 23)
        Me.cmdFinish.TabIndex = 4
        Me.cmdFinish.Text = "Finish"
        Me.cmdFinish.UseVisualStyleBackColor = True
        '
        'lnkAboutThisPage
        '
        Me.lnkAboutThisPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkAboutThisPage.AutoSize = True
        Me.lnkAboutThisPage.Location = New System.Drawing.Point(9, 88)
        Me.lnkAboutThisPage.Name = "lnkAboutThisPage"
        Me.lnkAboutThisPage.Size = New System.Drawing.Size(81, 13)
        Me.lnkAboutThisPage.TabIndex = 3
        Me.lnkAboutThisPage.TabStop = True
        Me.lnkAboutThisPage.Text = "About this page"
        '
        'dgvIssues
        '
        Me.dgvIssues.AllowUserToAddRows = False
        Me.dgvIssues.AllowUserToDeleteRows = False
        Me.dgvIssues.AllowUserToResizeColumns = False
        Me.dgvIssues.AllowUserToResizeRows = False
        Me.dgvIssues.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvIssues.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgvIssues.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvIssues.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colIssue, Me.colAction})
        Me.dgvIssues.Location = New System.Drawing.Point(13, 40)
        Me.dgvIssues.Name = "dgvIssues"
        Me.dgvIssues.ReadOnly = True
        Me.dgvIssues.RowHeadersVisible = False
        Me.dgvIssues.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvIssues.Size = New System.Drawing.Size(780, 23)
        Me.dgvIssues.TabIndex = 2
        '
        'colIssue
        '
        Me.colIssue.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colIssue.DefaultCellStyle = DataGridViewCellStyle1
        Me.colIssue.FillWeight = 60.0!
        Me.colIssue.HeaderText = "Issue"
        Me.colIssue.Name = "colIssue"
        Me.colIssue.ReadOnly = True
        '
        'colAction
        '
        Me.colAction.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colAction.DefaultCellStyle = DataGridViewCellStyle2
        Me.colAction.FillWeight = 40.0!
        Me.colAction.HeaderText = "Action"
        Me.colAction.Name = "colAction"
        Me.colAction.ReadOnly = True
        '
        'chkAck
        '
        Me.chkAck.AutoSize = True
        Me.chkAck.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAck.Checked = True
        Me.chkAck.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAck.Location = New System.Drawing.Point(647, 8)
        Me.chkAck.Name = "chkAck"
        Me.chkAck.Size = New System.Drawing.Size(152, 17)
        Me.chkAck.TabIndex = 1
        Me.chkAck.Text = "Check acknowledgements"
        Me.chkAck.UseVisualStyleBackColor = True
        '
        'frmValidate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(805, 118)
        Me.Controls.Add(Me.chkAck)
        Me.Controls.Add(Me.dgvIssues)
        Me.Controls.Add(Me.lnkAboutThisPage)
        Me.Controls.Add(Me.cmdFinish)
        Me.Controls.Add(Me.lblClick)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MinimumSize = New System.Drawing.Size(348, 118)
        Me.Name = "frmValidate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmValidate"
        CType(Me.dgvIssues, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblClick As Label
    Friend WithEvents cmdFinish As Button
    Friend WithEvents lnkAboutThisPage As LinkLabel
    Friend WithEvents dgvIssues As DataGridView
    Friend WithEvents colIssue As DataGridViewTextBoxColumn
    Friend WithEvents colAction As DataGridViewTextBoxColumn
    Friend WithEvents chkAck As CheckBox
End Class
