<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateLists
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
        Me.cmdPastEntrants = New System.Windows.Forms.Button()
        Me.lblPastEntrants = New System.Windows.Forms.Label()
        Me.lblMembers = New System.Windows.Forms.Label()
        Me.lblClubs = New System.Windows.Forms.Label()
        Me.cmdMembers = New System.Windows.Forms.Button()
        Me.cmdClubs = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'cmdPastEntrants
        '
        Me.cmdPastEntrants.Location = New System.Drawing.Point(141, 27)
        Me.cmdPastEntrants.Name = "cmdPastEntrants"
        Me.cmdPastEntrants.Size = New System.Drawing.Size(23, 23)
        Me.cmdPastEntrants.TabIndex = 1
        Me.cmdPastEntrants.UseVisualStyleBackColor = True
        '
        'lblPastEntrants
        '
        Me.lblPastEntrants.AutoSize = True
        Me.lblPastEntrants.Location = New System.Drawing.Point(37, 32)
        Me.lblPastEntrants.Name = "lblPastEntrants"
        Me.lblPastEntrants.Size = New System.Drawing.Size(69, 13)
        Me.lblPastEntrants.TabIndex = 0
        Me.lblPastEntrants.Text = "Past entrants"
        '
        'lblMembers
        '
        Me.lblMembers.AutoSize = True
        Me.lblMembers.Location = New System.Drawing.Point(37, 66)
        Me.lblMembers.Name = "lblMembers"
        Me.lblMembers.Size = New System.Drawing.Size(50, 13)
        Me.lblMembers.TabIndex = 2
        Me.lblMembers.Text = "Members"
        '
        'lblClubs
        '
        Me.lblClubs.AutoSize = True
        Me.lblClubs.Location = New System.Drawing.Point(37, 100)
        Me.lblClubs.Name = "lblClubs"
        Me.lblClubs.Size = New System.Drawing.Size(76, 13)
        Me.lblClubs.TabIndex = 4
        Me.lblClubs.Text = "Clubs/Schools"
        '
        'cmdMembers
        '
        Me.cmdMembers.Location = New System.Drawing.Point(141, 61)
        Me.cmdMembers.Name = "cmdMembers"
        Me.cmdMembers.Size = New System.Drawing.Size(23, 23)
        Me.cmdMembers.TabIndex = 3
        Me.cmdMembers.UseVisualStyleBackColor = True
        '
        'cmdClubs
        '
        Me.cmdClubs.Location = New System.Drawing.Point(141, 95)
        Me.cmdClubs.Name = "cmdClubs"
        Me.cmdClubs.Size = New System.Drawing.Size(23, 23)
        Me.cmdClubs.TabIndex = 5
        Me.cmdClubs.UseVisualStyleBackColor = True
        '
        'frmUpdateLists
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(204, 148)
        Me.Controls.Add(Me.cmdClubs)
        Me.Controls.Add(Me.cmdMembers)
        Me.Controls.Add(Me.lblClubs)
        Me.Controls.Add(Me.lblMembers)
        Me.Controls.Add(Me.lblPastEntrants)
        Me.Controls.Add(Me.cmdPastEntrants)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmUpdateLists"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select a list"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdPastEntrants As Button
    Friend WithEvents lblPastEntrants As Label
    Friend WithEvents lblMembers As Label
    Friend WithEvents lblClubs As Label
    Friend WithEvents cmdMembers As Button
    Friend WithEvents cmdClubs As Button
End Class
