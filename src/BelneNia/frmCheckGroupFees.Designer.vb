<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCheckGroupFees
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
        Me.pnlFooter = New System.Windows.Forms.Panel()
        Me.lblResult = New System.Windows.Forms.Label()
        Me.lblFeeLit = New System.Windows.Forms.Label()
        Me.cmdFinish = New System.Windows.Forms.Button()
        Me.cboCCY = New System.Windows.Forms.ComboBox()
        Me.lblCCY = New System.Windows.Forms.Label()
        Me.txtEcount = New System.Windows.Forms.TextBox()
        Me.chkMailPrints = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblNumber = New System.Windows.Forms.Label()
        Me.lblPrints = New System.Windows.Forms.Label()
        Me.lblPDIs = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnOtherCountry = New System.Windows.Forms.RadioButton()
        Me.btnHomeCountry = New System.Windows.Forms.RadioButton()
        Me.pnlFooter.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlFooter
        '
        Me.pnlFooter.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.pnlFooter.Controls.Add(Me.lblResult)
        Me.pnlFooter.Controls.Add(Me.lblFeeLit)
        Me.pnlFooter.Controls.Add(Me.cmdFinish)
        Me.pnlFooter.Location = New System.Drawing.Point(7, 123)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(487, 42)
        Me.pnlFooter.TabIndex = 24
        '
        'lblResult
        '
        Me.lblResult.BackColor = System.Drawing.SystemColors.Window
        Me.lblResult.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblResult.Location = New System.Drawing.Point(224, 10)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.Size = New System.Drawing.Size(84, 20)
        Me.lblResult.TabIndex = 2
        Me.lblResult.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFeeLit
        '
        Me.lblFeeLit.AutoSize = True
        Me.lblFeeLit.Location = New System.Drawing.Point(184, 14)
        Me.lblFeeLit.Name = "lblFeeLit"
        Me.lblFeeLit.Size = New System.Drawing.Size(34, 13)
        Me.lblFeeLit.TabIndex = 1
        Me.lblFeeLit.Text = "Fee ="
        Me.lblFeeLit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdFinish
        '
        Me.cmdFinish.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdFinish.Location = New System.Drawing.Point(404, 9)
        Me.cmdFinish.Name = "cmdFinish"
        Me.cmdFinish.Size = New System.Drawing.Size(75, 23)
        Me.cmdFinish.TabIndex = 3
        Me.cmdFinish.Text = "Finish"
        Me.cmdFinish.UseVisualStyleBackColor = True
        '
        'cboCCY
        '
        Me.cboCCY.FormattingEnabled = True
        Me.cboCCY.Location = New System.Drawing.Point(303, 45)
        Me.cboCCY.Name = "cboCCY"
        Me.cboCCY.Size = New System.Drawing.Size(56, 21)
        Me.cboCCY.TabIndex = 22
        '
        'lblCCY
        '
        Me.lblCCY.AutoSize = True
        Me.lblCCY.Location = New System.Drawing.Point(205, 49)
        Me.lblCCY.Name = "lblCCY"
        Me.lblCCY.Size = New System.Drawing.Size(92, 13)
        Me.lblCCY.TabIndex = 21
        Me.lblCCY.Text = "Payment currency"
        '
        'txtEcount
        '
        Me.txtEcount.Location = New System.Drawing.Point(159, 46)
        Me.txtEcount.Name = "txtEcount"
        Me.txtEcount.Size = New System.Drawing.Size(35, 20)
        Me.txtEcount.TabIndex = 20
        Me.txtEcount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkMailPrints
        '
        Me.chkMailPrints.AutoSize = True
        Me.chkMailPrints.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkMailPrints.Checked = True
        Me.chkMailPrints.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMailPrints.Location = New System.Drawing.Point(365, 50)
        Me.chkMailPrints.Name = "chkMailPrints"
        Me.chkMailPrints.Size = New System.Drawing.Size(121, 17)
        Me.chkMailPrints.TabIndex = 19
        Me.chkMailPrints.Text = "Return prints by mail"
        Me.chkMailPrints.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(256, 92)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(114, 13)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Number of Print entries"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(118, 92)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(111, 13)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Number of PDI entries"
        '
        'lblNumber
        '
        Me.lblNumber.AutoSize = True
        Me.lblNumber.Location = New System.Drawing.Point(15, 49)
        Me.lblNumber.Name = "lblNumber"
        Me.lblNumber.Size = New System.Drawing.Size(138, 13)
        Me.lblNumber.TabIndex = 15
        Me.lblNumber.Text = "Number of entrants in group"
        '
        'lblPrints
        '
        Me.lblPrints.AutoSize = True
        Me.lblPrints.Location = New System.Drawing.Point(376, 92)
        Me.lblPrints.Name = "lblPrints"
        Me.lblPrints.Size = New System.Drawing.Size(13, 13)
        Me.lblPrints.TabIndex = 26
        Me.lblPrints.Text = "0"
        '
        'lblPDIs
        '
        Me.lblPDIs.AutoSize = True
        Me.lblPDIs.Location = New System.Drawing.Point(235, 92)
        Me.lblPDIs.Name = "lblPDIs"
        Me.lblPDIs.Size = New System.Drawing.Size(13, 13)
        Me.lblPDIs.TabIndex = 25
        Me.lblPDIs.Text = "0"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnOtherCountry)
        Me.Panel1.Controls.Add(Me.btnHomeCountry)
        Me.Panel1.Location = New System.Drawing.Point(7, 11)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(459, 29)
        Me.Panel1.TabIndex = 27
        '
        'btnOtherCountry
        '
        Me.btnOtherCountry.AutoSize = True
        Me.btnOtherCountry.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOtherCountry.Checked = True
        Me.btnOtherCountry.Location = New System.Drawing.Point(197, 6)
        Me.btnOtherCountry.Name = "btnOtherCountry"
        Me.btnOtherCountry.Size = New System.Drawing.Size(111, 17)
        Me.btnOtherCountry.TabIndex = 1
        Me.btnOtherCountry.TabStop = True
        Me.btnOtherCountry.Text = "or another country"
        Me.btnOtherCountry.UseVisualStyleBackColor = True
        '
        'btnHomeCountry
        '
        Me.btnHomeCountry.AutoSize = True
        Me.btnHomeCountry.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnHomeCountry.Location = New System.Drawing.Point(7, 6)
        Me.btnHomeCountry.Name = "btnHomeCountry"
        Me.btnHomeCountry.Size = New System.Drawing.Size(184, 17)
        Me.btnHomeCountry.TabIndex = 0
        Me.btnHomeCountry.Text = "Are the entrants from your country"
        Me.btnHomeCountry.UseVisualStyleBackColor = True
        '
        'frmCheckGroupFees
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(500, 173)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlFooter)
        Me.Controls.Add(Me.cboCCY)
        Me.Controls.Add(Me.lblCCY)
        Me.Controls.Add(Me.txtEcount)
        Me.Controls.Add(Me.chkMailPrints)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblNumber)
        Me.Controls.Add(Me.lblPrints)
        Me.Controls.Add(Me.lblPDIs)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmCheckGroupFees"
        Me.Text = "frmCheckNewGroupFees"
        Me.pnlFooter.ResumeLayout(False)
        Me.pnlFooter.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlFooter As Panel
    Friend WithEvents lblResult As Label
    Friend WithEvents lblFeeLit As Label
    Friend WithEvents cmdFinish As Button
    Friend WithEvents cboCCY As ComboBox
    Friend WithEvents lblCCY As Label
    Friend WithEvents txtEcount As TextBox
    Friend WithEvents chkMailPrints As CheckBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents lblNumber As Label
    Friend WithEvents lblPrints As Label
    Friend WithEvents lblPDIs As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents btnOtherCountry As RadioButton
    Friend WithEvents btnHomeCountry As RadioButton
End Class
