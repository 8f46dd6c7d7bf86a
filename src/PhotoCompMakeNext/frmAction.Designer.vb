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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtLastYear = New System.Windows.Forms.TextBox()
        Me.txtNextYear = New System.Windows.Forms.TextBox()
        Me.cmdBrowseLastYear = New System.Windows.Forms.Button()
        Me.cmdBrowseNextYear = New System.Windows.Forms.Button()
        Me.cmdReview = New System.Windows.Forms.Button()
        Me.cmdFinish = New System.Windows.Forms.Button()
        Me.lblDebug = New System.Windows.Forms.Label()
        Me.cmdPrefOptions = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblVersion
        '
        Me.lblVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVersion.Location = New System.Drawing.Point(626, 9)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(47, 23)
        Me.lblVersion.TabIndex = 0
        Me.lblVersion.Text = "V 1.1.99"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdNext
        '
        Me.cmdNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdNext.Enabled = False
        Me.cmdNext.Location = New System.Drawing.Point(598, 190)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(75, 23)
        Me.cmdNext.TabIndex = 9
        Me.cmdNext.Text = "Create"
        Me.cmdNext.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(30, 61)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(146, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Last year's competitons folder"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(30, 128)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(148, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Next year's competitons folder"
        '
        'txtLastYear
        '
        Me.txtLastYear.Location = New System.Drawing.Point(193, 58)
        Me.txtLastYear.Name = "txtLastYear"
        Me.txtLastYear.Size = New System.Drawing.Size(360, 20)
        Me.txtLastYear.TabIndex = 2
        '
        'txtNextYear
        '
        Me.txtNextYear.Location = New System.Drawing.Point(193, 125)
        Me.txtNextYear.Name = "txtNextYear"
        Me.txtNextYear.Size = New System.Drawing.Size(360, 20)
        Me.txtNextYear.TabIndex = 5
        '
        'cmdBrowseLastYear
        '
        Me.cmdBrowseLastYear.Location = New System.Drawing.Point(598, 56)
        Me.cmdBrowseLastYear.Name = "cmdBrowseLastYear"
        Me.cmdBrowseLastYear.Size = New System.Drawing.Size(75, 23)
        Me.cmdBrowseLastYear.TabIndex = 3
        Me.cmdBrowseLastYear.Text = "Browse"
        Me.cmdBrowseLastYear.UseVisualStyleBackColor = True
        '
        'cmdBrowseNextYear
        '
        Me.cmdBrowseNextYear.Location = New System.Drawing.Point(598, 123)
        Me.cmdBrowseNextYear.Name = "cmdBrowseNextYear"
        Me.cmdBrowseNextYear.Size = New System.Drawing.Size(75, 23)
        Me.cmdBrowseNextYear.TabIndex = 6
        Me.cmdBrowseNextYear.Text = "Select"
        Me.cmdBrowseNextYear.UseVisualStyleBackColor = True
        '
        'cmdReview
        '
        Me.cmdReview.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdReview.Enabled = False
        Me.cmdReview.Location = New System.Drawing.Point(36, 191)
        Me.cmdReview.Name = "cmdReview"
        Me.cmdReview.Size = New System.Drawing.Size(75, 23)
        Me.cmdReview.TabIndex = 10
        Me.cmdReview.Text = "Summary"
        Me.cmdReview.UseVisualStyleBackColor = True
        '
        'cmdFinish
        '
        Me.cmdFinish.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdFinish.Location = New System.Drawing.Point(478, 191)
        Me.cmdFinish.Name = "cmdFinish"
        Me.cmdFinish.Size = New System.Drawing.Size(75, 23)
        Me.cmdFinish.TabIndex = 11
        Me.cmdFinish.Text = "Finish"
        Me.cmdFinish.UseVisualStyleBackColor = True
        '
        'lblDebug
        '
        Me.lblDebug.AutoSize = True
        Me.lblDebug.ForeColor = System.Drawing.Color.Red
        Me.lblDebug.Location = New System.Drawing.Point(0, 0)
        Me.lblDebug.Name = "lblDebug"
        Me.lblDebug.Size = New System.Drawing.Size(170, 13)
        Me.lblDebug.TabIndex = 12
        Me.lblDebug.Text = "Debug Mode - set off with Settings"
        '
        'cmdPrefOptions
        '
        Me.cmdPrefOptions.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdPrefOptions.Location = New System.Drawing.Point(117, 191)
        Me.cmdPrefOptions.Name = "cmdPrefOptions"
        Me.cmdPrefOptions.Size = New System.Drawing.Size(75, 23)
        Me.cmdPrefOptions.TabIndex = 13
        Me.cmdPrefOptions.Text = "Settings"
        Me.cmdPrefOptions.UseVisualStyleBackColor = True
        '
        'frmAction
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(689, 226)
        Me.Controls.Add(Me.cmdPrefOptions)
        Me.Controls.Add(Me.lblDebug)
        Me.Controls.Add(Me.cmdFinish)
        Me.Controls.Add(Me.cmdReview)
        Me.Controls.Add(Me.cmdBrowseNextYear)
        Me.Controls.Add(Me.cmdBrowseLastYear)
        Me.Controls.Add(Me.txtNextYear)
        Me.Controls.Add(Me.txtLastYear)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.lblVersion)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmAction"
        Me.Text = "frmAction"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblVersion As Label
    Friend WithEvents cmdNext As Button
    Friend WithEvents ToolTip As ToolTip
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents txtLastYear As TextBox
    Friend WithEvents txtNextYear As TextBox
    Friend WithEvents cmdBrowseLastYear As Button
    Friend WithEvents cmdBrowseNextYear As Button
    Friend WithEvents cmdReview As Button
    Friend WithEvents cmdFinish As Button
    Friend WithEvents lblDebug As Label
    Friend WithEvents cmdPrefOptions As Button
End Class
