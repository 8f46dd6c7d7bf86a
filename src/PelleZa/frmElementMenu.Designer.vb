<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmElementMenu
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
		Me.lblNewText = New System.Windows.Forms.Label()
		Me.lblNewBox = New System.Windows.Forms.Label()
		Me.grpElements = New System.Windows.Forms.GroupBox()
		Me.cmdNewRect = New System.Windows.Forms.Button()
		Me.cmdNewVline = New System.Windows.Forms.Button()
		Me.cmdNewHline = New System.Windows.Forms.Button()
		Me.cmdNewPicture = New System.Windows.Forms.Button()
		Me.cmdNewBox = New System.Windows.Forms.Button()
		Me.cmdNewText = New System.Windows.Forms.Button()
		Me.lblNewRect = New System.Windows.Forms.Label()
		Me.lblNewVline = New System.Windows.Forms.Label()
		Me.lblNewHline = New System.Windows.Forms.Label()
		Me.lblNewPic = New System.Windows.Forms.Label()
		Me.grpDeselect = New System.Windows.Forms.GroupBox()
		Me.cmdDeselectAll = New System.Windows.Forms.Button()
		Me.lblDeselectAll = New System.Windows.Forms.Label()
		Me.cmdSelectAll = New System.Windows.Forms.Button()
		Me.lblSelectAll = New System.Windows.Forms.Label()
		Me.grpAlign = New System.Windows.Forms.GroupBox()
		Me.cmdAlign = New System.Windows.Forms.Button()
		Me.chkAlignBottom = New System.Windows.Forms.CheckBox()
		Me.chkAlignMiddle = New System.Windows.Forms.CheckBox()
		Me.chkAlignTop = New System.Windows.Forms.CheckBox()
		Me.chkAlignRight = New System.Windows.Forms.CheckBox()
		Me.chkAlignCentre = New System.Windows.Forms.CheckBox()
		Me.chkAlignLeft = New System.Windows.Forms.CheckBox()
		Me.grpDistribute = New System.Windows.Forms.GroupBox()
		Me.cmdDistribute = New System.Windows.Forms.Button()
		Me.lblDistribute = New System.Windows.Forms.Label()
		Me.grpElements.SuspendLayout()
		Me.grpDeselect.SuspendLayout()
		Me.grpAlign.SuspendLayout()
		Me.grpDistribute.SuspendLayout()
		Me.SuspendLayout()
		'
		'lblNewText
		'
		Me.lblNewText.AutoSize = True
		Me.lblNewText.Location = New System.Drawing.Point(25, 21)
		Me.lblNewText.Name = "lblNewText"
		Me.lblNewText.Size = New System.Drawing.Size(49, 13)
		Me.lblNewText.TabIndex = 0
		Me.lblNewText.Text = "New text"
		'
		'lblNewBox
		'
		Me.lblNewBox.AutoSize = True
		Me.lblNewBox.Location = New System.Drawing.Point(25, 46)
		Me.lblNewBox.Name = "lblNewBox"
		Me.lblNewBox.Size = New System.Drawing.Size(49, 13)
		Me.lblNewBox.TabIndex = 2
		Me.lblNewBox.Text = "New box"
		'
		'grpElements
		'
		Me.grpElements.Controls.Add(Me.cmdNewRect)
		Me.grpElements.Controls.Add(Me.cmdNewVline)
		Me.grpElements.Controls.Add(Me.cmdNewHline)
		Me.grpElements.Controls.Add(Me.cmdNewPicture)
		Me.grpElements.Controls.Add(Me.cmdNewBox)
		Me.grpElements.Controls.Add(Me.cmdNewText)
		Me.grpElements.Controls.Add(Me.lblNewRect)
		Me.grpElements.Controls.Add(Me.lblNewVline)
		Me.grpElements.Controls.Add(Me.lblNewHline)
		Me.grpElements.Controls.Add(Me.lblNewPic)
		Me.grpElements.Controls.Add(Me.lblNewText)
		Me.grpElements.Controls.Add(Me.lblNewBox)
		Me.grpElements.Location = New System.Drawing.Point(2, 2)
		Me.grpElements.Name = "grpElements"
		Me.grpElements.Size = New System.Drawing.Size(200, 174)
		Me.grpElements.TabIndex = 0
		Me.grpElements.TabStop = False
		Me.grpElements.Text = "Elements"
		'
		'cmdNewRect
		'
		Me.cmdNewRect.Location = New System.Drawing.Point(158, 142)
		Me.cmdNewRect.Name = "cmdNewRect"
		Me.cmdNewRect.Size = New System.Drawing.Size(18, 18)
		Me.cmdNewRect.TabIndex = 11
		Me.cmdNewRect.UseVisualStyleBackColor = True
		'
		'cmdNewVline
		'
		Me.cmdNewVline.Location = New System.Drawing.Point(158, 118)
		Me.cmdNewVline.Name = "cmdNewVline"
		Me.cmdNewVline.Size = New System.Drawing.Size(18, 18)
		Me.cmdNewVline.TabIndex = 9
		Me.cmdNewVline.UseVisualStyleBackColor = True
		'
		'cmdNewHline
		'
		Me.cmdNewHline.Location = New System.Drawing.Point(158, 93)
		Me.cmdNewHline.Name = "cmdNewHline"
		Me.cmdNewHline.Size = New System.Drawing.Size(18, 18)
		Me.cmdNewHline.TabIndex = 7
		Me.cmdNewHline.UseVisualStyleBackColor = True
		'
		'cmdNewPicture
		'
		Me.cmdNewPicture.Location = New System.Drawing.Point(158, 68)
		Me.cmdNewPicture.Name = "cmdNewPicture"
		Me.cmdNewPicture.Size = New System.Drawing.Size(18, 18)
		Me.cmdNewPicture.TabIndex = 5
		Me.cmdNewPicture.UseVisualStyleBackColor = True
		'
		'cmdNewBox
		'
		Me.cmdNewBox.Location = New System.Drawing.Point(158, 43)
		Me.cmdNewBox.Name = "cmdNewBox"
		Me.cmdNewBox.Size = New System.Drawing.Size(18, 18)
		Me.cmdNewBox.TabIndex = 3
		Me.cmdNewBox.UseVisualStyleBackColor = True
		'
		'cmdNewText
		'
		Me.cmdNewText.Location = New System.Drawing.Point(158, 18)
		Me.cmdNewText.Name = "cmdNewText"
		Me.cmdNewText.Size = New System.Drawing.Size(18, 18)
		Me.cmdNewText.TabIndex = 1
		Me.cmdNewText.UseVisualStyleBackColor = True
		'
		'lblNewRect
		'
		Me.lblNewRect.AutoSize = True
		Me.lblNewRect.Location = New System.Drawing.Point(25, 145)
		Me.lblNewRect.Name = "lblNewRect"
		Me.lblNewRect.Size = New System.Drawing.Size(74, 13)
		Me.lblNewRect.TabIndex = 10
		Me.lblNewRect.Text = "New rectange"
		'
		'lblNewVline
		'
		Me.lblNewVline.AutoSize = True
		Me.lblNewVline.Location = New System.Drawing.Point(25, 121)
		Me.lblNewVline.Name = "lblNewVline"
		Me.lblNewVline.Size = New System.Drawing.Size(85, 13)
		Me.lblNewVline.TabIndex = 8
		Me.lblNewVline.Text = "New vertical line"
		'
		'lblNewHline
		'
		Me.lblNewHline.AutoSize = True
		Me.lblNewHline.Location = New System.Drawing.Point(25, 96)
		Me.lblNewHline.Name = "lblNewHline"
		Me.lblNewHline.Size = New System.Drawing.Size(96, 13)
		Me.lblNewHline.TabIndex = 6
		Me.lblNewHline.Text = "New horizontal line"
		'
		'lblNewPic
		'
		Me.lblNewPic.AutoSize = True
		Me.lblNewPic.Location = New System.Drawing.Point(25, 71)
		Me.lblNewPic.Name = "lblNewPic"
		Me.lblNewPic.Size = New System.Drawing.Size(64, 13)
		Me.lblNewPic.TabIndex = 4
		Me.lblNewPic.Text = "New picture"
		'
		'grpDeselect
		'
		Me.grpDeselect.Controls.Add(Me.cmdDeselectAll)
		Me.grpDeselect.Controls.Add(Me.lblDeselectAll)
		Me.grpDeselect.Controls.Add(Me.cmdSelectAll)
		Me.grpDeselect.Controls.Add(Me.lblSelectAll)
		Me.grpDeselect.Location = New System.Drawing.Point(2, 175)
		Me.grpDeselect.Name = "grpDeselect"
		Me.grpDeselect.Size = New System.Drawing.Size(200, 61)
		Me.grpDeselect.TabIndex = 1
		Me.grpDeselect.TabStop = False
		'
		'cmdDeselectAll
		'
		Me.cmdDeselectAll.Location = New System.Drawing.Point(158, 37)
		Me.cmdDeselectAll.Name = "cmdDeselectAll"
		Me.cmdDeselectAll.Size = New System.Drawing.Size(18, 18)
		Me.cmdDeselectAll.TabIndex = 15
		Me.cmdDeselectAll.UseVisualStyleBackColor = True
		'
		'lblDeselectAll
		'
		Me.lblDeselectAll.AutoSize = True
		Me.lblDeselectAll.Location = New System.Drawing.Point(25, 40)
		Me.lblDeselectAll.Name = "lblDeselectAll"
		Me.lblDeselectAll.Size = New System.Drawing.Size(62, 13)
		Me.lblDeselectAll.TabIndex = 14
		Me.lblDeselectAll.Text = "Deselect all"
		'
		'cmdSelectAll
		'
		Me.cmdSelectAll.Location = New System.Drawing.Point(158, 13)
		Me.cmdSelectAll.Name = "cmdSelectAll"
		Me.cmdSelectAll.Size = New System.Drawing.Size(18, 18)
		Me.cmdSelectAll.TabIndex = 13
		Me.cmdSelectAll.UseVisualStyleBackColor = True
		'
		'lblSelectAll
		'
		Me.lblSelectAll.AutoSize = True
		Me.lblSelectAll.Location = New System.Drawing.Point(25, 16)
		Me.lblSelectAll.Name = "lblSelectAll"
		Me.lblSelectAll.Size = New System.Drawing.Size(50, 13)
		Me.lblSelectAll.TabIndex = 12
		Me.lblSelectAll.Text = "Select all"
		'
		'grpAlign
		'
		Me.grpAlign.Controls.Add(Me.cmdAlign)
		Me.grpAlign.Controls.Add(Me.chkAlignBottom)
		Me.grpAlign.Controls.Add(Me.chkAlignMiddle)
		Me.grpAlign.Controls.Add(Me.chkAlignTop)
		Me.grpAlign.Controls.Add(Me.chkAlignRight)
		Me.grpAlign.Controls.Add(Me.chkAlignCentre)
		Me.grpAlign.Controls.Add(Me.chkAlignLeft)
		Me.grpAlign.Location = New System.Drawing.Point(2, 241)
		Me.grpAlign.Name = "grpAlign"
		Me.grpAlign.Size = New System.Drawing.Size(200, 188)
		Me.grpAlign.TabIndex = 2
		Me.grpAlign.TabStop = False
		Me.grpAlign.Text = "Alignment"
		'
		'cmdAlign
		'
		Me.cmdAlign.Location = New System.Drawing.Point(126, 157)
		Me.cmdAlign.Name = "cmdAlign"
		Me.cmdAlign.Size = New System.Drawing.Size(50, 23)
		Me.cmdAlign.TabIndex = 6
		Me.cmdAlign.Text = "Align"
		Me.cmdAlign.UseVisualStyleBackColor = True
		'
		'chkAlignBottom
		'
		Me.chkAlignBottom.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.chkAlignBottom.Location = New System.Drawing.Point(40, 131)
		Me.chkAlignBottom.Name = "chkAlignBottom"
		Me.chkAlignBottom.Size = New System.Drawing.Size(104, 24)
		Me.chkAlignBottom.TabIndex = 5
		Me.chkAlignBottom.Text = "Align bottoms"
		Me.chkAlignBottom.UseVisualStyleBackColor = True
		'
		'chkAlignMiddle
		'
		Me.chkAlignMiddle.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.chkAlignMiddle.Location = New System.Drawing.Point(40, 110)
		Me.chkAlignMiddle.Name = "chkAlignMiddle"
		Me.chkAlignMiddle.Size = New System.Drawing.Size(104, 24)
		Me.chkAlignMiddle.TabIndex = 4
		Me.chkAlignMiddle.Text = "Align middles"
		Me.chkAlignMiddle.UseVisualStyleBackColor = True
		'
		'chkAlignTop
		'
		Me.chkAlignTop.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.chkAlignTop.Location = New System.Drawing.Point(40, 91)
		Me.chkAlignTop.Name = "chkAlignTop"
		Me.chkAlignTop.Size = New System.Drawing.Size(104, 24)
		Me.chkAlignTop.TabIndex = 3
		Me.chkAlignTop.Text = "Align tops"
		Me.chkAlignTop.UseVisualStyleBackColor = True
		'
		'chkAlignRight
		'
		Me.chkAlignRight.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.chkAlignRight.Location = New System.Drawing.Point(40, 70)
		Me.chkAlignRight.Name = "chkAlignRight"
		Me.chkAlignRight.Size = New System.Drawing.Size(104, 24)
		Me.chkAlignRight.TabIndex = 2
		Me.chkAlignRight.Text = "Align right sides"
		Me.chkAlignRight.UseVisualStyleBackColor = True
		'
		'chkAlignCentre
		'
		Me.chkAlignCentre.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.chkAlignCentre.Location = New System.Drawing.Point(40, 49)
		Me.chkAlignCentre.Name = "chkAlignCentre"
		Me.chkAlignCentre.Size = New System.Drawing.Size(104, 24)
		Me.chkAlignCentre.TabIndex = 1
		Me.chkAlignCentre.Text = "Align centres"
		Me.chkAlignCentre.UseVisualStyleBackColor = True
		'
		'chkAlignLeft
		'
		Me.chkAlignLeft.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.chkAlignLeft.Location = New System.Drawing.Point(40, 28)
		Me.chkAlignLeft.Name = "chkAlignLeft"
		Me.chkAlignLeft.Size = New System.Drawing.Size(104, 24)
		Me.chkAlignLeft.TabIndex = 0
		Me.chkAlignLeft.Text = "Align left sides"
		Me.chkAlignLeft.UseVisualStyleBackColor = True
		'
		'grpDistribute
		'
		Me.grpDistribute.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.grpDistribute.Controls.Add(Me.lblDistribute)
		Me.grpDistribute.Controls.Add(Me.cmdDistribute)
		Me.grpDistribute.Location = New System.Drawing.Point(2, 431)
		Me.grpDistribute.Name = "grpDistribute"
		Me.grpDistribute.Size = New System.Drawing.Size(200, 54)
		Me.grpDistribute.TabIndex = 3
		Me.grpDistribute.TabStop = False
		Me.grpDistribute.Text = "Distribution"
		'
		'cmdDistribute
		'
		Me.cmdDistribute.Location = New System.Drawing.Point(158, 21)
		Me.cmdDistribute.Name = "cmdDistribute"
		Me.cmdDistribute.Size = New System.Drawing.Size(18, 18)
		Me.cmdDistribute.TabIndex = 7
		Me.cmdDistribute.UseVisualStyleBackColor = True
		'
		'lblDistribute
		'
		Me.lblDistribute.AutoSize = True
		Me.lblDistribute.Location = New System.Drawing.Point(25, 24)
		Me.lblDistribute.Name = "lblDistribute"
		Me.lblDistribute.Size = New System.Drawing.Size(95, 13)
		Me.lblDistribute.TabIndex = 8
		Me.lblDistribute.Text = "Distribute vertically"
		'
		'frmElementMenu
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
		Me.ClientSize = New System.Drawing.Size(206, 486)
		Me.Controls.Add(Me.grpDistribute)
		Me.Controls.Add(Me.grpAlign)
		Me.Controls.Add(Me.grpDeselect)
		Me.Controls.Add(Me.grpElements)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.Name = "frmElementMenu"
		Me.ShowInTaskbar = False
		Me.Text = "Menu"
		Me.TopMost = True
		Me.grpElements.ResumeLayout(False)
		Me.grpElements.PerformLayout()
		Me.grpDeselect.ResumeLayout(False)
		Me.grpDeselect.PerformLayout()
		Me.grpAlign.ResumeLayout(False)
		Me.grpDistribute.ResumeLayout(False)
		Me.grpDistribute.PerformLayout()
		Me.ResumeLayout(False)

	End Sub

	Friend WithEvents lblNewText As Label
	Friend WithEvents lblNewBox As Label
	Friend WithEvents grpElements As GroupBox
	Friend WithEvents lblNewHline As Label
	Friend WithEvents lblNewPic As Label
	Friend WithEvents cmdNewText As Button
	Friend WithEvents lblNewRect As Label
	Friend WithEvents lblNewVline As Label
	Friend WithEvents cmdNewRect As Button
	Friend WithEvents cmdNewVline As Button
	Friend WithEvents cmdNewHline As Button
	Friend WithEvents cmdNewPicture As Button
	Friend WithEvents cmdNewBox As Button
	Friend WithEvents grpDeselect As GroupBox
	Friend WithEvents cmdDeselectAll As Button
	Friend WithEvents lblDeselectAll As Label
	Friend WithEvents cmdSelectAll As Button
	Friend WithEvents lblSelectAll As Label
	Friend WithEvents grpAlign As GroupBox
	Friend WithEvents chkAlignBottom As CheckBox
	Friend WithEvents chkAlignMiddle As CheckBox
	Friend WithEvents chkAlignTop As CheckBox
	Friend WithEvents chkAlignRight As CheckBox
	Friend WithEvents chkAlignCentre As CheckBox
	Friend WithEvents chkAlignLeft As CheckBox
	Friend WithEvents cmdAlign As Button
	Friend WithEvents grpDistribute As GroupBox
	Friend WithEvents lblDistribute As Label
	Friend WithEvents cmdDistribute As Button
End Class
