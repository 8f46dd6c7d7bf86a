<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPublishWebData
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
        Me.lblComp = New System.Windows.Forms.Label()
        Me.lblDates = New System.Windows.Forms.Label()
        Me.lblFolder = New System.Windows.Forms.Label()
        Me.cmdPublish = New System.Windows.Forms.Button()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.lblOld = New System.Windows.Forms.Label()
        Me.cboOldComps = New System.Windows.Forms.ComboBox()
        Me.cmdRemoveOld = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblComp
        '
        Me.lblComp.Location = New System.Drawing.Point(12, 12)
        Me.lblComp.Name = "lblComp"
        Me.lblComp.Size = New System.Drawing.Size(456, 18)
        Me.lblComp.TabIndex = 0
        Me.lblComp.Text = ""
        '
        'lblDates
        '
        Me.lblDates.Location = New System.Drawing.Point(12, 34)
        Me.lblDates.Name = "lblDates"
        Me.lblDates.Size = New System.Drawing.Size(456, 18)
        Me.lblDates.TabIndex = 1
        Me.lblDates.Text = ""
        '
        'lblFolder
        '
        Me.lblFolder.Location = New System.Drawing.Point(12, 56)
        Me.lblFolder.Name = "lblFolder"
        Me.lblFolder.Size = New System.Drawing.Size(456, 18)
        Me.lblFolder.TabIndex = 2
        Me.lblFolder.Text = ""
        '
        'cmdPublish
        '
        Me.cmdPublish.Location = New System.Drawing.Point(12, 82)
        Me.cmdPublish.Name = "cmdPublish"
        Me.cmdPublish.Size = New System.Drawing.Size(75, 23)
        Me.cmdPublish.TabIndex = 3
        Me.cmdPublish.Text = "Publish"
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(95, 87)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(373, 36)
        Me.lblStatus.TabIndex = 4
        Me.lblStatus.Text = ""
        '
        'lblOld
        '
        Me.lblOld.Location = New System.Drawing.Point(12, 135)
        Me.lblOld.Name = "lblOld"
        Me.lblOld.Size = New System.Drawing.Size(456, 18)
        Me.lblOld.TabIndex = 5
        Me.lblOld.Text = "Remove an old competition from the web"
        '
        'cboOldComps
        '
        Me.cboOldComps.Location = New System.Drawing.Point(12, 157)
        Me.cboOldComps.Name = "cboOldComps"
        Me.cboOldComps.Size = New System.Drawing.Size(370, 21)
        Me.cboOldComps.TabIndex = 6
        Me.cboOldComps.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'cmdRemoveOld
        '
        Me.cmdRemoveOld.Location = New System.Drawing.Point(393, 156)
        Me.cmdRemoveOld.Name = "cmdRemoveOld"
        Me.cmdRemoveOld.Size = New System.Drawing.Size(75, 23)
        Me.cmdRemoveOld.TabIndex = 7
        Me.cmdRemoveOld.Text = "Remove"
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(393, 200)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 8
        Me.cmdClose.Text = "Close"
        '
        'frmPublishWebData
        '
        Me.CancelButton = Me.cmdClose
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(480, 235)
        Me.Controls.Add(Me.lblComp)
        Me.Controls.Add(Me.lblDates)
        Me.Controls.Add(Me.lblFolder)
        Me.Controls.Add(Me.cmdPublish)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.lblOld)
        Me.Controls.Add(Me.cboOldComps)
        Me.Controls.Add(Me.cmdRemoveOld)
        Me.Controls.Add(Me.cmdClose)
        Me.Name = "frmPublishWebData"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Publish to the web"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblComp As System.Windows.Forms.Label
    Friend WithEvents lblDates As System.Windows.Forms.Label
    Friend WithEvents lblFolder As System.Windows.Forms.Label
    Friend WithEvents cmdPublish As System.Windows.Forms.Button
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblOld As System.Windows.Forms.Label
    Friend WithEvents cboOldComps As System.Windows.Forms.ComboBox
    Friend WithEvents cmdRemoveOld As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
End Class
