<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAction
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboComps = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboClass = New System.Windows.Forms.ComboBox()
        Me.cmdStart = New System.Windows.Forms.Button()
        Me.lblPair = New System.Windows.Forms.Label()
        Me.cmdLeft = New System.Windows.Forms.Button()
        Me.cmdRight = New System.Windows.Forms.Button()
        Me.cmdBlack = New System.Windows.Forms.Button()
        Me.cmdFinish = New System.Windows.Forms.Button()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Competition"
        '
        'cboComps
        '
        Me.cboComps.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboComps.Location = New System.Drawing.Point(90, 12)
        Me.cboComps.Name = "cboComps"
        Me.cboComps.Size = New System.Drawing.Size(330, 21)
        Me.cboComps.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Class"
        '
        'cboClass
        '
        Me.cboClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClass.Location = New System.Drawing.Point(90, 42)
        Me.cboClass.Name = "cboClass"
        Me.cboClass.Size = New System.Drawing.Size(200, 21)
        Me.cboClass.TabIndex = 3
        '
        'cmdStart
        '
        Me.cmdStart.Location = New System.Drawing.Point(300, 41)
        Me.cmdStart.Name = "cmdStart"
        Me.cmdStart.Size = New System.Drawing.Size(120, 23)
        Me.cmdStart.TabIndex = 4
        Me.cmdStart.Text = "Start knockout"
        Me.cmdStart.UseVisualStyleBackColor = True
        '
        'lblPair
        '
        Me.lblPair.Location = New System.Drawing.Point(12, 78)
        Me.lblPair.Name = "lblPair"
        Me.lblPair.Size = New System.Drawing.Size(408, 20)
        Me.lblPair.TabIndex = 5
        Me.lblPair.Text = ""
        '
        'cmdLeft
        '
        Me.cmdLeft.Location = New System.Drawing.Point(90, 104)
        Me.cmdLeft.Name = "cmdLeft"
        Me.cmdLeft.Size = New System.Drawing.Size(100, 23)
        Me.cmdLeft.TabIndex = 6
        Me.cmdLeft.Text = "Left wins"
        Me.cmdLeft.UseVisualStyleBackColor = True
        '
        'cmdRight
        '
        Me.cmdRight.Location = New System.Drawing.Point(200, 104)
        Me.cmdRight.Name = "cmdRight"
        Me.cmdRight.Size = New System.Drawing.Size(100, 23)
        Me.cmdRight.TabIndex = 7
        Me.cmdRight.Text = "Right wins"
        Me.cmdRight.UseVisualStyleBackColor = True
        '
        'cmdBlack
        '
        Me.cmdBlack.Location = New System.Drawing.Point(12, 145)
        Me.cmdBlack.Name = "cmdBlack"
        Me.cmdBlack.Size = New System.Drawing.Size(100, 23)
        Me.cmdBlack.TabIndex = 8
        Me.cmdBlack.Text = "Black screen"
        Me.cmdBlack.UseVisualStyleBackColor = True
        '
        'cmdFinish
        '
        Me.cmdFinish.Location = New System.Drawing.Point(345, 145)
        Me.cmdFinish.Name = "cmdFinish"
        Me.cmdFinish.Size = New System.Drawing.Size(75, 23)
        Me.cmdFinish.TabIndex = 9
        Me.cmdFinish.Text = "Finish"
        Me.cmdFinish.UseVisualStyleBackColor = True
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(120, 150)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(215, 13)
        Me.lblStatus.TabIndex = 10
        Me.lblStatus.Text = ""
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.Location = New System.Drawing.Point(12, 175)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(100, 13)
        Me.lblVersion.TabIndex = 11
        Me.lblVersion.Text = ""
        '
        'frmAction
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(432, 195)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.cmdFinish)
        Me.Controls.Add(Me.cmdBlack)
        Me.Controls.Add(Me.cmdRight)
        Me.Controls.Add(Me.cmdLeft)
        Me.Controls.Add(Me.lblPair)
        Me.Controls.Add(Me.cmdStart)
        Me.Controls.Add(Me.cboClass)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cboComps)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmAction"
        Me.Text = "Knockout"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboComps As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboClass As System.Windows.Forms.ComboBox
    Friend WithEvents cmdStart As System.Windows.Forms.Button
    Friend WithEvents lblPair As System.Windows.Forms.Label
    Friend WithEvents cmdLeft As System.Windows.Forms.Button
    Friend WithEvents cmdRight As System.Windows.Forms.Button
    Friend WithEvents cmdBlack As System.Windows.Forms.Button
    Friend WithEvents cmdFinish As System.Windows.Forms.Button
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
End Class
