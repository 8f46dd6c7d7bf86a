<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCheckFees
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
        Me.lblTestLit = New System.Windows.Forms.Label()
        Me.lblEntries = New System.Windows.Forms.Label()
        Me.txtEntries = New System.Windows.Forms.TextBox()
        Me.btnHomeCountry = New System.Windows.Forms.RadioButton()
        Me.btnOtherCountry = New System.Windows.Forms.RadioButton()
        Me.chkMailPrints = New System.Windows.Forms.CheckBox()
        Me.chkMember = New System.Windows.Forms.CheckBox()
        Me.chkYoung = New System.Windows.Forms.CheckBox()
        Me.lblCCY = New System.Windows.Forms.Label()
        Me.cboCCY = New System.Windows.Forms.ComboBox()
        Me.lblResult = New System.Windows.Forms.Label()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdGroup = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblTestLit
        '
        Me.lblTestLit.Location = New System.Drawing.Point(12, 12)
        Me.lblTestLit.Name = "lblTestLit"
        Me.lblTestLit.Size = New System.Drawing.Size(396, 30)
        Me.lblTestLit.TabIndex = 0
        Me.lblTestLit.Text = "The fee of a test entrant with the given number of entries in every class"
        '
        'lblEntries
        '
        Me.lblEntries.Location = New System.Drawing.Point(12, 50)
        Me.lblEntries.Name = "lblEntries"
        Me.lblEntries.Size = New System.Drawing.Size(150, 18)
        Me.lblEntries.TabIndex = 1
        Me.lblEntries.Text = "Entries in each class"
        '
        'txtEntries
        '
        Me.txtEntries.Location = New System.Drawing.Point(170, 47)
        Me.txtEntries.Name = "txtEntries"
        Me.txtEntries.Size = New System.Drawing.Size(40, 20)
        Me.txtEntries.TabIndex = 2
        Me.txtEntries.Text = "1"
        '
        'btnHomeCountry
        '
        Me.btnHomeCountry.Location = New System.Drawing.Point(12, 75)
        Me.btnHomeCountry.Name = "btnHomeCountry"
        Me.btnHomeCountry.Size = New System.Drawing.Size(150, 20)
        Me.btnHomeCountry.TabIndex = 3
        Me.btnHomeCountry.Text = "From your country"
        Me.btnHomeCountry.Checked = True
        '
        'btnOtherCountry
        '
        Me.btnOtherCountry.Location = New System.Drawing.Point(170, 75)
        Me.btnOtherCountry.Name = "btnOtherCountry"
        Me.btnOtherCountry.Size = New System.Drawing.Size(150, 20)
        Me.btnOtherCountry.TabIndex = 4
        Me.btnOtherCountry.Text = "From another country"
        '
        'chkMailPrints
        '
        Me.chkMailPrints.Location = New System.Drawing.Point(12, 100)
        Me.chkMailPrints.Name = "chkMailPrints"
        Me.chkMailPrints.Size = New System.Drawing.Size(200, 20)
        Me.chkMailPrints.TabIndex = 5
        Me.chkMailPrints.Text = "Prints returned by post"
        '
        'chkMember
        '
        Me.chkMember.Location = New System.Drawing.Point(12, 125)
        Me.chkMember.Name = "chkMember"
        Me.chkMember.Size = New System.Drawing.Size(150, 20)
        Me.chkMember.TabIndex = 6
        Me.chkMember.Text = "A member"
        '
        'chkYoung
        '
        Me.chkYoung.Location = New System.Drawing.Point(170, 125)
        Me.chkYoung.Name = "chkYoung"
        Me.chkYoung.Size = New System.Drawing.Size(200, 20)
        Me.chkYoung.TabIndex = 7
        Me.chkYoung.Text = "Under the age limit"
        '
        'lblCCY
        '
        Me.lblCCY.Location = New System.Drawing.Point(12, 153)
        Me.lblCCY.Name = "lblCCY"
        Me.lblCCY.Size = New System.Drawing.Size(150, 18)
        Me.lblCCY.TabIndex = 8
        Me.lblCCY.Text = "Currency"
        '
        'cboCCY
        '
        Me.cboCCY.Location = New System.Drawing.Point(170, 150)
        Me.cboCCY.Name = "cboCCY"
        Me.cboCCY.Size = New System.Drawing.Size(80, 21)
        Me.cboCCY.TabIndex = 9
        Me.cboCCY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblResult
        '
        Me.lblResult.Location = New System.Drawing.Point(260, 153)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.Size = New System.Drawing.Size(148, 18)
        Me.lblResult.TabIndex = 10
        Me.lblResult.Text = ""
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(12, 205)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 11
        Me.cmdClose.Text = "Close"
        '
        'cmdGroup
        '
        Me.cmdGroup.Location = New System.Drawing.Point(293, 205)
        Me.cmdGroup.Name = "cmdGroup"
        Me.cmdGroup.Size = New System.Drawing.Size(115, 23)
        Me.cmdGroup.TabIndex = 12
        Me.cmdGroup.Text = "Group fees"
        '
        'frmCheckFees
        '
        Me.CancelButton = Me.cmdClose
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 240)
        Me.Controls.Add(Me.lblTestLit)
        Me.Controls.Add(Me.lblEntries)
        Me.Controls.Add(Me.txtEntries)
        Me.Controls.Add(Me.btnHomeCountry)
        Me.Controls.Add(Me.btnOtherCountry)
        Me.Controls.Add(Me.chkMailPrints)
        Me.Controls.Add(Me.chkMember)
        Me.Controls.Add(Me.chkYoung)
        Me.Controls.Add(Me.lblCCY)
        Me.Controls.Add(Me.cboCCY)
        Me.Controls.Add(Me.lblResult)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdGroup)
        Me.Name = "frmCheckFees"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Check fees"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTestLit As System.Windows.Forms.Label
    Friend WithEvents lblEntries As System.Windows.Forms.Label
    Friend WithEvents txtEntries As System.Windows.Forms.TextBox
    Friend WithEvents btnHomeCountry As System.Windows.Forms.RadioButton
    Friend WithEvents btnOtherCountry As System.Windows.Forms.RadioButton
    Friend WithEvents chkMailPrints As System.Windows.Forms.CheckBox
    Friend WithEvents chkMember As System.Windows.Forms.CheckBox
    Friend WithEvents chkYoung As System.Windows.Forms.CheckBox
    Friend WithEvents lblCCY As System.Windows.Forms.Label
    Friend WithEvents cboCCY As System.Windows.Forms.ComboBox
    Friend WithEvents lblResult As System.Windows.Forms.Label
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdGroup As System.Windows.Forms.Button
End Class
