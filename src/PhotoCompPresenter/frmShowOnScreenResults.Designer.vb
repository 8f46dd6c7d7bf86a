<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShowOnScreenResults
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
        Me.lblMedium = New System.Windows.Forms.Label()
        Me.cboMedium = New System.Windows.Forms.ComboBox()
        Me.lblClass = New System.Windows.Forms.Label()
        Me.cboClass = New System.Windows.Forms.ComboBox()
        Me.grpType = New System.Windows.Forms.GroupBox()
        Me.btnImages = New System.Windows.Forms.RadioButton()
        Me.btnEntrants = New System.Windows.Forms.RadioButton()
        Me.btnClubs = New System.Windows.Forms.RadioButton()
        Me.lblTop = New System.Windows.Forms.Label()
        Me.nudTop = New System.Windows.Forms.NumericUpDown()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.lstSets = New System.Windows.Forms.ListBox()
        Me.cmdRemove = New System.Windows.Forms.Button()
        Me.cmdShow = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.grpType.SuspendLayout()
        CType(Me.nudTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblMedium
        '
        Me.lblMedium.AutoSize = True
        Me.lblMedium.Location = New System.Drawing.Point(15, 15)
        Me.lblMedium.Name = "lblMedium"
        Me.lblMedium.Text = "Medium"
        '
        'cboMedium
        '
        Me.cboMedium.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMedium.Location = New System.Drawing.Point(65, 12)
        Me.cboMedium.Name = "cboMedium"
        Me.cboMedium.Size = New System.Drawing.Size(119, 21)
        Me.cboMedium.TabIndex = 0
        '
        'lblClass
        '
        Me.lblClass.AutoSize = True
        Me.lblClass.Location = New System.Drawing.Point(190, 15)
        Me.lblClass.Name = "lblClass"
        Me.lblClass.Text = "Class"
        '
        'cboClass
        '
        Me.cboClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClass.Location = New System.Drawing.Point(230, 12)
        Me.cboClass.Name = "cboClass"
        Me.cboClass.Size = New System.Drawing.Size(182, 21)
        Me.cboClass.TabIndex = 1
        '
        'grpType
        '
        Me.grpType.Controls.Add(Me.btnImages)
        Me.grpType.Controls.Add(Me.btnEntrants)
        Me.grpType.Controls.Add(Me.btnClubs)
        Me.grpType.Location = New System.Drawing.Point(15, 42)
        Me.grpType.Name = "grpType"
        Me.grpType.Size = New System.Drawing.Size(397, 45)
        Me.grpType.TabIndex = 2
        Me.grpType.TabStop = False
        Me.grpType.Text = "Rank"
        '
        'btnImages
        '
        Me.btnImages.AutoSize = True
        Me.btnImages.Checked = True
        Me.btnImages.Location = New System.Drawing.Point(10, 18)
        Me.btnImages.Name = "btnImages"
        Me.btnImages.Text = "Images"
        '
        'btnEntrants
        '
        Me.btnEntrants.AutoSize = True
        Me.btnEntrants.Location = New System.Drawing.Point(130, 18)
        Me.btnEntrants.Name = "btnEntrants"
        Me.btnEntrants.Text = "Photographers"
        '
        'btnClubs
        '
        Me.btnClubs.AutoSize = True
        Me.btnClubs.Location = New System.Drawing.Point(270, 18)
        Me.btnClubs.Name = "btnClubs"
        Me.btnClubs.Text = "Clubs"
        '
        'lblTop
        '
        Me.lblTop.AutoSize = True
        Me.lblTop.Location = New System.Drawing.Point(15, 100)
        Me.lblTop.Name = "lblTop"
        Me.lblTop.Text = "Show ranks 1 to"
        '
        'nudTop
        '
        Me.nudTop.Location = New System.Drawing.Point(110, 97)
        Me.nudTop.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.nudTop.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudTop.Name = "nudTop"
        Me.nudTop.Size = New System.Drawing.Size(60, 20)
        Me.nudTop.TabIndex = 3
        Me.nudTop.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'cmdAdd
        '
        Me.cmdAdd.Location = New System.Drawing.Point(337, 95)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(75, 23)
        Me.cmdAdd.TabIndex = 4
        Me.cmdAdd.Text = "Add"
        '
        'lstSets
        '
        Me.lstSets.Location = New System.Drawing.Point(15, 127)
        Me.lstSets.Name = "lstSets"
        Me.lstSets.Size = New System.Drawing.Size(316, 95)
        Me.lstSets.TabIndex = 5
        '
        'cmdRemove
        '
        Me.cmdRemove.Location = New System.Drawing.Point(337, 127)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.Size = New System.Drawing.Size(75, 23)
        Me.cmdRemove.TabIndex = 6
        Me.cmdRemove.Text = "Remove"
        '
        'cmdShow
        '
        Me.cmdShow.Location = New System.Drawing.Point(337, 232)
        Me.cmdShow.Name = "cmdShow"
        Me.cmdShow.Size = New System.Drawing.Size(75, 23)
        Me.cmdShow.TabIndex = 7
        Me.cmdShow.Text = "Show"
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(15, 232)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 8
        Me.cmdCancel.Text = "Cancel"
        '
        'frmShowOnScreenResults
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(424, 267)
        Me.Controls.Add(Me.lblMedium)
        Me.Controls.Add(Me.cboMedium)
        Me.Controls.Add(Me.lblClass)
        Me.Controls.Add(Me.cboClass)
        Me.Controls.Add(Me.grpType)
        Me.Controls.Add(Me.lblTop)
        Me.Controls.Add(Me.nudTop)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.lstSets)
        Me.Controls.Add(Me.cmdRemove)
        Me.Controls.Add(Me.cmdShow)
        Me.Controls.Add(Me.cmdCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmShowOnScreenResults"
        Me.Text = "Results on screen"
        Me.grpType.ResumeLayout(False)
        Me.grpType.PerformLayout()
        CType(Me.nudTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMedium As System.Windows.Forms.Label
    Friend WithEvents cboMedium As System.Windows.Forms.ComboBox
    Friend WithEvents lblClass As System.Windows.Forms.Label
    Friend WithEvents cboClass As System.Windows.Forms.ComboBox
    Friend WithEvents grpType As System.Windows.Forms.GroupBox
    Friend WithEvents btnImages As System.Windows.Forms.RadioButton
    Friend WithEvents btnEntrants As System.Windows.Forms.RadioButton
    Friend WithEvents btnClubs As System.Windows.Forms.RadioButton
    Friend WithEvents lblTop As System.Windows.Forms.Label
    Friend WithEvents nudTop As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents lstSets As System.Windows.Forms.ListBox
    Friend WithEvents cmdRemove As System.Windows.Forms.Button
    Friend WithEvents cmdShow As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
End Class
