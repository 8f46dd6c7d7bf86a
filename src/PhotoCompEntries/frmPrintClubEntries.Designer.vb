<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrintClubEntries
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
        Me.clbClubs = New System.Windows.Forms.CheckedListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.chkPreview = New System.Windows.Forms.CheckBox()
        Me.cmdAllNone = New System.Windows.Forms.Button()
        Me.cboClass = New System.Windows.Forms.ComboBox()
        Me.cboMedium = New System.Windows.Forms.ComboBox()
        Me.lblClass = New System.Windows.Forms.Label()
        Me.lblMedium = New System.Windows.Forms.Label()
        Me.cmdReturn = New System.Windows.Forms.Button()
        Me.chkIncludeThumbnail = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'clbClubs
        '
        Me.clbClubs.FormattingEnabled = True
        Me.clbClubs.Location = New System.Drawing.Point(26, 65)
        Me.clbClubs.Name = "clbClubs"
        Me.clbClubs.Size = New System.Drawing.Size(479, 19)
        Me.clbClubs.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(23, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Select clubs to print"
        '
        'cmdPrint
        '
        Me.cmdPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint.Location = New System.Drawing.Point(430, 96)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(75, 23)
        Me.cmdPrint.TabIndex = 3
        Me.cmdPrint.Text = "Print"
        Me.cmdPrint.UseVisualStyleBackColor = True
        '
        'chkPreview
        '
        Me.chkPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkPreview.AutoSize = True
        Me.chkPreview.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPreview.Location = New System.Drawing.Point(347, 100)
        Me.chkPreview.Name = "chkPreview"
        Me.chkPreview.Size = New System.Drawing.Size(64, 17)
        Me.chkPreview.TabIndex = 2
        Me.chkPreview.Text = "Preview"
        Me.chkPreview.UseVisualStyleBackColor = True
        '
        'cmdAllNone
        '
        Me.cmdAllNone.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdAllNone.Location = New System.Drawing.Point(118, 96)
        Me.cmdAllNone.Name = "cmdAllNone"
        Me.cmdAllNone.Size = New System.Drawing.Size(75, 23)
        Me.cmdAllNone.TabIndex = 4
        Me.cmdAllNone.Text = "Untick all"
        Me.cmdAllNone.UseVisualStyleBackColor = True
        '
        'cboClass
        '
        Me.cboClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClass.FormattingEnabled = True
        Me.cboClass.Location = New System.Drawing.Point(323, 12)
        Me.cboClass.Name = "cboClass"
        Me.cboClass.Size = New System.Drawing.Size(182, 21)
        Me.cboClass.TabIndex = 8
        '
        'cboMedium
        '
        Me.cboMedium.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMedium.FormattingEnabled = True
        Me.cboMedium.Location = New System.Drawing.Point(72, 12)
        Me.cboMedium.Name = "cboMedium"
        Me.cboMedium.Size = New System.Drawing.Size(188, 21)
        Me.cboMedium.TabIndex = 6
        '
        'lblClass
        '
        Me.lblClass.AutoSize = True
        Me.lblClass.Location = New System.Drawing.Point(280, 15)
        Me.lblClass.Name = "lblClass"
        Me.lblClass.Size = New System.Drawing.Size(32, 13)
        Me.lblClass.TabIndex = 7
        Me.lblClass.Text = "Class"
        '
        'lblMedium
        '
        Me.lblMedium.AutoSize = True
        Me.lblMedium.Location = New System.Drawing.Point(22, 15)
        Me.lblMedium.Name = "lblMedium"
        Me.lblMedium.Size = New System.Drawing.Size(44, 13)
        Me.lblMedium.TabIndex = 5
        Me.lblMedium.Text = "Medium"
        '
        'cmdReturn
        '
        Me.cmdReturn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdReturn.Location = New System.Drawing.Point(25, 96)
        Me.cmdReturn.Name = "cmdReturn"
        Me.cmdReturn.Size = New System.Drawing.Size(75, 23)
        Me.cmdReturn.TabIndex = 9
        Me.cmdReturn.Text = "Return"
        Me.cmdReturn.UseVisualStyleBackColor = True
        '
        'chkIncludeThumbnail
        '
        Me.chkIncludeThumbnail.AutoSize = True
        Me.chkIncludeThumbnail.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIncludeThumbnail.Checked = True
        Me.chkIncludeThumbnail.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIncludeThumbnail.Location = New System.Drawing.Point(396, 42)
        Me.chkIncludeThumbnail.Name = "chkIncludeThumbnail"
        Me.chkIncludeThumbnail.Size = New System.Drawing.Size(109, 17)
        Me.chkIncludeThumbnail.TabIndex = 10
        Me.chkIncludeThumbnail.Text = "Include thumbnail"
        Me.chkIncludeThumbnail.UseVisualStyleBackColor = True
        '
        'frmPrintClubEntries
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(513, 135)
        Me.Controls.Add(Me.chkIncludeThumbnail)
        Me.Controls.Add(Me.cmdReturn)
        Me.Controls.Add(Me.cboClass)
        Me.Controls.Add(Me.cboMedium)
        Me.Controls.Add(Me.lblClass)
        Me.Controls.Add(Me.lblMedium)
        Me.Controls.Add(Me.cmdAllNone)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.chkPreview)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.clbClubs)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmPrintClubEntries"
        Me.Text = "frmPrintClubEntries"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents clbClubs As CheckedListBox
    Friend WithEvents Label1 As Label
    Friend WithEvents cmdPrint As Button
    Friend WithEvents chkPreview As CheckBox
    Friend WithEvents cmdAllNone As Button
    Friend WithEvents cboClass As ComboBox
    Friend WithEvents cboMedium As ComboBox
    Friend WithEvents lblClass As Label
    Friend WithEvents lblMedium As Label
    Friend WithEvents cmdReturn As Button
    Friend WithEvents chkIncludeThumbnail As CheckBox
End Class
