<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOrphans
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOrphans))
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.btnTickAll = New System.Windows.Forms.RadioButton()
        Me.btnTickNone = New System.Windows.Forms.RadioButton()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.cklOrphans = New System.Windows.Forms.CheckedListBox()
        Me.cdPrint = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'cmdApply
        '
        Me.cmdApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdApply.Location = New System.Drawing.Point(362, 113)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 0
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'btnTickAll
        '
        Me.btnTickAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnTickAll.AutoSize = True
        Me.btnTickAll.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnTickAll.Location = New System.Drawing.Point(15, 116)
        Me.btnTickAll.Name = "btnTickAll"
        Me.btnTickAll.Size = New System.Drawing.Size(59, 17)
        Me.btnTickAll.TabIndex = 1
        Me.btnTickAll.TabStop = True
        Me.btnTickAll.Text = "Tick all"
        Me.btnTickAll.UseVisualStyleBackColor = True
        '
        'btnTickNone
        '
        Me.btnTickNone.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnTickNone.AutoSize = True
        Me.btnTickNone.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnTickNone.Location = New System.Drawing.Point(100, 116)
        Me.btnTickNone.Name = "btnTickNone"
        Me.btnTickNone.Size = New System.Drawing.Size(73, 17)
        Me.btnTickNone.TabIndex = 2
        Me.btnTickNone.TabStop = True
        Me.btnTickNone.Text = "Tick none"
        Me.btnTickNone.UseVisualStyleBackColor = True
        '
        'lblInfo
        '
        Me.lblInfo.Location = New System.Drawing.Point(12, 9)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(425, 63)
        Me.lblInfo.TabIndex = 3
        Me.lblInfo.Text = resources.GetString("lblInfo.Text")
        '
        'cklOrphans
        '
        Me.cklOrphans.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cklOrphans.FormattingEnabled = True
        Me.cklOrphans.Location = New System.Drawing.Point(13, 76)
        Me.cklOrphans.Name = "cklOrphans"
        Me.cklOrphans.Size = New System.Drawing.Size(424, 19)
        Me.cklOrphans.TabIndex = 4
        '
        'cdPrint
        '
        Me.cdPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cdPrint.Location = New System.Drawing.Point(265, 112)
        Me.cdPrint.Name = "cdPrint"
        Me.cdPrint.Size = New System.Drawing.Size(75, 23)
        Me.cdPrint.TabIndex = 5
        Me.cdPrint.Text = "Print"
        Me.cdPrint.UseVisualStyleBackColor = True
        '
        'frmOrphans
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(449, 142)
        Me.Controls.Add(Me.cdPrint)
        Me.Controls.Add(Me.cklOrphans)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.btnTickNone)
        Me.Controls.Add(Me.btnTickAll)
        Me.Controls.Add(Me.cmdApply)
        Me.Name = "frmOrphans"
        Me.Text = "frmOrphans"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdApply As Button
    Friend WithEvents btnTickAll As RadioButton
    Friend WithEvents btnTickNone As RadioButton
    Friend WithEvents lblInfo As Label
    Friend WithEvents cklOrphans As CheckedListBox
    Friend WithEvents cdPrint As Button
End Class
