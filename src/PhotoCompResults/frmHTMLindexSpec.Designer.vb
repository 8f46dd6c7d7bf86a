<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHTMLindexSpec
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
        Me.chkEntryID = New System.Windows.Forms.CheckBox()
        Me.chkName = New System.Windows.Forms.CheckBox()
        Me.chkHonours = New System.Windows.Forms.CheckBox()
        Me.chkCountry = New System.Windows.Forms.CheckBox()
        Me.chkTitle = New System.Windows.Forms.CheckBox()
        Me.chkScore = New System.Windows.Forms.CheckBox()
        Me.chkThumb = New System.Windows.Forms.CheckBox()
        Me.lblThumbSize = New System.Windows.Forms.Label()
        Me.txtThumbsize = New System.Windows.Forms.TextBox()
        Me.pnlThumbnail = New System.Windows.Forms.Panel()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.lblSelect = New System.Windows.Forms.Label()
        Me.chkAward = New System.Windows.Forms.CheckBox()
        Me.chkGroup = New System.Windows.Forms.CheckBox()
        Me.pnlThumbnail.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkEntryID
        '
        Me.chkEntryID.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkEntryID.Location = New System.Drawing.Point(44, 37)
        Me.chkEntryID.Name = "chkEntryID"
        Me.chkEntryID.Size = New System.Drawing.Size(157, 24)
        Me.chkEntryID.TabIndex = 1
        Me.chkEntryID.Text = "Entry ID"
        Me.chkEntryID.UseVisualStyleBackColor = True
        '
        'chkName
        '
        Me.chkName.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkName.Location = New System.Drawing.Point(44, 67)
        Me.chkName.Name = "chkName"
        Me.chkName.Size = New System.Drawing.Size(157, 24)
        Me.chkName.TabIndex = 2
        Me.chkName.Text = "Entrant name"
        Me.chkName.UseVisualStyleBackColor = True
        '
        'chkHonours
        '
        Me.chkHonours.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkHonours.Location = New System.Drawing.Point(44, 97)
        Me.chkHonours.Name = "chkHonours"
        Me.chkHonours.Size = New System.Drawing.Size(157, 24)
        Me.chkHonours.TabIndex = 3
        Me.chkHonours.Text = "Entrant honours"
        Me.chkHonours.UseVisualStyleBackColor = True
        '
        'chkCountry
        '
        Me.chkCountry.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkCountry.Location = New System.Drawing.Point(44, 127)
        Me.chkCountry.Name = "chkCountry"
        Me.chkCountry.Size = New System.Drawing.Size(157, 24)
        Me.chkCountry.TabIndex = 4
        Me.chkCountry.Text = "Entrant country"
        Me.chkCountry.UseVisualStyleBackColor = True
        '
        'chkTitle
        '
        Me.chkTitle.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTitle.Location = New System.Drawing.Point(44, 157)
        Me.chkTitle.Name = "chkTitle"
        Me.chkTitle.Size = New System.Drawing.Size(157, 24)
        Me.chkTitle.TabIndex = 5
        Me.chkTitle.Text = "Image title"
        Me.chkTitle.UseVisualStyleBackColor = True
        '
        'chkScore
        '
        Me.chkScore.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkScore.Location = New System.Drawing.Point(44, 187)
        Me.chkScore.Name = "chkScore"
        Me.chkScore.Size = New System.Drawing.Size(157, 24)
        Me.chkScore.TabIndex = 6
        Me.chkScore.Text = "Score"
        Me.chkScore.UseVisualStyleBackColor = True
        '
        'chkThumb
        '
        Me.chkThumb.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkThumb.Location = New System.Drawing.Point(44, 3)
        Me.chkThumb.Name = "chkThumb"
        Me.chkThumb.Size = New System.Drawing.Size(157, 24)
        Me.chkThumb.TabIndex = 0
        Me.chkThumb.Text = "Thumbnail image"
        Me.chkThumb.UseVisualStyleBackColor = True
        '
        'lblThumbSize
        '
        Me.lblThumbSize.AutoSize = True
        Me.lblThumbSize.Location = New System.Drawing.Point(51, 30)
        Me.lblThumbSize.Name = "lblThumbSize"
        Me.lblThumbSize.Size = New System.Drawing.Size(136, 13)
        Me.lblThumbSize.TabIndex = 1
        Me.lblThumbSize.Text = "Thumbnail size                px"
        '
        'txtThumbsize
        '
        Me.txtThumbsize.Location = New System.Drawing.Point(133, 27)
        Me.txtThumbsize.Name = "txtThumbsize"
        Me.txtThumbsize.Size = New System.Drawing.Size(34, 20)
        Me.txtThumbsize.TabIndex = 2
        Me.txtThumbsize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pnlThumbnail
        '
        Me.pnlThumbnail.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlThumbnail.Controls.Add(Me.txtThumbsize)
        Me.pnlThumbnail.Controls.Add(Me.lblThumbSize)
        Me.pnlThumbnail.Controls.Add(Me.chkThumb)
        Me.pnlThumbnail.Location = New System.Drawing.Point(0, 274)
        Me.pnlThumbnail.Name = "pnlThumbnail"
        Me.pnlThumbnail.Size = New System.Drawing.Size(251, 52)
        Me.pnlThumbnail.TabIndex = 8
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(13, 338)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 9
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdApply
        '
        Me.cmdApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdApply.Location = New System.Drawing.Point(163, 338)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 10
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'lblSelect
        '
        Me.lblSelect.AutoSize = True
        Me.lblSelect.Location = New System.Drawing.Point(13, 12)
        Me.lblSelect.Name = "lblSelect"
        Me.lblSelect.Size = New System.Drawing.Size(188, 13)
        Me.lblSelect.TabIndex = 0
        Me.lblSelect.Text = "Select the elements for the index page"
        '
        'chkAward
        '
        Me.chkAward.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAward.Location = New System.Drawing.Point(44, 218)
        Me.chkAward.Name = "chkAward"
        Me.chkAward.Size = New System.Drawing.Size(157, 24)
        Me.chkAward.TabIndex = 7
        Me.chkAward.Text = "Award"
        Me.chkAward.UseVisualStyleBackColor = True
        '
        'chkGroup
        '
        Me.chkGroup.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkGroup.Location = New System.Drawing.Point(44, 248)
        Me.chkGroup.Name = "chkGroup"
        Me.chkGroup.Size = New System.Drawing.Size(157, 24)
        Me.chkGroup.TabIndex = 11
        Me.chkGroup.Text = "Group"
        Me.chkGroup.UseVisualStyleBackColor = True
        '
        'frmHTMLindexSpec
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(250, 373)
        Me.Controls.Add(Me.chkGroup)
        Me.Controls.Add(Me.chkAward)
        Me.Controls.Add(Me.lblSelect)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.pnlThumbnail)
        Me.Controls.Add(Me.chkScore)
        Me.Controls.Add(Me.chkTitle)
        Me.Controls.Add(Me.chkCountry)
        Me.Controls.Add(Me.chkHonours)
        Me.Controls.Add(Me.chkName)
        Me.Controls.Add(Me.chkEntryID)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmHTMLindexSpec"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmHTMLIndexspec"
        Me.pnlThumbnail.ResumeLayout(False)
        Me.pnlThumbnail.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents chkEntryID As System.Windows.Forms.CheckBox
    Friend WithEvents chkName As System.Windows.Forms.CheckBox
    Friend WithEvents chkHonours As System.Windows.Forms.CheckBox
    Friend WithEvents chkCountry As System.Windows.Forms.CheckBox
    Friend WithEvents chkTitle As System.Windows.Forms.CheckBox
    Friend WithEvents chkScore As System.Windows.Forms.CheckBox
    Friend WithEvents chkThumb As System.Windows.Forms.CheckBox
    Friend WithEvents lblThumbSize As System.Windows.Forms.Label
    Friend WithEvents txtThumbsize As System.Windows.Forms.TextBox
    Friend WithEvents pnlThumbnail As System.Windows.Forms.Panel
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdApply As System.Windows.Forms.Button
    Friend WithEvents lblSelect As System.Windows.Forms.Label
    Friend WithEvents chkAward As System.Windows.Forms.CheckBox
    Friend WithEvents chkGroup As System.Windows.Forms.CheckBox
End Class
