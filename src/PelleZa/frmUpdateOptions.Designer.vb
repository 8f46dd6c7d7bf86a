<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateOptions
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
        cmdCancel = New System.Windows.Forms.Button()
        cmdApply = New System.Windows.Forms.Button()
        chkZeroSupp = New System.Windows.Forms.CheckBox()
        grpDefaults = New System.Windows.Forms.GroupBox()
        txtDefaultFalse = New System.Windows.Forms.TextBox()
        lblIfFalse = New System.Windows.Forms.Label()
        txtDefaultTrue = New System.Windows.Forms.TextBox()
        lblIfTrue = New System.Windows.Forms.Label()
        chkShowExtended = New System.Windows.Forms.CheckBox()
        Label1 = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        cboPaper = New System.Windows.Forms.ComboBox()
        cboUnits = New System.Windows.Forms.ComboBox()
        grpDefaults.SuspendLayout()
        SuspendLayout()
        ' 
        ' cmdCancel
        ' 
        cmdCancel.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        cmdCancel.Location = New System.Drawing.Point(12, 121)
        cmdCancel.Name = "cmdCancel"
        cmdCancel.Size = New System.Drawing.Size(75, 23)
        cmdCancel.TabIndex = 7
        cmdCancel.Text = "Cancel"
        cmdCancel.UseVisualStyleBackColor = True
        ' 
        ' cmdApply
        ' 
        cmdApply.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        cmdApply.Location = New System.Drawing.Point(311, 121)
        cmdApply.Name = "cmdApply"
        cmdApply.Size = New System.Drawing.Size(75, 23)
        cmdApply.TabIndex = 8
        cmdApply.Text = "Apply"
        cmdApply.UseVisualStyleBackColor = True
        ' 
        ' chkZeroSupp
        ' 
        chkZeroSupp.AutoSize = True
        chkZeroSupp.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        chkZeroSupp.Checked = True
        chkZeroSupp.CheckState = System.Windows.Forms.CheckState.Checked
        chkZeroSupp.Location = New System.Drawing.Point(12, 94)
        chkZeroSupp.Name = "chkZeroSupp"
        chkZeroSupp.Size = New System.Drawing.Size(119, 17)
        chkZeroSupp.TabIndex = 5
        chkZeroSupp.Text = "Show zero as blank"
        chkZeroSupp.UseVisualStyleBackColor = True
        ' 
        ' grpDefaults
        ' 
        grpDefaults.Controls.Add(txtDefaultFalse)
        grpDefaults.Controls.Add(lblIfFalse)
        grpDefaults.Controls.Add(txtDefaultTrue)
        grpDefaults.Controls.Add(lblIfTrue)
        grpDefaults.Location = New System.Drawing.Point(12, 42)
        grpDefaults.Name = "grpDefaults"
        grpDefaults.Size = New System.Drawing.Size(374, 38)
        grpDefaults.TabIndex = 4
        grpDefaults.TabStop = False
        grpDefaults.Text = "Default True/False values"
        ' 
        ' txtDefaultFalse
        ' 
        txtDefaultFalse.Location = New System.Drawing.Point(264, 16)
        txtDefaultFalse.Name = "txtDefaultFalse"
        txtDefaultFalse.Size = New System.Drawing.Size(100, 20)
        txtDefaultFalse.TabIndex = 3
        ' 
        ' lblIfFalse
        ' 
        lblIfFalse.AutoSize = True
        lblIfFalse.Location = New System.Drawing.Point(195, 19)
        lblIfFalse.Name = "lblIfFalse"
        lblIfFalse.Size = New System.Drawing.Size(65, 13)
        lblIfFalse.TabIndex = 2
        lblIfFalse.Text = "if false show"
        ' 
        ' txtDefaultTrue
        ' 
        txtDefaultTrue.Location = New System.Drawing.Point(84, 16)
        txtDefaultTrue.Name = "txtDefaultTrue"
        txtDefaultTrue.Size = New System.Drawing.Size(100, 20)
        txtDefaultTrue.TabIndex = 1
        ' 
        ' lblIfTrue
        ' 
        lblIfTrue.AutoSize = True
        lblIfTrue.Location = New System.Drawing.Point(14, 18)
        lblIfTrue.Name = "lblIfTrue"
        lblIfTrue.Size = New System.Drawing.Size(64, 13)
        lblIfTrue.TabIndex = 0
        lblIfTrue.Text = "if true, show"
        ' 
        ' chkShowExtended
        ' 
        chkShowExtended.AutoSize = True
        chkShowExtended.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        chkShowExtended.Checked = True
        chkShowExtended.CheckState = System.Windows.Forms.CheckState.Checked
        chkShowExtended.Location = New System.Drawing.Point(293, 94)
        chkShowExtended.Name = "chkShowExtended"
        chkShowExtended.Size = New System.Drawing.Size(93, 17)
        chkShowExtended.TabIndex = 6
        chkShowExtended.Text = "Show all fields"
        chkShowExtended.UseVisualStyleBackColor = True
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Location = New System.Drawing.Point(19, 15)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(66, 13)
        Label1.TabIndex = 0
        Label1.Text = "Default units"
        ' 
        ' Label2
        ' 
        Label2.AutoSize = True
        Label2.Location = New System.Drawing.Point(207, 15)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(71, 13)
        Label2.TabIndex = 2
        Label2.Text = "Default paper"
        ' 
        ' cboPaper
        ' 
        cboPaper.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cboPaper.FormattingEnabled = True
        cboPaper.Items.AddRange(New Object() {"A series", "US"})
        cboPaper.Location = New System.Drawing.Point(293, 12)
        cboPaper.Name = "cboPaper"
        cboPaper.Size = New System.Drawing.Size(83, 21)
        cboPaper.TabIndex = 3
        ' 
        ' cboUnits
        ' 
        cboUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cboUnits.FormattingEnabled = True
        cboUnits.Items.AddRange(New Object() {"mm", "cm", "inches", "pixels"})
        cboUnits.Location = New System.Drawing.Point(96, 12)
        cboUnits.Name = "cboUnits"
        cboUnits.Size = New System.Drawing.Size(54, 21)
        cboUnits.TabIndex = 1
        ' 
        ' frmUpdateOptions
        ' 
        AutoScaleDimensions = New System.Drawing.SizeF(6F, 13F)
        AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        ClientSize = New System.Drawing.Size(402, 156)
        Controls.Add(cboUnits)
        Controls.Add(cboPaper)
        Controls.Add(Label2)
        Controls.Add(Label1)
        Controls.Add(chkShowExtended)
        Controls.Add(chkZeroSupp)
        Controls.Add(grpDefaults)
        Controls.Add(cmdApply)
        Controls.Add(cmdCancel)
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Name = "frmUpdateOptions"
        Text = "frmUpdateOptions"
        grpDefaults.ResumeLayout(False)
        grpDefaults.PerformLayout()
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents cmdCancel As Button
    Friend WithEvents cmdApply As Button
    Friend WithEvents chkZeroSupp As CheckBox
    Friend WithEvents grpDefaults As GroupBox
    Friend WithEvents txtDefaultFalse As TextBox
    Friend WithEvents lblIfFalse As Label
    Friend WithEvents txtDefaultTrue As TextBox
    Friend WithEvents lblIfTrue As Label
    Friend WithEvents chkShowExtended As CheckBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents cboPaper As ComboBox
    Friend WithEvents cboUnits As ComboBox
End Class
