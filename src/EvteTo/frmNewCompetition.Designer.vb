<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNewCompetition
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
        Me.lblSelectedFolder = New System.Windows.Forms.Label()
        Me.lblSelectedFolderLit = New System.Windows.Forms.Label()
        Me.lblCompNameLit = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdCreate = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblCompName = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblSelectedFolder
        '
        Me.lblSelectedFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSelectedFolder.BackColor = System.Drawing.SystemColors.Window
        Me.lblSelectedFolder.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSelectedFolder.Location = New System.Drawing.Point(15, 184)
        Me.lblSelectedFolder.Name = "lblSelectedFolder"
        Me.lblSelectedFolder.Size = New System.Drawing.Size(448, 20)
        Me.lblSelectedFolder.TabIndex = 4
        Me.lblSelectedFolder.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSelectedFolderLit
        '
        Me.lblSelectedFolderLit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblSelectedFolderLit.AutoSize = True
        Me.lblSelectedFolderLit.Location = New System.Drawing.Point(12, 163)
        Me.lblSelectedFolderLit.Name = "lblSelectedFolderLit"
        Me.lblSelectedFolderLit.Size = New System.Drawing.Size(78, 13)
        Me.lblSelectedFolderLit.TabIndex = 3
        Me.lblSelectedFolderLit.Text = "Selected folder"
        '
        'lblCompNameLit
        '
        Me.lblCompNameLit.AutoSize = True
        Me.lblCompNameLit.Location = New System.Drawing.Point(12, 8)
        Me.lblCompNameLit.Name = "lblCompNameLit"
        Me.lblCompNameLit.Size = New System.Drawing.Size(91, 13)
        Me.lblCompNameLit.TabIndex = 5
        Me.lblCompNameLit.Text = "Competition name"
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(15, 217)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 9
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdCreate
        '
        Me.cmdCreate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCreate.Location = New System.Drawing.Point(392, 217)
        Me.cmdCreate.Name = "cmdCreate"
        Me.cmdCreate.Size = New System.Drawing.Size(75, 23)
        Me.cmdCreate.TabIndex = 10
        Me.cmdCreate.Text = "Create"
        Me.cmdCreate.UseVisualStyleBackColor = True
        '
        'lblCompName
        '
        Me.lblCompName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCompName.BackColor = System.Drawing.SystemColors.Window
        Me.lblCompName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCompName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCompName.Location = New System.Drawing.Point(15, 29)
        Me.lblCompName.Name = "lblCompName"
        Me.lblCompName.Size = New System.Drawing.Size(443, 20)
        Me.lblCompName.TabIndex = 39
        Me.lblCompName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmNewCompetition
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(479, 252)
        Me.Controls.Add(Me.lblCompName)
        Me.Controls.Add(Me.cmdCreate)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.lblCompNameLit)
        Me.Controls.Add(Me.lblSelectedFolderLit)
        Me.Controls.Add(Me.lblSelectedFolder)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(327, 286)
        Me.Name = "frmNewCompetition"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "OpenCloseCompetition"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblSelectedFolder As System.Windows.Forms.Label
    Friend WithEvents lblSelectedFolderLit As System.Windows.Forms.Label
    Friend WithEvents lblCompNameLit As System.Windows.Forms.Label
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdCreate As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents lblCompName As System.Windows.Forms.Label
End Class
