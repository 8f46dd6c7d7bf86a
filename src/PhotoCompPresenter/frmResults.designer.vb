<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmResults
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
        Me.lblClass = New System.Windows.Forms.Label()
        Me.lsvResults = New System.Windows.Forms.ListView()
        Me.colRank = New System.Windows.Forms.ColumnHeader()
        Me.colItem = New System.Windows.Forms.ColumnHeader()
        Me.colScore = New System.Windows.Forms.ColumnHeader()
        Me.cmdFinish = New System.Windows.Forms.Button()
        Me.pnlControls = New System.Windows.Forms.Panel()
        Me.cmdExport = New System.Windows.Forms.Button()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.cmdPrevious = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlControls.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblClass
        '
        Me.lblClass.AutoSize = True
        Me.lblClass.Location = New System.Drawing.Point(12, 12)
        Me.lblClass.Margin = New System.Windows.Forms.Padding(0)
        Me.lblClass.Name = "lblClass"
        Me.lblClass.Size = New System.Drawing.Size(32, 13)
        Me.lblClass.TabIndex = 0
        Me.lblClass.Text = "Class"
        Me.lblClass.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lsvResults
        '
        Me.lsvResults.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lsvResults.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colRank, Me.colItem, Me.colScore})
        Me.lsvResults.FullRowSelect = True
        Me.lsvResults.GridLines = True
        Me.lsvResults.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lsvResults.HideSelection = False
        Me.lsvResults.Location = New System.Drawing.Point(11, 33)
        Me.lsvResults.MultiSelect = False
        Me.lsvResults.Name = "lsvResults"
        Me.lsvResults.Size = New System.Drawing.Size(570, 164)
        Me.lsvResults.TabIndex = 1
        Me.lsvResults.UseCompatibleStateImageBehavior = False
        Me.lsvResults.View = System.Windows.Forms.View.Details
        '
        'colRank
        '
        Me.colRank.Text = "Rank"
        Me.colRank.Width = 50
        '
        'colItem
        '
        Me.colItem.Text = ""
        Me.colItem.Width = 300
        '
        'colScore
        '
        Me.colScore.Text = "Score"
        Me.colScore.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.colScore.Width = 50
        '
        'cmdFinish
        '
        Me.cmdFinish.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdFinish.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdFinish.Location = New System.Drawing.Point(506, 3)
        Me.cmdFinish.Name = "cmdFinish"
        Me.cmdFinish.Size = New System.Drawing.Size(75, 23)
        Me.cmdFinish.TabIndex = 4
        Me.cmdFinish.Text = "Finish"
        Me.cmdFinish.UseVisualStyleBackColor = True
        '
        'pnlControls
        '
        Me.pnlControls.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlControls.Controls.Add(Me.cmdExport)
        Me.pnlControls.Controls.Add(Me.cmdNext)
        Me.pnlControls.Controls.Add(Me.cmdPrevious)
        Me.pnlControls.Controls.Add(Me.cmdFinish)
        Me.pnlControls.Location = New System.Drawing.Point(1, 207)
        Me.pnlControls.Name = "pnlControls"
        Me.pnlControls.Size = New System.Drawing.Size(594, 26)
        Me.pnlControls.TabIndex = 2
        '
        'cmdExport
        '
        Me.cmdExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExport.Location = New System.Drawing.Point(384, 3)
        Me.cmdExport.Name = "cmdExport"
        Me.cmdExport.Size = New System.Drawing.Size(75, 23)
        Me.cmdExport.TabIndex = 3
        Me.cmdExport.Text = "Export"
        Me.cmdExport.UseVisualStyleBackColor = True
        '
        'cmdNext
        '
        Me.cmdNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdNext.Location = New System.Drawing.Point(97, 3)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(75, 23)
        Me.cmdNext.TabIndex = 1
        Me.cmdNext.Text = "Next"
        Me.cmdNext.UseVisualStyleBackColor = True
        Me.cmdNext.Visible = False
        '
        'cmdPrevious
        '
        Me.cmdPrevious.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdPrevious.Location = New System.Drawing.Point(10, 3)
        Me.cmdPrevious.Name = "cmdPrevious"
        Me.cmdPrevious.Size = New System.Drawing.Size(75, 23)
        Me.cmdPrevious.TabIndex = 0
        Me.cmdPrevious.Text = "Previous"
        Me.cmdPrevious.UseVisualStyleBackColor = True
        Me.cmdPrevious.Visible = False
        '
        'frmResults
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(594, 240)
        Me.Controls.Add(Me.pnlControls)
        Me.Controls.Add(Me.lsvResults)
        Me.Controls.Add(Me.lblClass)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MinimumSize = New System.Drawing.Size(428, 240)
        Me.Name = "frmResults"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmResults"
        Me.pnlControls.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblClass As Label
    Friend WithEvents lsvResults As ListView
    Friend WithEvents colRank As ColumnHeader
    Friend WithEvents colItem As ColumnHeader
    Friend WithEvents colScore As ColumnHeader
    Friend WithEvents cmdFinish As Button
    Friend WithEvents pnlControls As Panel
    Friend WithEvents cmdNext As Button
    Friend WithEvents cmdPrevious As Button
    Friend WithEvents cmdExport As Button
    Friend WithEvents ToolTip As ToolTip
End Class
