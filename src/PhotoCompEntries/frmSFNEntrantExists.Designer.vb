<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmSFNEntrantExists
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblMerge = New System.Windows.Forms.Label()
        Me.lblReplace = New System.Windows.Forms.Label()
        Me.lblRename = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdMerge = New System.Windows.Forms.Button()
        Me.cmdReplace = New System.Windows.Forms.Button()
        Me.cmdRename = New System.Windows.Forms.Button()
        Me.lblAbort = New System.Windows.Forms.Label()
        Me.txtFirstName = New System.Windows.Forms.TextBox()
        Me.txtLastName = New System.Windows.Forms.TextBox()
        Me.cmdAbort = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(146, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "An entry for xx already exists. "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(35, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Would you like to"
        '
        'lblMerge
        '
        Me.lblMerge.AutoSize = True
        Me.lblMerge.Location = New System.Drawing.Point(53, 65)
        Me.lblMerge.Name = "lblMerge"
        Me.lblMerge.Size = New System.Drawing.Size(109, 13)
        Me.lblMerge.TabIndex = 2
        Me.lblMerge.Text = "Merge the two entries"
        '
        'lblReplace
        '
        Me.lblReplace.AutoSize = True
        Me.lblReplace.Location = New System.Drawing.Point(53, 100)
        Me.lblReplace.Name = "lblReplace"
        Me.lblReplace.Size = New System.Drawing.Size(213, 13)
        Me.lblReplace.TabIndex = 3
        Me.lblReplace.Text = "Replace the existing entry with the new one"
        '
        'lblRename
        '
        Me.lblRename.AutoSize = True
        Me.lblRename.Location = New System.Drawing.Point(53, 136)
        Me.lblRename.Name = "lblRename"
        Me.lblRename.Size = New System.Drawing.Size(258, 13)
        Me.lblRename.TabIndex = 4
        Me.lblRename.Text = "Change the name of the new entrant to...  First name "
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(415, 136)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(52, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "last name"
        '
        'cmdMerge
        '
        Me.cmdMerge.Location = New System.Drawing.Point(597, 60)
        Me.cmdMerge.Name = "cmdMerge"
        Me.cmdMerge.Size = New System.Drawing.Size(23, 23)
        Me.cmdMerge.TabIndex = 6
        Me.cmdMerge.UseVisualStyleBackColor = True
        '
        'cmdReplace
        '
        Me.cmdReplace.Location = New System.Drawing.Point(597, 95)
        Me.cmdReplace.Name = "cmdReplace"
        Me.cmdReplace.Size = New System.Drawing.Size(23, 23)
        Me.cmdReplace.TabIndex = 7
        Me.cmdReplace.UseVisualStyleBackColor = True
        '
        'cmdRename
        '
        Me.cmdRename.Location = New System.Drawing.Point(597, 130)
        Me.cmdRename.Name = "cmdRename"
        Me.cmdRename.Size = New System.Drawing.Size(23, 23)
        Me.cmdRename.TabIndex = 8
        Me.cmdRename.UseVisualStyleBackColor = True
        '
        'lblAbort
        '
        Me.lblAbort.AutoSize = True
        Me.lblAbort.Location = New System.Drawing.Point(53, 170)
        Me.lblAbort.Name = "lblAbort"
        Me.lblAbort.Size = New System.Drawing.Size(89, 13)
        Me.lblAbort.TabIndex = 9
        Me.lblAbort.Text = "Cancel the import"
        '
        'txtFirstName
        '
        Me.txtFirstName.Location = New System.Drawing.Point(317, 134)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(92, 20)
        Me.txtFirstName.TabIndex = 10
        '
        'txtLastName
        '
        Me.txtLastName.Location = New System.Drawing.Point(467, 133)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(124, 20)
        Me.txtLastName.TabIndex = 11
        '
        'cmdAbort
        '
        Me.cmdAbort.Location = New System.Drawing.Point(597, 165)
        Me.cmdAbort.Name = "cmdAbort"
        Me.cmdAbort.Size = New System.Drawing.Size(23, 23)
        Me.cmdAbort.TabIndex = 12
        Me.cmdAbort.UseVisualStyleBackColor = True
        '
        'frmSFNEntrantExists
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(652, 202)
        Me.Controls.Add(Me.cmdAbort)
        Me.Controls.Add(Me.txtLastName)
        Me.Controls.Add(Me.txtFirstName)
        Me.Controls.Add(Me.lblAbort)
        Me.Controls.Add(Me.cmdRename)
        Me.Controls.Add(Me.cmdReplace)
        Me.Controls.Add(Me.cmdMerge)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblRename)
        Me.Controls.Add(Me.lblReplace)
        Me.Controls.Add(Me.lblMerge)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmSFNEntrantExists"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmSFNEntrantExists"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents lblMerge As Label
    Friend WithEvents lblReplace As Label
    Friend WithEvents lblRename As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents cmdMerge As Button
    Friend WithEvents cmdReplace As Button
    Friend WithEvents cmdRename As Button
    Friend WithEvents lblAbort As Label
    Friend WithEvents txtFirstName As TextBox
    Friend WithEvents txtLastName As TextBox
    Friend WithEvents cmdAbort As Button
    Friend WithEvents ToolTip As ToolTip
End Class
