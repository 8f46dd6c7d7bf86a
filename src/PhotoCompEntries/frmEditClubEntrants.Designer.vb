<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditClubEntrants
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
        Me.lblCaption = New System.Windows.Forms.Label()
        Me.lblLimits = New System.Windows.Forms.Label()
        Me.clbEntries = New System.Windows.Forms.CheckedListBox()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdReturn = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblCaption
        '
        Me.lblCaption.AutoSize = True
        Me.lblCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblCaption.Location = New System.Drawing.Point(12, 9)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(100, 16)
        Me.lblCaption.TabIndex = 0
        Me.lblCaption.Text = "Club entries"
        '
        'lblLimits
        '
        Me.lblLimits.AutoSize = True
        Me.lblLimits.Location = New System.Drawing.Point(12, 32)
        Me.lblLimits.Name = "lblLimits"
        Me.lblLimits.Size = New System.Drawing.Size(100, 13)
        Me.lblLimits.TabIndex = 1
        '
        'clbEntries
        '
        Me.clbEntries.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.clbEntries.CheckOnClick = True
        Me.clbEntries.FormattingEnabled = True
        Me.clbEntries.IntegralHeight = False
        Me.clbEntries.Location = New System.Drawing.Point(12, 52)
        Me.clbEntries.Name = "clbEntries"
        Me.clbEntries.Size = New System.Drawing.Size(460, 250)
        Me.clbEntries.TabIndex = 2
        '
        'cmdDelete
        '
        Me.cmdDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDelete.Enabled = False
        Me.cmdDelete.Location = New System.Drawing.Point(352, 312)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(120, 23)
        Me.cmdDelete.TabIndex = 3
        Me.cmdDelete.Text = "Delete ticked entries"
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'cmdReturn
        '
        Me.cmdReturn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdReturn.Location = New System.Drawing.Point(12, 312)
        Me.cmdReturn.Name = "cmdReturn"
        Me.cmdReturn.Size = New System.Drawing.Size(75, 23)
        Me.cmdReturn.TabIndex = 4
        Me.cmdReturn.Text = "Return"
        Me.cmdReturn.UseVisualStyleBackColor = True
        '
        'frmEditClubEntrants
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 347)
        Me.Controls.Add(Me.lblCaption)
        Me.Controls.Add(Me.lblLimits)
        Me.Controls.Add(Me.clbEntries)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdReturn)
        Me.Name = "frmEditClubEntrants"
        Me.Text = "frmEditClubEntrants"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblCaption As System.Windows.Forms.Label
    Friend WithEvents lblLimits As System.Windows.Forms.Label
    Friend WithEvents clbEntries As System.Windows.Forms.CheckedListBox
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdReturn As System.Windows.Forms.Button
End Class
