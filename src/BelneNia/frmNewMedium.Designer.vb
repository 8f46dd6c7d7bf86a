<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNewMedium
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblName = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.btnPDI = New System.Windows.Forms.RadioButton()
        Me.btnPrint = New System.Windows.Forms.RadioButton()
        Me.btnBoth = New System.Windows.Forms.RadioButton()
        Me.chkPDIreqd = New System.Windows.Forms.CheckBox()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(12, 15)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(80, 18)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "Name"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(100, 12)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(248, 20)
        Me.txtName.TabIndex = 1
        '
        'btnPDI
        '
        Me.btnPDI.Location = New System.Drawing.Point(100, 42)
        Me.btnPDI.Name = "btnPDI"
        Me.btnPDI.Size = New System.Drawing.Size(80, 20)
        Me.btnPDI.TabIndex = 2
        Me.btnPDI.Text = "PDI"
        Me.btnPDI.Checked = True
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(180, 42)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(80, 20)
        Me.btnPrint.TabIndex = 3
        Me.btnPrint.Text = "Prints"
        '
        'btnBoth
        '
        Me.btnBoth.Location = New System.Drawing.Point(260, 42)
        Me.btnBoth.Name = "btnBoth"
        Me.btnBoth.Size = New System.Drawing.Size(88, 20)
        Me.btnBoth.TabIndex = 4
        Me.btnBoth.Text = "Both"
        '
        'chkPDIreqd
        '
        Me.chkPDIreqd.Location = New System.Drawing.Point(100, 70)
        Me.chkPDIreqd.Name = "chkPDIreqd"
        Me.chkPDIreqd.Size = New System.Drawing.Size(248, 20)
        Me.chkPDIreqd.TabIndex = 5
        Me.chkPDIreqd.Text = "A PDI is required with each print"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(12, 115)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 6
        Me.cmdCancel.Text = "Cancel"
        '
        'cmdApply
        '
        Me.cmdApply.Location = New System.Drawing.Point(273, 115)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 7
        Me.cmdApply.Text = "Apply"
        '
        'frmNewMedium
        '
        Me.AcceptButton = Me.cmdApply
        Me.CancelButton = Me.cmdCancel
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(360, 150)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.btnPDI)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnBoth)
        Me.Controls.Add(Me.chkPDIreqd)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdApply)
        Me.Name = "frmNewMedium"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "New medium"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents btnPDI As System.Windows.Forms.RadioButton
    Friend WithEvents btnPrint As System.Windows.Forms.RadioButton
    Friend WithEvents btnBoth As System.Windows.Forms.RadioButton
    Friend WithEvents chkPDIreqd As System.Windows.Forms.CheckBox
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdApply As System.Windows.Forms.Button
End Class
