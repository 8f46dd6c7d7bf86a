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
        Me.pnlImg2 = New System.Windows.Forms.Panel()
        Me.lblTitle2 = New System.Windows.Forms.Label()
        Me.cmImage2 = New cmImage.CMimage()
        Me.pnlImg1 = New System.Windows.Forms.Panel()
        Me.lblTitle1 = New System.Windows.Forms.Label()
        Me.cmImage1 = New cmImage.CMimage()
        Me.pnlFull = New System.Windows.Forms.Panel()
        Me.lblTitleFull = New System.Windows.Forms.Label()
        Me.cmImageFull = New cmImage.CMimage()
        Me.pnlImg2.SuspendLayout()
        CType(Me.cmImage2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlImg1.SuspendLayout()
        CType(Me.cmImage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFull.SuspendLayout()
        CType(Me.cmImageFull, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlImg2
        '
        Me.pnlImg2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnlImg2.Controls.Add(Me.lblTitle2)
        Me.pnlImg2.Controls.Add(Me.cmImage2)
        Me.pnlImg2.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.pnlImg2.Location = New System.Drawing.Point(575, 61)
        Me.pnlImg2.Name = "pnlImg2"
        Me.pnlImg2.Size = New System.Drawing.Size(518, 463)
        Me.pnlImg2.TabIndex = 3
        '
        'lblTitle2
        '
        Me.lblTitle2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle2.BackColor = System.Drawing.Color.Black
        Me.lblTitle2.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle2.ForeColor = System.Drawing.Color.White
        Me.lblTitle2.Location = New System.Drawing.Point(3, 4)
        Me.lblTitle2.Name = "lblTitle2"
        Me.lblTitle2.Size = New System.Drawing.Size(512, 35)
        Me.lblTitle2.TabIndex = 2
        Me.lblTitle2.Text = "Label1"
        Me.lblTitle2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmImage2
        '
        Me.cmImage2.AllowDrop = True
        Me.cmImage2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmImage2.BackColor = System.Drawing.Color.Black
        Me.cmImage2.FilePathTextBox = Nothing
        Me.cmImage2.Location = New System.Drawing.Point(0, 42)
        Me.cmImage2.Name = "cmImage2"
        Me.cmImage2.Size = New System.Drawing.Size(520, 422)
        Me.cmImage2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.cmImage2.TabIndex = 0
        Me.cmImage2.TabStop = False
        '
        'pnlImg1
        '
        Me.pnlImg1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnlImg1.Controls.Add(Me.lblTitle1)
        Me.pnlImg1.Controls.Add(Me.cmImage1)
        Me.pnlImg1.ForeColor = System.Drawing.Color.Gray
        Me.pnlImg1.Location = New System.Drawing.Point(58, 74)
        Me.pnlImg1.Name = "pnlImg1"
        Me.pnlImg1.Size = New System.Drawing.Size(469, 422)
        Me.pnlImg1.TabIndex = 2
        '
        'lblTitle1
        '
        Me.lblTitle1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle1.BackColor = System.Drawing.Color.Black
        Me.lblTitle1.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle1.ForeColor = System.Drawing.Color.White
        Me.lblTitle1.Location = New System.Drawing.Point(3, 4)
        Me.lblTitle1.Name = "lblTitle1"
        Me.lblTitle1.Size = New System.Drawing.Size(463, 35)
        Me.lblTitle1.TabIndex = 1
        Me.lblTitle1.Text = "Label1"
        Me.lblTitle1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmImage1
        '
        Me.cmImage1.AllowDrop = True
        Me.cmImage1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmImage1.BackColor = System.Drawing.Color.Black
        Me.cmImage1.FilePathTextBox = Nothing
        Me.cmImage1.Location = New System.Drawing.Point(0, 42)
        Me.cmImage1.Name = "cmImage1"
        Me.cmImage1.Size = New System.Drawing.Size(469, 381)
        Me.cmImage1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.cmImage1.TabIndex = 0
        Me.cmImage1.TabStop = False
        '
        'pnlFull
        '
        Me.pnlFull.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnlFull.Controls.Add(Me.lblTitleFull)
        Me.pnlFull.Controls.Add(Me.cmImageFull)
        Me.pnlFull.ForeColor = System.Drawing.Color.Gray
        Me.pnlFull.Location = New System.Drawing.Point(252, 547)
        Me.pnlFull.Name = "pnlFull"
        Me.pnlFull.Size = New System.Drawing.Size(204, 96)
        Me.pnlFull.TabIndex = 3
        Me.pnlFull.Visible = False
        '
        'lblTitleFull
        '
        Me.lblTitleFull.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitleFull.BackColor = System.Drawing.Color.Black
        Me.lblTitleFull.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitleFull.ForeColor = System.Drawing.Color.White
        Me.lblTitleFull.Location = New System.Drawing.Point(3, 4)
        Me.lblTitleFull.Name = "lblTitleFull"
        Me.lblTitleFull.Size = New System.Drawing.Size(198, 35)
        Me.lblTitleFull.TabIndex = 1
        Me.lblTitleFull.Text = "Label1"
        Me.lblTitleFull.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmImageFull
        '
        Me.cmImageFull.AllowDrop = True
        Me.cmImageFull.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmImageFull.BackColor = System.Drawing.Color.Black
        Me.cmImageFull.FilePathTextBox = Nothing
        Me.cmImageFull.Location = New System.Drawing.Point(0, 42)
        Me.cmImageFull.Name = "cmImageFull"
        Me.cmImageFull.Size = New System.Drawing.Size(204, 55)
        Me.cmImageFull.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.cmImageFull.TabIndex = 0
        Me.cmImageFull.TabStop = False
        '
        'frmDisplayImage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1141, 684)
        Me.Controls.Add(Me.pnlFull)
        Me.Controls.Add(Me.pnlImg2)
        Me.Controls.Add(Me.pnlImg1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmDisplayImage"
        Me.Text = "frmDisplayImage"
        Me.pnlImg2.ResumeLayout(False)
        CType(Me.cmImage2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlImg1.ResumeLayout(False)
        CType(Me.cmImage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFull.ResumeLayout(False)
        CType(Me.cmImageFull, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlImg2 As System.Windows.Forms.Panel
    Friend WithEvents lblTitle2 As System.Windows.Forms.Label
    Friend WithEvents cmImage2 As cmImage.CMimage
    Friend WithEvents pnlImg1 As System.Windows.Forms.Panel
    Friend WithEvents lblTitle1 As System.Windows.Forms.Label
    Friend WithEvents cmImage1 As cmImage.CMimage
    Friend WithEvents pnlFull As System.Windows.Forms.Panel
    Friend WithEvents lblTitleFull As System.Windows.Forms.Label
    Friend WithEvents cmImageFull As cmImage.CMimage
End Class
