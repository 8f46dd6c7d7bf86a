<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPublishLeague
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
        Me.grpShow = New System.Windows.Forms.GroupBox()
        Me.chkShowAll = New System.Windows.Forms.CheckBox()
        Me.chkShowMedia = New System.Windows.Forms.CheckBox()
        Me.chkShowClasses = New System.Windows.Forms.CheckBox()
        Me.grpOutput = New System.Windows.Forms.GroupBox()
        Me.chkPreview = New System.Windows.Forms.CheckBox()
        Me.cmdExcel = New System.Windows.Forms.Button()
        Me.cmdHTML = New System.Windows.Forms.Button()
        Me.lblPrinter = New System.Windows.Forms.Label()
        Me.lblHTML = New System.Windows.Forms.Label()
        Me.cmdPrinter = New System.Windows.Forms.Button()
        Me.lblExcel = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.grpShow.SuspendLayout()
        Me.grpOutput.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpShow
        '
        Me.grpShow.Controls.Add(Me.chkShowAll)
        Me.grpShow.Controls.Add(Me.chkShowMedia)
        Me.grpShow.Controls.Add(Me.chkShowClasses)
        Me.grpShow.Location = New System.Drawing.Point(16, 26)
        Me.grpShow.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grpShow.Name = "grpShow"
        Me.grpShow.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grpShow.Size = New System.Drawing.Size(326, 175)
        Me.grpShow.TabIndex = 0
        Me.grpShow.TabStop = False
        Me.grpShow.Text = "Produce league results for...."
        '
        'chkShowAll
        '
        Me.chkShowAll.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkShowAll.Location = New System.Drawing.Point(52, 123)
        Me.chkShowAll.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkShowAll.Name = "chkShowAll"
        Me.chkShowAll.Size = New System.Drawing.Size(230, 37)
        Me.chkShowAll.TabIndex = 2
        Me.chkShowAll.Text = "All classes combined"
        Me.chkShowAll.UseVisualStyleBackColor = True
        '
        'chkShowMedia
        '
        Me.chkShowMedia.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkShowMedia.Location = New System.Drawing.Point(52, 77)
        Me.chkShowMedia.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkShowMedia.Name = "chkShowMedia"
        Me.chkShowMedia.Size = New System.Drawing.Size(230, 37)
        Me.chkShowMedia.TabIndex = 1
        Me.chkShowMedia.Text = "Each medium"
        Me.chkShowMedia.UseVisualStyleBackColor = True
        '
        'chkShowClasses
        '
        Me.chkShowClasses.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkShowClasses.Checked = True
        Me.chkShowClasses.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowClasses.Location = New System.Drawing.Point(52, 31)
        Me.chkShowClasses.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkShowClasses.Name = "chkShowClasses"
        Me.chkShowClasses.Size = New System.Drawing.Size(230, 37)
        Me.chkShowClasses.TabIndex = 0
        Me.chkShowClasses.Text = "Each class"
        Me.chkShowClasses.UseVisualStyleBackColor = True
        '
        'grpOutput
        '
        Me.grpOutput.Controls.Add(Me.chkPreview)
        Me.grpOutput.Controls.Add(Me.cmdExcel)
        Me.grpOutput.Controls.Add(Me.cmdHTML)
        Me.grpOutput.Controls.Add(Me.lblPrinter)
        Me.grpOutput.Controls.Add(Me.lblHTML)
        Me.grpOutput.Controls.Add(Me.cmdPrinter)
        Me.grpOutput.Controls.Add(Me.lblExcel)
        Me.grpOutput.Location = New System.Drawing.Point(374, 26)
        Me.grpOutput.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grpOutput.Name = "grpOutput"
        Me.grpOutput.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grpOutput.Size = New System.Drawing.Size(326, 175)
        Me.grpOutput.TabIndex = 1
        Me.grpOutput.TabStop = False
        Me.grpOutput.Text = "Output to...."
        '
        'chkPreview
        '
        Me.chkPreview.AutoSize = True
        Me.chkPreview.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPreview.Checked = True
        Me.chkPreview.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPreview.Location = New System.Drawing.Point(135, 129)
        Me.chkPreview.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkPreview.Name = "chkPreview"
        Me.chkPreview.Size = New System.Drawing.Size(88, 24)
        Me.chkPreview.TabIndex = 3
        Me.chkPreview.Text = "preview"
        Me.chkPreview.UseVisualStyleBackColor = True
        '
        'cmdExcel
        '
        Me.cmdExcel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdExcel.Location = New System.Drawing.Point(252, 31)
        Me.cmdExcel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmdExcel.Name = "cmdExcel"
        Me.cmdExcel.Size = New System.Drawing.Size(34, 35)
        Me.cmdExcel.TabIndex = 1
        Me.cmdExcel.UseVisualStyleBackColor = True
        '
        'cmdHTML
        '
        Me.cmdHTML.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdHTML.Location = New System.Drawing.Point(252, 77)
        Me.cmdHTML.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmdHTML.Name = "cmdHTML"
        Me.cmdHTML.Size = New System.Drawing.Size(34, 35)
        Me.cmdHTML.TabIndex = 3
        Me.cmdHTML.UseVisualStyleBackColor = True
        '
        'lblPrinter
        '
        Me.lblPrinter.AutoSize = True
        Me.lblPrinter.Location = New System.Drawing.Point(30, 131)
        Me.lblPrinter.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPrinter.Name = "lblPrinter"
        Me.lblPrinter.Size = New System.Drawing.Size(108, 20)
        Me.lblPrinter.TabIndex = 4
        Me.lblPrinter.Text = "Printer (totals)"
        '
        'lblHTML
        '
        Me.lblHTML.AutoSize = True
        Me.lblHTML.Location = New System.Drawing.Point(30, 85)
        Me.lblHTML.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHTML.Name = "lblHTML"
        Me.lblHTML.Size = New System.Drawing.Size(105, 20)
        Me.lblHTML.TabIndex = 2
        Me.lblHTML.Text = "HTML (totals)"
        '
        'cmdPrinter
        '
        Me.cmdPrinter.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdPrinter.Location = New System.Drawing.Point(252, 123)
        Me.cmdPrinter.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmdPrinter.Name = "cmdPrinter"
        Me.cmdPrinter.Size = New System.Drawing.Size(34, 35)
        Me.cmdPrinter.TabIndex = 5
        Me.cmdPrinter.UseVisualStyleBackColor = True
        '
        'lblExcel
        '
        Me.lblExcel.AutoSize = True
        Me.lblExcel.Location = New System.Drawing.Point(30, 38)
        Me.lblExcel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblExcel.Name = "lblExcel"
        Me.lblExcel.Size = New System.Drawing.Size(197, 20)
        Me.lblExcel.TabIndex = 0
        Me.lblExcel.Text = "Excel (all qualifying scores)"
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(18, 222)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(112, 35)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'frmPublishLeague
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(717, 275)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.grpOutput)
        Me.Controls.Add(Me.grpShow)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frmPublishLeague"
        Me.Text = "Form2"
        Me.grpShow.ResumeLayout(False)
        Me.grpOutput.ResumeLayout(False)
        Me.grpOutput.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpShow As GroupBox
    Friend WithEvents chkShowAll As CheckBox
    Friend WithEvents chkShowMedia As CheckBox
    Friend WithEvents chkShowClasses As CheckBox
    Friend WithEvents grpOutput As GroupBox
    Friend WithEvents cmdExcel As Button
    Friend WithEvents cmdHTML As Button
    Friend WithEvents lblPrinter As Label
    Friend WithEvents lblHTML As Label
    Friend WithEvents cmdPrinter As Button
    Friend WithEvents lblExcel As Label
    Friend WithEvents cmdCancel As Button
    Friend WithEvents chkPreview As CheckBox
End Class
