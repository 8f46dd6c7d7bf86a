<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDisplayImage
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
        Me.lblEvaluationOnly = New System.Windows.Forms.Label()
        Me.timAutoAdvance = New System.Windows.Forms.Timer(Me.components)
        Me.lblScore = New System.Windows.Forms.Label()
        Me.timClockSeq = New System.Windows.Forms.Timer(Me.components)
        Me.picHeldBack = New System.Windows.Forms.PictureBox()
        Me.lblClockTimeSeq = New System.Windows.Forms.Label()
        Me.cmImage = New Global.cmImage.CMimage()
        Me.pnlComposite = New System.Windows.Forms.Panel()
        CType(Me.picHeldBack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblEvaluationOnly
        '
        Me.lblEvaluationOnly.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEvaluationOnly.BackColor = System.Drawing.Color.Transparent
        Me.lblEvaluationOnly.Font = New System.Drawing.Font("Arial", 36.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEvaluationOnly.ForeColor = System.Drawing.Color.Red
        Me.lblEvaluationOnly.Location = New System.Drawing.Point(-1, 222)
        Me.lblEvaluationOnly.Name = "lblEvaluationOnly"
        Me.lblEvaluationOnly.Size = New System.Drawing.Size(725, 56)
        Me.lblEvaluationOnly.TabIndex = 2
        Me.lblEvaluationOnly.Text = "Evaluation only"
        Me.lblEvaluationOnly.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblScore
        '
        Me.lblScore.AutoSize = True
        Me.lblScore.Font = New System.Drawing.Font("Courier New", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScore.ForeColor = System.Drawing.Color.Red
        Me.lblScore.Location = New System.Drawing.Point(0, 0)
        Me.lblScore.Name = "lblScore"
        Me.lblScore.Size = New System.Drawing.Size(62, 31)
        Me.lblScore.TabIndex = 5
        Me.lblScore.Text = "***"
        Me.lblScore.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'timClockSeq
        '
        Me.timClockSeq.Enabled = True
        Me.timClockSeq.Interval = 500
        '
        'picHeldBack
        '
        Me.picHeldBack.BackColor = System.Drawing.Color.Green
        Me.picHeldBack.Location = New System.Drawing.Point(0, 0)
        Me.picHeldBack.Name = "picHeldBack"
        Me.picHeldBack.Size = New System.Drawing.Size(24, 24)
        Me.picHeldBack.TabIndex = 3
        Me.picHeldBack.TabStop = False
        Me.picHeldBack.Visible = False
        '
        'lblClockTimeSeq
        '
        Me.lblClockTimeSeq.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblClockTimeSeq.AutoSize = True
        Me.lblClockTimeSeq.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClockTimeSeq.ForeColor = System.Drawing.Color.White
        Me.lblClockTimeSeq.Location = New System.Drawing.Point(651, 474)
        Me.lblClockTimeSeq.Name = "lblClockTimeSeq"
        Me.lblClockTimeSeq.Size = New System.Drawing.Size(71, 16)
        Me.lblClockTimeSeq.TabIndex = 19
        Me.lblClockTimeSeq.Text = "Esc to end"
        Me.lblClockTimeSeq.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmImage
        '
        Me.cmImage.AllowDrop = True
        Me.cmImage.FilePathTextBox = Nothing
        Me.cmImage.Location = New System.Drawing.Point(0, 0)
        Me.cmImage.Name = "cmImage"
        Me.cmImage.Size = New System.Drawing.Size(724, 492)
        Me.cmImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.cmImage.TabIndex = 20
        Me.cmImage.TabStop = False
        '
        'pnlComposite
        '
        Me.pnlComposite.Location = New System.Drawing.Point(39, 325)
        Me.pnlComposite.Name = "pnlComposite"
        Me.pnlComposite.Size = New System.Drawing.Size(181, 96)
        Me.pnlComposite.TabIndex = 21
        Me.pnlComposite.Visible = False
        '
        'frmDisplayImage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(724, 493)
        Me.Controls.Add(Me.pnlComposite)
        Me.Controls.Add(Me.lblScore)
        Me.Controls.Add(Me.lblClockTimeSeq)
        Me.Controls.Add(Me.picHeldBack)
        Me.Controls.Add(Me.lblEvaluationOnly)
        Me.Controls.Add(Me.cmImage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmDisplayImage"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmDisplayImage"
        CType(Me.picHeldBack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblEvaluationOnly As System.Windows.Forms.Label
    Friend WithEvents picHeldBack As System.Windows.Forms.PictureBox
    Friend WithEvents timAutoAdvance As System.Windows.Forms.Timer
    Friend WithEvents lblScore As System.Windows.Forms.Label
    Friend WithEvents timClockSeq As System.Windows.Forms.Timer
    Friend WithEvents lblClockTimeSeq As System.Windows.Forms.Label
    Friend WithEvents cmImage As Global.cmImage.CMimage
    Friend WithEvents pnlComposite As System.Windows.Forms.Panel
End Class
