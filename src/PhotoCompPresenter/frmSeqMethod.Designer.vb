<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSeqMethod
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdKeyboard = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdList = New System.Windows.Forms.Button()
        Me.cmdLightbox = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.pnlLightbox = New System.Windows.Forms.Panel()
        Me.lblMedClass = New System.Windows.Forms.Label()
        Me.pnlLightbox.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(27, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(117, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Set the sequence by ..."
        '
        'cmdKeyboard
        '
        Me.cmdKeyboard.Location = New System.Drawing.Point(305, 66)
        Me.cmdKeyboard.Name = "cmdKeyboard"
        Me.cmdKeyboard.Size = New System.Drawing.Size(23, 23)
        Me.cmdKeyboard.TabIndex = 1
        Me.cmdKeyboard.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(66, 71)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(219, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Typing sequence numbers with the keyboard"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(66, 104)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(109, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Dragging titles in a list"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(57, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(149, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Dragging images on a lightbox"
        '
        'cmdList
        '
        Me.cmdList.Location = New System.Drawing.Point(305, 99)
        Me.cmdList.Name = "cmdList"
        Me.cmdList.Size = New System.Drawing.Size(23, 23)
        Me.cmdList.TabIndex = 5
        Me.cmdList.UseVisualStyleBackColor = True
        '
        'cmdLightbox
        '
        Me.cmdLightbox.Location = New System.Drawing.Point(296, 11)
        Me.cmdLightbox.Name = "cmdLightbox"
        Me.cmdLightbox.Size = New System.Drawing.Size(23, 23)
        Me.cmdLightbox.TabIndex = 6
        Me.cmdLightbox.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(13, 172)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 7
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'pnlLightbox
        '
        Me.pnlLightbox.Controls.Add(Me.Label4)
        Me.pnlLightbox.Controls.Add(Me.cmdLightbox)
        Me.pnlLightbox.Location = New System.Drawing.Point(9, 121)
        Me.pnlLightbox.Name = "pnlLightbox"
        Me.pnlLightbox.Size = New System.Drawing.Size(406, 35)
        Me.pnlLightbox.TabIndex = 8
        '
        'lblMedClass
        '
        Me.lblMedClass.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMedClass.Location = New System.Drawing.Point(9, 13)
        Me.lblMedClass.Name = "lblMedClass"
        Me.lblMedClass.Size = New System.Drawing.Size(406, 23)
        Me.lblMedClass.TabIndex = 9
        Me.lblMedClass.Text = "Med/Class"
        Me.lblMedClass.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmSeqMethod
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(425, 207)
        Me.Controls.Add(Me.lblMedClass)
        Me.Controls.Add(Me.pnlLightbox)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdList)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdKeyboard)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSeqMethod"
        Me.Text = "frmSeqMethod"
        Me.pnlLightbox.ResumeLayout(False)
        Me.pnlLightbox.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents cmdKeyboard As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents cmdList As Button
    Friend WithEvents cmdLightbox As Button
    Friend WithEvents cmdCancel As Button
    Friend WithEvents pnlLightbox As Panel
    Friend WithEvents lblMedClass As Label
End Class
