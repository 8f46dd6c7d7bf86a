<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateMedium
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblName = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.lblClasses = New System.Windows.Forms.Label()
        Me.lstClasses = New System.Windows.Forms.ListBox()
        Me.cmdAddClass = New System.Windows.Forms.Button()
        Me.cmdRemoveClass = New System.Windows.Forms.Button()
        Me.cmdDescription = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(12, 15)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(80, 18)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "Name"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(100, 12)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(308, 20)
        Me.txtName.TabIndex = 1
        '
        'lblClasses
        '
        Me.lblClasses.Location = New System.Drawing.Point(12, 42)
        Me.lblClasses.Name = "lblClasses"
        Me.lblClasses.Size = New System.Drawing.Size(80, 18)
        Me.lblClasses.TabIndex = 2
        Me.lblClasses.Text = "Classes"
        '
        'lstClasses
        '
        Me.lstClasses.Location = New System.Drawing.Point(100, 42)
        Me.lstClasses.Name = "lstClasses"
        Me.lstClasses.Size = New System.Drawing.Size(220, 212)
        Me.lstClasses.TabIndex = 3
        '
        'cmdAddClass
        '
        Me.cmdAddClass.Location = New System.Drawing.Point(328, 42)
        Me.cmdAddClass.Name = "cmdAddClass"
        Me.cmdAddClass.Size = New System.Drawing.Size(80, 23)
        Me.cmdAddClass.TabIndex = 4
        Me.cmdAddClass.Text = "Add"
        '
        'cmdRemoveClass
        '
        Me.cmdRemoveClass.Location = New System.Drawing.Point(328, 71)
        Me.cmdRemoveClass.Name = "cmdRemoveClass"
        Me.cmdRemoveClass.Size = New System.Drawing.Size(80, 23)
        Me.cmdRemoveClass.TabIndex = 5
        Me.cmdRemoveClass.Text = "Remove"
        '
        'cmdDescription
        '
        Me.cmdDescription.Location = New System.Drawing.Point(328, 100)
        Me.cmdDescription.Name = "cmdDescription"
        Me.cmdDescription.Size = New System.Drawing.Size(80, 23)
        Me.cmdDescription.TabIndex = 6
        Me.cmdDescription.Text = "Description"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(12, 295)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 7
        Me.cmdCancel.Text = "Cancel"
        '
        'cmdApply
        '
        Me.cmdApply.Location = New System.Drawing.Point(333, 295)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 8
        Me.cmdApply.Text = "Apply"
        '
        'frmUpdateMedium
        '
        Me.AcceptButton = Me.cmdApply
        Me.CancelButton = Me.cmdCancel
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 330)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.lblClasses)
        Me.Controls.Add(Me.lstClasses)
        Me.Controls.Add(Me.cmdAddClass)
        Me.Controls.Add(Me.cmdRemoveClass)
        Me.Controls.Add(Me.cmdDescription)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdApply)
        Me.Name = "frmUpdateMedium"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Update medium"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblClasses As System.Windows.Forms.Label
    Friend WithEvents lstClasses As System.Windows.Forms.ListBox
    Friend WithEvents cmdAddClass As System.Windows.Forms.Button
    Friend WithEvents cmdRemoveClass As System.Windows.Forms.Button
    Friend WithEvents cmdDescription As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdApply As System.Windows.Forms.Button
End Class
