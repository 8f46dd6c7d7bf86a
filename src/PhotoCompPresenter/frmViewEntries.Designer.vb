<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmViewEntries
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
        Me.components = New System.ComponentModel.Container()
        Me.cboClass = New System.Windows.Forms.ComboBox()
        Me.cboMedium = New System.Windows.Forms.ComboBox()
        Me.lblClass = New System.Windows.Forms.Label()
        Me.lblMedium = New System.Windows.Forms.Label()
        Me.lnkAboutThisPage = New System.Windows.Forms.LinkLabel()
        Me.cmdShowReturn = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.dgvEntries = New System.Windows.Forms.DataGridView()
        Me.cmdFormatTitle = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.chkShowImages = New System.Windows.Forms.CheckBox()
        Me.lblTotalEntries = New System.Windows.Forms.Label()
        Me.lblImageLit = New System.Windows.Forms.Label()
        Me.lblShow = New System.Windows.Forms.Label()
        CType(Me.dgvEntries, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cboClass
        '
        Me.cboClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClass.FormattingEnabled = True
        Me.cboClass.Location = New System.Drawing.Point(220, 12)
        Me.cboClass.Name = "cboClass"
        Me.cboClass.Size = New System.Drawing.Size(182, 21)
        Me.cboClass.TabIndex = 3
        '
        'cboMedium
        '
        Me.cboMedium.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMedium.FormattingEnabled = True
        Me.cboMedium.Location = New System.Drawing.Point(57, 12)
        Me.cboMedium.Name = "cboMedium"
        Me.cboMedium.Size = New System.Drawing.Size(119, 21)
        Me.cboMedium.TabIndex = 1
        '
        'lblClass
        '
        Me.lblClass.AutoSize = True
        Me.lblClass.Location = New System.Drawing.Point(182, 15)
        Me.lblClass.Name = "lblClass"
        Me.lblClass.Size = New System.Drawing.Size(32, 13)
        Me.lblClass.TabIndex = 2
        Me.lblClass.Text = "Class"
        '
        'lblMedium
        '
        Me.lblMedium.AutoSize = True
        Me.lblMedium.Location = New System.Drawing.Point(7, 15)
        Me.lblMedium.Name = "lblMedium"
        Me.lblMedium.Size = New System.Drawing.Size(44, 13)
        Me.lblMedium.TabIndex = 0
        Me.lblMedium.Text = "Medium"
        '
        'lnkAboutThisPage
        '
        Me.lnkAboutThisPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkAboutThisPage.AutoSize = True
        Me.lnkAboutThisPage.Location = New System.Drawing.Point(107, 83)
        Me.lnkAboutThisPage.Name = "lnkAboutThisPage"
        Me.lnkAboutThisPage.Size = New System.Drawing.Size(81, 13)
        Me.lnkAboutThisPage.TabIndex = 7
        Me.lnkAboutThisPage.TabStop = True
        Me.lnkAboutThisPage.Text = "About this page"
        '
        'cmdShowReturn
        '
        Me.cmdShowReturn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdShowReturn.Location = New System.Drawing.Point(689, 78)
        Me.cmdShowReturn.Name = "cmdShowReturn"
        Me.cmdShowReturn.Size = New System.Drawing.Size(75, 23)
        Me.cmdShowReturn.TabIndex = 9
        Me.cmdShowReturn.Text = "Show"
        Me.cmdShowReturn.UseVisualStyleBackColor = True
        '
        'ToolTip
        '
        Me.ToolTip.IsBalloon = True
        '
        'dgvEntries
        '
        Me.dgvEntries.AllowUserToAddRows = False
        Me.dgvEntries.AllowUserToDeleteRows = False
        Me.dgvEntries.AllowUserToOrderColumns = True
        Me.dgvEntries.AllowUserToResizeRows = False
        Me.dgvEntries.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvEntries.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgvEntries.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgvEntries.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvEntries.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvEntries.Location = New System.Drawing.Point(10, 48)
        Me.dgvEntries.MultiSelect = False
        Me.dgvEntries.Name = "dgvEntries"
        Me.dgvEntries.RowHeadersVisible = False
        Me.dgvEntries.Size = New System.Drawing.Size(752, 22)
        Me.dgvEntries.TabIndex = 5
        '
        'cmdFormatTitle
        '
        Me.cmdFormatTitle.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdFormatTitle.Enabled = False
        Me.cmdFormatTitle.Location = New System.Drawing.Point(546, 78)
        Me.cmdFormatTitle.Name = "cmdFormatTitle"
        Me.cmdFormatTitle.Size = New System.Drawing.Size(75, 23)
        Me.cmdFormatTitle.TabIndex = 8
        Me.cmdFormatTitle.Text = "Format title"
        Me.cmdFormatTitle.UseVisualStyleBackColor = True
        Me.cmdFormatTitle.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(10, 78)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 6
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'chkShowImages
        '
        Me.chkShowImages.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkShowImages.AutoSize = True
        Me.chkShowImages.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkShowImages.Location = New System.Drawing.Point(673, 14)
        Me.chkShowImages.Name = "chkShowImages"
        Me.chkShowImages.Size = New System.Drawing.Size(89, 17)
        Me.chkShowImages.TabIndex = 4
        Me.chkShowImages.Text = "Show images"
        Me.chkShowImages.UseVisualStyleBackColor = True
        '
        'lblTotalEntries
        '
        Me.lblTotalEntries.AutoSize = True
        Me.lblTotalEntries.Location = New System.Drawing.Point(448, 15)
        Me.lblTotalEntries.Name = "lblTotalEntries"
        Me.lblTotalEntries.Size = New System.Drawing.Size(39, 13)
        Me.lblTotalEntries.TabIndex = 10
        Me.lblTotalEntries.Text = "Label1"
        '
        'lblImageLit
        '
        Me.lblImageLit.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblImageLit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblImageLit.Location = New System.Drawing.Point(217, 81)
        Me.lblImageLit.Name = "lblImageLit"
        Me.lblImageLit.Size = New System.Drawing.Size(317, 17)
        Me.lblImageLit.TabIndex = 11
        Me.lblImageLit.Text = "Right click an image to view it full screen"
        Me.lblImageLit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblImageLit.Visible = False
        '
        'lblShow
        '
        Me.lblShow.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblShow.AutoSize = True
        Me.lblShow.Location = New System.Drawing.Point(533, 83)
        Me.lblShow.Name = "lblShow"
        Me.lblShow.Size = New System.Drawing.Size(150, 13)
        Me.lblShow.TabIndex = 12
        Me.lblShow.Text = "Click here to display entries -->"
        '
        'frmViewEntries
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(776, 110)
        Me.Controls.Add(Me.lblShow)
        Me.Controls.Add(Me.lblImageLit)
        Me.Controls.Add(Me.cmdShowReturn)
        Me.Controls.Add(Me.lblTotalEntries)
        Me.Controls.Add(Me.chkShowImages)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdFormatTitle)
        Me.Controls.Add(Me.dgvEntries)
        Me.Controls.Add(Me.lnkAboutThisPage)
        Me.Controls.Add(Me.cboClass)
        Me.Controls.Add(Me.cboMedium)
        Me.Controls.Add(Me.lblClass)
        Me.Controls.Add(Me.lblMedium)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MinimumSize = New System.Drawing.Size(698, 110)
        Me.Name = "frmViewEntries"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmViewEntries"
        CType(Me.dgvEntries, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cboClass As System.Windows.Forms.ComboBox
    Friend WithEvents cboMedium As System.Windows.Forms.ComboBox
    Friend WithEvents lblClass As System.Windows.Forms.Label
    Friend WithEvents lblMedium As System.Windows.Forms.Label
    Friend WithEvents lnkAboutThisPage As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdShowReturn As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents dgvEntries As DataGridView
    Friend WithEvents cmdFormatTitle As Button
    Friend WithEvents cmdCancel As Button
    Friend WithEvents chkShowImages As CheckBox
    Friend WithEvents lblTotalEntries As Label
    Friend WithEvents lblImageLit As Label
    Friend WithEvents lblShow As Label
End Class
