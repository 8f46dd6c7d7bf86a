<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmSelectScoresheets
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnPerClub = New System.Windows.Forms.RadioButton()
        Me.btnComp = New System.Windows.Forms.RadioButton()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.cmdReturn = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnPerClub
        '
        Me.btnPerClub.AutoSize = True
        Me.btnPerClub.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPerClub.Location = New System.Drawing.Point(217, 30)
        Me.btnPerClub.Name = "btnPerClub"
        Me.btnPerClub.Size = New System.Drawing.Size(152, 17)
        Me.btnPerClub.TabIndex = 0
        Me.btnPerClub.Text = "A scoresheet for each club"
        Me.btnPerClub.UseVisualStyleBackColor = True
        '
        'btnComp
        '
        Me.btnComp.AutoSize = True
        Me.btnComp.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnComp.Checked = True
        Me.btnComp.Location = New System.Drawing.Point(24, 30)
        Me.btnComp.Name = "btnComp"
        Me.btnComp.Size = New System.Drawing.Size(177, 17)
        Me.btnComp.TabIndex = 1
        Me.btnComp.TabStop = True
        Me.btnComp.Text = "A scoresheet for the competition"
        Me.btnComp.UseVisualStyleBackColor = True
        '
        'cmdNext
        '
        Me.cmdNext.Location = New System.Drawing.Point(294, 61)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(75, 23)
        Me.cmdNext.TabIndex = 3
        Me.cmdNext.Text = "Next"
        Me.cmdNext.UseVisualStyleBackColor = True
        '
        'cmdReturn
        '
        Me.cmdReturn.Location = New System.Drawing.Point(24, 61)
        Me.cmdReturn.Name = "cmdReturn"
        Me.cmdReturn.Size = New System.Drawing.Size(75, 23)
        Me.cmdReturn.TabIndex = 4
        Me.cmdReturn.Text = "Return"
        Me.cmdReturn.UseVisualStyleBackColor = True
        '
        'frmSelectScoresheets
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(393, 96)
        Me.Controls.Add(Me.cmdReturn)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.btnComp)
        Me.Controls.Add(Me.btnPerClub)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSelectScoresheets"
        Me.Text = "frmPrintClubEScoresheets"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnPerClub As RadioButton
    Friend WithEvents btnComp As RadioButton
    Friend WithEvents cmdNext As Button
    Friend WithEvents cmdReturn As Button
End Class
