<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWinnerImage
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
        Me.lblEntrant = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmImage = New cmImage.CMimage()
        Me.pnlResult = New System.Windows.Forms.Panel()
        CType(Me.cmImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlResult.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblEntrant
        '
        Me.lblEntrant.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEntrant.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEntrant.ForeColor = System.Drawing.Color.White
        Me.lblEntrant.Location = New System.Drawing.Point(52, 166)
        Me.lblEntrant.Name = "lblEntrant"
        Me.lblEntrant.Size = New System.Drawing.Size(1079, 44)
        Me.lblEntrant.TabIndex = 7
        Me.lblEntrant.Text = "Label4"
        Me.lblEntrant.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(52, 86)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(1079, 44)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "by"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle
        '
        Me.lblTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(52, 14)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(1079, 44)
        Me.lblTitle.TabIndex = 5
        Me.lblTitle.Text = "Label2"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(129, 121)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(308, 44)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "The winner is ...."
        '
        'cmImage
        '
        Me.cmImage.AllowDrop = True
        Me.cmImage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmImage.FilePathTextBox = Nothing
        Me.cmImage.Location = New System.Drawing.Point(868, 29)
        Me.cmImage.Name = "cmImage"
        Me.cmImage.Size = New System.Drawing.Size(250, 250)
        Me.cmImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.cmImage.TabIndex = 8
        Me.cmImage.TabStop = False
        '
        'pnlResult
        '
        Me.pnlResult.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlResult.Controls.Add(Me.lblEntrant)
        Me.pnlResult.Controls.Add(Me.Label3)
        Me.pnlResult.Controls.Add(Me.lblTitle)
        Me.pnlResult.Location = New System.Drawing.Point(2, 268)
        Me.pnlResult.Name = "pnlResult"
        Me.pnlResult.Size = New System.Drawing.Size(1166, 236)
        Me.pnlResult.TabIndex = 9
        '
        'frmWinnerImage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1169, 746)
        Me.Controls.Add(Me.pnlResult)
        Me.Controls.Add(Me.cmImage)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmWinnerImage"
        Me.Text = "frmWinnerImage"
        CType(Me.cmImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlResult.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblEntrant As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents cmImage As cmImage.CMimage
    Friend WithEvents pnlResult As Panel
End Class
