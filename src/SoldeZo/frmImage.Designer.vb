<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmImage
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImage))
        Me.CMimage = New cmImage.CMimage()
        Me.timAutoAdvance = New System.Windows.Forms.Timer(Me.components)
        Me.picPause = New System.Windows.Forms.PictureBox()
        CType(Me.CMimage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPause, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CMimage
        '
        CType(Me.CMimage, System.Windows.Forms.PictureBox).AllowDrop = True
        CMimage.FilePathTextBox = Nothing
        Me.CMimage.Location = New System.Drawing.Point(2, 29)
        Me.CMimage.Name = "CMimage"
        Me.CMimage.Size = New System.Drawing.Size(100, 50)
        CMimage.SizeMode = Windows.Forms.PictureBoxSizeMode.Normal
        CType(Me.CMimage, System.Windows.Forms.PictureBox).TabIndex = 0
        CType(Me.CMimage, System.Windows.Forms.PictureBox).TabStop = False
        '
        'picPause
        '
        Me.picPause.BackColor = System.Drawing.Color.SpringGreen
        Me.picPause.Location = New System.Drawing.Point(0, 0)
        Me.picPause.Name = "picPause"
        Me.picPause.Size = New System.Drawing.Size(15, 15)
        Me.picPause.TabIndex = 1
        Me.picPause.TabStop = False
        Me.picPause.Visible = False
        '
        'frmImage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(284, 264)
        Me.Controls.Add(Me.picPause)
        Me.Controls.Add(Me.CMimage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmImage"
        CType(Me.CMimage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPause, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents CMimage As cmImage.CMimage
    Friend WithEvents timAutoAdvance As System.Windows.Forms.Timer
    Friend WithEvents picPause As System.Windows.Forms.PictureBox
End Class
