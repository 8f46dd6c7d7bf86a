<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmModify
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmModify))
        Me.dgvComponent = New System.Windows.Forms.DataGridView()
        Me.colSeq = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDirectory = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colProgramName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colIconColour = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.colNotes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdRemove = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.cmdFinish = New System.Windows.Forms.Button()
        CType(Me.dgvComponent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvComponent
        '
        Me.dgvComponent.AllowUserToAddRows = False
        Me.dgvComponent.AllowUserToDeleteRows = False
        Me.dgvComponent.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgvComponent.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvComponent.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colSeq, Me.colName, Me.colDirectory, Me.colProgramName, Me.colIconColour, Me.colNotes})
        Me.dgvComponent.Location = New System.Drawing.Point(11, 13)
        Me.dgvComponent.MultiSelect = False
        Me.dgvComponent.Name = "dgvComponent"
        Me.dgvComponent.RowHeadersVisible = False
        Me.dgvComponent.Size = New System.Drawing.Size(742, 23)
        Me.dgvComponent.TabIndex = 0
        '
        'colSeq
        '
        Me.colSeq.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colSeq.DefaultCellStyle = DataGridViewCellStyle1
        Me.colSeq.HeaderText = "Seq"
        Me.colSeq.Name = "colSeq"
        Me.colSeq.Width = 51
        '
        'colName
        '
        Me.colName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colName.HeaderText = "Program"
        Me.colName.Name = "colName"
        Me.colName.Width = 71
        '
        'colDirectory
        '
        Me.colDirectory.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colDirectory.HeaderText = "Directory"
        Me.colDirectory.Name = "colDirectory"
        Me.colDirectory.Width = 74
        '
        'colProgramName
        '
        Me.colProgramName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colProgramName.HeaderText = "Program Name"
        Me.colProgramName.Name = "colProgramName"
        Me.colProgramName.Width = 102
        '
        'colIconColour
        '
        Me.colIconColour.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colIconColour.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.colIconColour.HeaderText = "Colour"
        Me.colIconColour.Name = "colIconColour"
        Me.colIconColour.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colIconColour.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colIconColour.Width = 62
        '
        'colNotes
        '
        Me.colNotes.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colNotes.DefaultCellStyle = DataGridViewCellStyle2
        Me.colNotes.HeaderText = "Notes"
        Me.colNotes.Name = "colNotes"
        '
        'cmdRemove
        '
        Me.cmdRemove.Location = New System.Drawing.Point(15, 6)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.Size = New System.Drawing.Size(75, 23)
        Me.cmdRemove.TabIndex = 1
        Me.cmdRemove.Text = "Remove"
        Me.cmdRemove.UseVisualStyleBackColor = True
        Me.cmdRemove.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.cmdAdd)
        Me.Panel1.Controls.Add(Me.cmdFinish)
        Me.Panel1.Controls.Add(Me.cmdRemove)
        Me.Panel1.Location = New System.Drawing.Point(-3, 36)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(769, 40)
        Me.Panel1.TabIndex = 2
        '
        'cmdAdd
        '
        Me.cmdAdd.Location = New System.Drawing.Point(569, 6)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(75, 23)
        Me.cmdAdd.TabIndex = 3
        Me.cmdAdd.Text = "Add"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'cmdFinish
        '
        Me.cmdFinish.Location = New System.Drawing.Point(681, 6)
        Me.cmdFinish.Name = "cmdFinish"
        Me.cmdFinish.Size = New System.Drawing.Size(75, 23)
        Me.cmdFinish.TabIndex = 2
        Me.cmdFinish.Text = "Finish"
        Me.cmdFinish.UseVisualStyleBackColor = True
        '
        'frmModify
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(765, 77)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.dgvComponent)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmModify"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmModify"
        CType(Me.dgvComponent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvComponent As System.Windows.Forms.DataGridView
    Friend WithEvents cmdRemove As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents cmdFinish As System.Windows.Forms.Button
    Friend WithEvents colSeq As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDirectory As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colProgramName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colIconColour As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents colNotes As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
