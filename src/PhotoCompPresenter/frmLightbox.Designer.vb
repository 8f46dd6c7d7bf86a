<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLightbox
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
        Me.pnlButtons = New System.Windows.Forms.Panel()
        Me.pnlBase = New System.Windows.Forms.Panel()
        Me.progressBar = New System.Windows.Forms.ProgressBar()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlBackground = New System.Windows.Forms.Panel()
        Me.pnlBase.SuspendLayout()
        Me.pnlBackground.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlButtons
        '
        Me.pnlButtons.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlButtons.AutoScroll = True
        Me.pnlButtons.BackColor = System.Drawing.Color.Gray
        Me.pnlButtons.Location = New System.Drawing.Point(0, 0)
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.Size = New System.Drawing.Size(204, 556)
        Me.pnlButtons.TabIndex = 0
        '
        'pnlBase
        '
        Me.pnlBase.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlBase.AutoScroll = True
        Me.pnlBase.BackColor = System.Drawing.Color.Black
        Me.pnlBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBase.Controls.Add(Me.progressBar)
        Me.pnlBase.Location = New System.Drawing.Point(207, 0)
        Me.pnlBase.Name = "pnlBase"
        Me.pnlBase.Size = New System.Drawing.Size(661, 556)
        Me.pnlBase.TabIndex = 1
        '
        'progressBar
        '
        Me.progressBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.progressBar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.progressBar.Location = New System.Drawing.Point(3, 535)
        Me.progressBar.Name = "progressBar"
        Me.progressBar.Size = New System.Drawing.Size(653, 20)
        Me.progressBar.Step = 1
        Me.progressBar.TabIndex = 2
        Me.progressBar.Visible = False
        '
        'pnlBackground
        '
        Me.pnlBackground.Controls.Add(Me.pnlButtons)
        Me.pnlBackground.Controls.Add(Me.pnlBase)
        Me.pnlBackground.Location = New System.Drawing.Point(0, 0)
        Me.pnlBackground.Name = "pnlBackground"
        Me.pnlBackground.Size = New System.Drawing.Size(868, 556)
        Me.pnlBackground.TabIndex = 3
        '
        'frmLightbox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(868, 556)
        Me.Controls.Add(Me.pnlBackground)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLightbox"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Lightbox"
        Me.pnlBase.ResumeLayout(False)
        Me.pnlBackground.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlButtons As System.Windows.Forms.Panel
    Friend WithEvents pnlBase As System.Windows.Forms.Panel
    Friend WithEvents progressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents pnlBackground As System.Windows.Forms.Panel
End Class
