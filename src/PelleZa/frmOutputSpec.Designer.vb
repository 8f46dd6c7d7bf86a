<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOutputSpec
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
        Me.lblPaper = New System.Windows.Forms.Label()
        Me.cboPaper = New System.Windows.Forms.ComboBox()
        Me.chkLandscape = New System.Windows.Forms.CheckBox()
        Me.lblPageSize = New System.Windows.Forms.Label()
        Me.txtPageWidth = New System.Windows.Forms.TextBox()
        Me.lblBy = New System.Windows.Forms.Label()
        Me.txtPageHeight = New System.Windows.Forms.TextBox()
        Me.cboPageUnits = New System.Windows.Forms.ComboBox()
        Me.lblMarginTop = New System.Windows.Forms.Label()
        Me.txtMarginTop = New System.Windows.Forms.TextBox()
        Me.lblMarginBottom = New System.Windows.Forms.Label()
        Me.txtMarginBottom = New System.Windows.Forms.TextBox()
        Me.lblMarginLeft = New System.Windows.Forms.Label()
        Me.txtMarginLeft = New System.Windows.Forms.TextBox()
        Me.lblMarginRight = New System.Windows.Forms.Label()
        Me.txtMarginRight = New System.Windows.Forms.TextBox()
        Me.lblGapDown = New System.Windows.Forms.Label()
        Me.txtGapDown = New System.Windows.Forms.TextBox()
        Me.lblGapAcross = New System.Windows.Forms.Label()
        Me.txtGapAcross = New System.Windows.Forms.TextBox()
        Me.grpMargins = New System.Windows.Forms.GroupBox()
        Me.lblCellsDown = New System.Windows.Forms.Label()
        Me.nudCellsDown = New System.Windows.Forms.NumericUpDown()
        Me.lblCellsAcross = New System.Windows.Forms.Label()
        Me.nudCellsAcross = New System.Windows.Forms.NumericUpDown()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.grpMargins.SuspendLayout()
        CType(Me.nudCellsDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudCellsAcross, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblPaper
        '
        Me.lblPaper.AutoSize = True
        Me.lblPaper.Location = New System.Drawing.Point(12, 15)
        Me.lblPaper.Name = "lblPaper"
        Me.lblPaper.Size = New System.Drawing.Size(91, 13)
        Me.lblPaper.Text = "Paper / stationery"
        '
        'cboPaper
        '
        Me.cboPaper.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPaper.FormattingEnabled = True
        Me.cboPaper.Location = New System.Drawing.Point(120, 12)
        Me.cboPaper.Name = "cboPaper"
        Me.cboPaper.Size = New System.Drawing.Size(260, 21)
        Me.cboPaper.TabIndex = 0
        '
        'chkLandscape
        '
        Me.chkLandscape.AutoSize = True
        Me.chkLandscape.Location = New System.Drawing.Point(395, 14)
        Me.chkLandscape.Name = "chkLandscape"
        Me.chkLandscape.Size = New System.Drawing.Size(79, 17)
        Me.chkLandscape.TabIndex = 1
        Me.chkLandscape.Text = "Landscape"
        Me.chkLandscape.UseVisualStyleBackColor = True
        '
        'lblPageSize
        '
        Me.lblPageSize.AutoSize = True
        Me.lblPageSize.Location = New System.Drawing.Point(12, 45)
        Me.lblPageSize.Name = "lblPageSize"
        Me.lblPageSize.Size = New System.Drawing.Size(53, 13)
        Me.lblPageSize.Text = "Page size"
        '
        'txtPageWidth
        '
        Me.txtPageWidth.Location = New System.Drawing.Point(120, 42)
        Me.txtPageWidth.Name = "txtPageWidth"
        Me.txtPageWidth.Size = New System.Drawing.Size(60, 20)
        Me.txtPageWidth.TabIndex = 2
        '
        'lblBy
        '
        Me.lblBy.AutoSize = True
        Me.lblBy.Location = New System.Drawing.Point(186, 45)
        Me.lblBy.Name = "lblBy"
        Me.lblBy.Size = New System.Drawing.Size(12, 13)
        Me.lblBy.Text = "x"
        '
        'txtPageHeight
        '
        Me.txtPageHeight.Location = New System.Drawing.Point(204, 42)
        Me.txtPageHeight.Name = "txtPageHeight"
        Me.txtPageHeight.Size = New System.Drawing.Size(60, 20)
        Me.txtPageHeight.TabIndex = 3
        '
        'cboPageUnits
        '
        Me.cboPageUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPageUnits.FormattingEnabled = True
        Me.cboPageUnits.Items.AddRange(New Object() {"mm", "cm", "inches"})
        Me.cboPageUnits.Location = New System.Drawing.Point(276, 42)
        Me.cboPageUnits.Name = "cboPageUnits"
        Me.cboPageUnits.Size = New System.Drawing.Size(60, 21)
        Me.cboPageUnits.TabIndex = 4
        '
        'lblMarginTop
        '
        Me.lblMarginTop.AutoSize = True
        Me.lblMarginTop.Location = New System.Drawing.Point(10, 25)
        Me.lblMarginTop.Name = "lblMarginTop"
        Me.lblMarginTop.Size = New System.Drawing.Size(110, 13)
        Me.lblMarginTop.Text = "Top"
        '
        'txtMarginTop
        '
        Me.txtMarginTop.Location = New System.Drawing.Point(150, 22)
        Me.txtMarginTop.Name = "txtMarginTop"
        Me.txtMarginTop.Size = New System.Drawing.Size(60, 20)
        Me.txtMarginTop.TabIndex = 5
        '
        'lblMarginBottom
        '
        Me.lblMarginBottom.AutoSize = True
        Me.lblMarginBottom.Location = New System.Drawing.Point(240, 25)
        Me.lblMarginBottom.Name = "lblMarginBottom"
        Me.lblMarginBottom.Size = New System.Drawing.Size(110, 13)
        Me.lblMarginBottom.Text = "Bottom"
        '
        'txtMarginBottom
        '
        Me.txtMarginBottom.Location = New System.Drawing.Point(380, 22)
        Me.txtMarginBottom.Name = "txtMarginBottom"
        Me.txtMarginBottom.Size = New System.Drawing.Size(60, 20)
        Me.txtMarginBottom.TabIndex = 6
        '
        'lblMarginLeft
        '
        Me.lblMarginLeft.AutoSize = True
        Me.lblMarginLeft.Location = New System.Drawing.Point(10, 53)
        Me.lblMarginLeft.Name = "lblMarginLeft"
        Me.lblMarginLeft.Size = New System.Drawing.Size(110, 13)
        Me.lblMarginLeft.Text = "Left"
        '
        'txtMarginLeft
        '
        Me.txtMarginLeft.Location = New System.Drawing.Point(150, 50)
        Me.txtMarginLeft.Name = "txtMarginLeft"
        Me.txtMarginLeft.Size = New System.Drawing.Size(60, 20)
        Me.txtMarginLeft.TabIndex = 7
        '
        'lblMarginRight
        '
        Me.lblMarginRight.AutoSize = True
        Me.lblMarginRight.Location = New System.Drawing.Point(240, 53)
        Me.lblMarginRight.Name = "lblMarginRight"
        Me.lblMarginRight.Size = New System.Drawing.Size(110, 13)
        Me.lblMarginRight.Text = "Right"
        '
        'txtMarginRight
        '
        Me.txtMarginRight.Location = New System.Drawing.Point(380, 50)
        Me.txtMarginRight.Name = "txtMarginRight"
        Me.txtMarginRight.Size = New System.Drawing.Size(60, 20)
        Me.txtMarginRight.TabIndex = 8
        '
        'lblGapDown
        '
        Me.lblGapDown.AutoSize = True
        Me.lblGapDown.Location = New System.Drawing.Point(10, 81)
        Me.lblGapDown.Name = "lblGapDown"
        Me.lblGapDown.Size = New System.Drawing.Size(110, 13)
        Me.lblGapDown.Text = "Gap between rows"
        '
        'txtGapDown
        '
        Me.txtGapDown.Location = New System.Drawing.Point(150, 78)
        Me.txtGapDown.Name = "txtGapDown"
        Me.txtGapDown.Size = New System.Drawing.Size(60, 20)
        Me.txtGapDown.TabIndex = 9
        '
        'lblGapAcross
        '
        Me.lblGapAcross.AutoSize = True
        Me.lblGapAcross.Location = New System.Drawing.Point(240, 81)
        Me.lblGapAcross.Name = "lblGapAcross"
        Me.lblGapAcross.Size = New System.Drawing.Size(110, 13)
        Me.lblGapAcross.Text = "Gap between columns"
        '
        'txtGapAcross
        '
        Me.txtGapAcross.Location = New System.Drawing.Point(380, 78)
        Me.txtGapAcross.Name = "txtGapAcross"
        Me.txtGapAcross.Size = New System.Drawing.Size(60, 20)
        Me.txtGapAcross.TabIndex = 10
        '
        'grpMargins
        '
        Me.grpMargins.Controls.Add(Me.lblMarginTop)
        Me.grpMargins.Controls.Add(Me.txtMarginTop)
        Me.grpMargins.Controls.Add(Me.lblMarginBottom)
        Me.grpMargins.Controls.Add(Me.txtMarginBottom)
        Me.grpMargins.Controls.Add(Me.lblMarginLeft)
        Me.grpMargins.Controls.Add(Me.txtMarginLeft)
        Me.grpMargins.Controls.Add(Me.lblMarginRight)
        Me.grpMargins.Controls.Add(Me.txtMarginRight)
        Me.grpMargins.Controls.Add(Me.lblGapDown)
        Me.grpMargins.Controls.Add(Me.txtGapDown)
        Me.grpMargins.Controls.Add(Me.lblGapAcross)
        Me.grpMargins.Controls.Add(Me.txtGapAcross)
        Me.grpMargins.Location = New System.Drawing.Point(12, 75)
        Me.grpMargins.Name = "grpMargins"
        Me.grpMargins.Size = New System.Drawing.Size(462, 110)
        Me.grpMargins.TabIndex = 11
        Me.grpMargins.TabStop = False
        Me.grpMargins.Text = "Margins"
        '
        'lblCellsDown
        '
        Me.lblCellsDown.AutoSize = True
        Me.lblCellsDown.Location = New System.Drawing.Point(12, 199)
        Me.lblCellsDown.Name = "lblCellsDown"
        Me.lblCellsDown.Size = New System.Drawing.Size(61, 13)
        Me.lblCellsDown.Text = "Cells down"
        '
        'nudCellsDown
        '
        Me.nudCellsDown.Location = New System.Drawing.Point(120, 197)
        Me.nudCellsDown.Name = "nudCellsDown"
        Me.nudCellsDown.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudCellsDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudCellsDown.Size = New System.Drawing.Size(50, 20)
        Me.nudCellsDown.TabIndex = 12
        Me.nudCellsDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblCellsAcross
        '
        Me.lblCellsAcross.AutoSize = True
        Me.lblCellsAcross.Location = New System.Drawing.Point(242, 199)
        Me.lblCellsAcross.Name = "lblCellsAcross"
        Me.lblCellsAcross.Size = New System.Drawing.Size(68, 13)
        Me.lblCellsAcross.Text = "Cells across"
        '
        'nudCellsAcross
        '
        Me.nudCellsAcross.Location = New System.Drawing.Point(382, 197)
        Me.nudCellsAcross.Name = "nudCellsAcross"
        Me.nudCellsAcross.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudCellsAcross.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudCellsAcross.Size = New System.Drawing.Size(50, 20)
        Me.nudCellsAcross.TabIndex = 13
        Me.nudCellsAcross.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(12, 235)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 14
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOK
        '
        Me.cmdOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOK.Location = New System.Drawing.Point(399, 235)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 15
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'frmOutputSpec
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(486, 270)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.nudCellsAcross)
        Me.Controls.Add(Me.lblCellsAcross)
        Me.Controls.Add(Me.nudCellsDown)
        Me.Controls.Add(Me.lblCellsDown)
        Me.Controls.Add(Me.grpMargins)
        Me.Controls.Add(Me.cboPageUnits)
        Me.Controls.Add(Me.txtPageHeight)
        Me.Controls.Add(Me.lblBy)
        Me.Controls.Add(Me.txtPageWidth)
        Me.Controls.Add(Me.lblPageSize)
        Me.Controls.Add(Me.chkLandscape)
        Me.Controls.Add(Me.cboPaper)
        Me.Controls.Add(Me.lblPaper)
        Me.Name = "frmOutputSpec"
        Me.Text = "Printer and stationery"
        Me.grpMargins.ResumeLayout(False)
        Me.grpMargins.PerformLayout()
        CType(Me.nudCellsDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudCellsAcross, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblPaper As System.Windows.Forms.Label
    Friend WithEvents cboPaper As System.Windows.Forms.ComboBox
    Friend WithEvents chkLandscape As System.Windows.Forms.CheckBox
    Friend WithEvents lblPageSize As System.Windows.Forms.Label
    Friend WithEvents txtPageWidth As System.Windows.Forms.TextBox
    Friend WithEvents lblBy As System.Windows.Forms.Label
    Friend WithEvents txtPageHeight As System.Windows.Forms.TextBox
    Friend WithEvents cboPageUnits As System.Windows.Forms.ComboBox
    Friend WithEvents lblMarginTop As System.Windows.Forms.Label
    Friend WithEvents txtMarginTop As System.Windows.Forms.TextBox
    Friend WithEvents lblMarginBottom As System.Windows.Forms.Label
    Friend WithEvents txtMarginBottom As System.Windows.Forms.TextBox
    Friend WithEvents lblMarginLeft As System.Windows.Forms.Label
    Friend WithEvents txtMarginLeft As System.Windows.Forms.TextBox
    Friend WithEvents lblMarginRight As System.Windows.Forms.Label
    Friend WithEvents txtMarginRight As System.Windows.Forms.TextBox
    Friend WithEvents lblGapDown As System.Windows.Forms.Label
    Friend WithEvents txtGapDown As System.Windows.Forms.TextBox
    Friend WithEvents lblGapAcross As System.Windows.Forms.Label
    Friend WithEvents txtGapAcross As System.Windows.Forms.TextBox
    Friend WithEvents grpMargins As System.Windows.Forms.GroupBox
    Friend WithEvents lblCellsDown As System.Windows.Forms.Label
    Friend WithEvents nudCellsDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblCellsAcross As System.Windows.Forms.Label
    Friend WithEvents nudCellsAcross As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdOK As System.Windows.Forms.Button
End Class
