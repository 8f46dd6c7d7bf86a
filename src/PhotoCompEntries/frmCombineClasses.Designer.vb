<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCombineClasses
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
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.lblMerge = New System.Windows.Forms.Label()
        Me.cboClsTo = New System.Windows.Forms.ComboBox()
        Me.cmdCombine = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdMoveUp = New System.Windows.Forms.Button()
        Me.cmdMoveDown = New System.Windows.Forms.Button()
        Me.cmdRemove = New System.Windows.Forms.Button()
        Me.cmdReset = New System.Windows.Forms.Button()
        Me.btnRemoveYes = New System.Windows.Forms.RadioButton()
        Me.btnRemoveNo = New System.Windows.Forms.RadioButton()
        Me.chkRandomise = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboMedTo = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.dgvClasses = New System.Windows.Forms.DataGridView()
        Me.colMed = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colClass = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        CType(Me.dgvClasses, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(12, 42)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'lblMerge
        '
        Me.lblMerge.AutoSize = True
        Me.lblMerge.Location = New System.Drawing.Point(13, 12)
        Me.lblMerge.Name = "lblMerge"
        Me.lblMerge.Size = New System.Drawing.Size(289, 13)
        Me.lblMerge.TabIndex = 0
        Me.lblMerge.Text = "1. Select the class to combine into, or [New] for a new class"
        '
        'cboClsTo
        '
        Me.cboClsTo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboClsTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClsTo.Enabled = False
        Me.cboClsTo.FormattingEnabled = True
        Me.cboClsTo.Location = New System.Drawing.Point(291, 31)
        Me.cboClsTo.Name = "cboClsTo"
        Me.cboClsTo.Size = New System.Drawing.Size(192, 21)
        Me.cboClsTo.TabIndex = 4
        '
        'cmdCombine
        '
        Me.cmdCombine.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCombine.Enabled = False
        Me.cmdCombine.Location = New System.Drawing.Point(407, 42)
        Me.cmdCombine.Name = "cmdCombine"
        Me.cmdCombine.Size = New System.Drawing.Size(75, 23)
        Me.cmdCombine.TabIndex = 4
        Me.cmdCombine.Text = "Combine"
        Me.cmdCombine.UseVisualStyleBackColor = True
        '
        'ToolTip
        '
        Me.ToolTip.ShowAlways = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 65)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(300, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "2. Set the order in which you want the classes to be combined"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(60, 81)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(164, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = ", select a class from the list below"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(74, 97)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(396, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "- click ""Remove"" if you do not want this class to be included in the combined cla" & _
            "ss"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(74, 113)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(326, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "- use the up and down arrows on the right to change the class order"
        '
        'cmdMoveUp
        '
        Me.cmdMoveUp.Location = New System.Drawing.Point(32, 7)
        Me.cmdMoveUp.Name = "cmdMoveUp"
        Me.cmdMoveUp.Size = New System.Drawing.Size(28, 27)
        Me.cmdMoveUp.TabIndex = 0
        Me.cmdMoveUp.UseVisualStyleBackColor = True
        '
        'cmdMoveDown
        '
        Me.cmdMoveDown.Location = New System.Drawing.Point(32, 43)
        Me.cmdMoveDown.Name = "cmdMoveDown"
        Me.cmdMoveDown.Size = New System.Drawing.Size(28, 27)
        Me.cmdMoveDown.TabIndex = 1
        Me.cmdMoveDown.UseVisualStyleBackColor = True
        '
        'cmdRemove
        '
        Me.cmdRemove.Location = New System.Drawing.Point(8, 85)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.Size = New System.Drawing.Size(75, 23)
        Me.cmdRemove.TabIndex = 2
        Me.cmdRemove.Text = "Remove"
        Me.cmdRemove.UseVisualStyleBackColor = True
        '
        'cmdReset
        '
        Me.cmdReset.Location = New System.Drawing.Point(8, 114)
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.Size = New System.Drawing.Size(75, 23)
        Me.cmdReset.TabIndex = 3
        Me.cmdReset.Text = "Reset"
        Me.cmdReset.UseVisualStyleBackColor = True
        '
        'btnRemoveYes
        '
        Me.btnRemoveYes.AutoSize = True
        Me.btnRemoveYes.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRemoveYes.Location = New System.Drawing.Point(12, 7)
        Me.btnRemoveYes.Name = "btnRemoveYes"
        Me.btnRemoveYes.Size = New System.Drawing.Size(296, 17)
        Me.btnRemoveYes.TabIndex = 0
        Me.btnRemoveYes.Text = "3. Remove the old classes from the competition ?       Yes"
        Me.btnRemoveYes.UseVisualStyleBackColor = True
        '
        'btnRemoveNo
        '
        Me.btnRemoveNo.AutoSize = True
        Me.btnRemoveNo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRemoveNo.Checked = True
        Me.btnRemoveNo.Location = New System.Drawing.Point(318, 7)
        Me.btnRemoveNo.Name = "btnRemoveNo"
        Me.btnRemoveNo.Size = New System.Drawing.Size(39, 17)
        Me.btnRemoveNo.TabIndex = 1
        Me.btnRemoveNo.TabStop = True
        Me.btnRemoveNo.Text = "No"
        Me.btnRemoveNo.UseVisualStyleBackColor = True
        '
        'chkRandomise
        '
        Me.chkRandomise.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkRandomise.AutoSize = True
        Me.chkRandomise.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkRandomise.Location = New System.Drawing.Point(400, 8)
        Me.chkRandomise.Name = "chkRandomise"
        Me.chkRandomise.Size = New System.Drawing.Size(79, 17)
        Me.chkRandomise.TabIndex = 2
        Me.chkRandomise.Text = "Randomise"
        Me.chkRandomise.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(31, 34)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "medium"
        '
        'cboMedTo
        '
        Me.cboMedTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMedTo.FormattingEnabled = True
        Me.cboMedTo.Location = New System.Drawing.Point(81, 31)
        Me.cboMedTo.Name = "cboMedTo"
        Me.cboMedTo.Size = New System.Drawing.Size(167, 21)
        Me.cboMedTo.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(254, 34)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(31, 13)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "class"
        '
        'dgvClasses
        '
        Me.dgvClasses.AllowUserToAddRows = False
        Me.dgvClasses.AllowUserToDeleteRows = False
        Me.dgvClasses.AllowUserToResizeRows = False
        Me.dgvClasses.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvClasses.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvClasses.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvClasses.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colMed, Me.colClass})
        Me.dgvClasses.Location = New System.Drawing.Point(12, 142)
        Me.dgvClasses.Name = "dgvClasses"
        Me.dgvClasses.ReadOnly = True
        Me.dgvClasses.RowHeadersVisible = False
        Me.dgvClasses.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvClasses.Size = New System.Drawing.Size(377, 147)
        Me.dgvClasses.TabIndex = 9
        '
        'colMed
        '
        Me.colMed.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colMed.HeaderText = "Medium"
        Me.colMed.Name = "colMed"
        Me.colMed.ReadOnly = True
        '
        'colClass
        '
        Me.colClass.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colClass.HeaderText = "Class"
        Me.colClass.Name = "colClass"
        Me.colClass.ReadOnly = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.chkRandomise)
        Me.Panel1.Controls.Add(Me.btnRemoveNo)
        Me.Panel1.Controls.Add(Me.btnRemoveYes)
        Me.Panel1.Controls.Add(Me.cmdCombine)
        Me.Panel1.Controls.Add(Me.cmdCancel)
        Me.Panel1.Location = New System.Drawing.Point(0, 297)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(495, 77)
        Me.Panel1.TabIndex = 11
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.cmdRemove)
        Me.Panel2.Controls.Add(Me.cmdMoveDown)
        Me.Panel2.Controls.Add(Me.cmdMoveUp)
        Me.Panel2.Controls.Add(Me.cmdReset)
        Me.Panel2.Location = New System.Drawing.Point(399, 143)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(96, 146)
        Me.Panel2.TabIndex = 10
        '
        'frmCombineClasses
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(496, 374)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.dgvClasses)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cboMedTo)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboClsTo)
        Me.Controls.Add(Me.lblMerge)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmCombineClasses"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmCombineClasses"
        CType(Me.dgvClasses, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdCancel As Button
    Friend WithEvents lblMerge As Label
    Friend WithEvents cboClsTo As ComboBox
    Friend WithEvents cmdCombine As Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents cmdMoveUp As Button
    Friend WithEvents cmdMoveDown As Button
    Friend WithEvents cmdRemove As Button
    Friend WithEvents cmdReset As Button
    Friend WithEvents btnRemoveYes As RadioButton
    Friend WithEvents btnRemoveNo As RadioButton
    Friend WithEvents chkRandomise As CheckBox
    Friend WithEvents Label5 As Label
    Friend WithEvents cboMedTo As ComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents dgvClasses As DataGridView
    Friend WithEvents colMed As DataGridViewTextBoxColumn
    Friend WithEvents colClass As DataGridViewTextBoxColumn
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
End Class
