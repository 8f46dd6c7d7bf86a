<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLightboxSorter
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pnlBase = New System.Windows.Forms.Panel()
        Me.progressBar = New System.Windows.Forms.ProgressBar()
        Me.lblThumb = New System.Windows.Forms.Label()
        Me.btnThumbLarge = New System.Windows.Forms.RadioButton()
        Me.btnThumbMedium = New System.Windows.Forms.RadioButton()
        Me.btnThumbSmall = New System.Windows.Forms.RadioButton()
        Me.btnShowFileName = New System.Windows.Forms.RadioButton()
        Me.lblShow = New System.Windows.Forms.Label()
        Me.btnShowClub = New System.Windows.Forms.RadioButton()
        Me.btnShowEntrant = New System.Windows.Forms.RadioButton()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdReset = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.lnkAboutThisPage = New System.Windows.Forms.LinkLabel()
        Me.mnuCopyPaste = New System.Windows.Forms.MenuStrip()
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblClass = New System.Windows.Forms.Label()
        Me.pnlProgress = New System.Windows.Forms.Panel()
        Me.lblProgress = New System.Windows.Forms.Label()
        Me.grpThumb = New System.Windows.Forms.GroupBox()
        Me.grpCaption = New System.Windows.Forms.GroupBox()
        Me.mnuCopyPaste.SuspendLayout()
        Me.pnlProgress.SuspendLayout()
        Me.grpThumb.SuspendLayout()
        Me.grpCaption.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBase
        '
        Me.pnlBase.AllowDrop = True
        Me.pnlBase.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlBase.AutoScroll = True
        Me.pnlBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBase.Location = New System.Drawing.Point(-1, 39)
        Me.pnlBase.Name = "pnlBase"
        Me.pnlBase.Size = New System.Drawing.Size(806, 435)
        Me.pnlBase.TabIndex = 3
        '
        'progressBar
        '
        Me.progressBar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.progressBar.Location = New System.Drawing.Point(112, 3)
        Me.progressBar.Name = "progressBar"
        Me.progressBar.Size = New System.Drawing.Size(173, 16)
        Me.progressBar.Step = 1
        Me.progressBar.TabIndex = 0
        '
        'lblThumb
        '
        Me.lblThumb.AutoSize = True
        Me.lblThumb.Location = New System.Drawing.Point(1, 12)
        Me.lblThumb.Name = "lblThumb"
        Me.lblThumb.Size = New System.Drawing.Size(64, 13)
        Me.lblThumb.TabIndex = 0
        Me.lblThumb.Text = "Thumb size:"
        '
        'btnThumbLarge
        '
        Me.btnThumbLarge.AutoSize = True
        Me.btnThumbLarge.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnThumbLarge.Location = New System.Drawing.Point(180, 10)
        Me.btnThumbLarge.Name = "btnThumbLarge"
        Me.btnThumbLarge.Size = New System.Drawing.Size(52, 17)
        Me.btnThumbLarge.TabIndex = 3
        Me.btnThumbLarge.Text = "Large"
        Me.btnThumbLarge.UseVisualStyleBackColor = True
        '
        'btnThumbMedium
        '
        Me.btnThumbMedium.AutoSize = True
        Me.btnThumbMedium.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnThumbMedium.Location = New System.Drawing.Point(114, 10)
        Me.btnThumbMedium.Name = "btnThumbMedium"
        Me.btnThumbMedium.Size = New System.Drawing.Size(62, 17)
        Me.btnThumbMedium.TabIndex = 2
        Me.btnThumbMedium.Text = "Medium"
        Me.btnThumbMedium.UseVisualStyleBackColor = True
        '
        'btnThumbSmall
        '
        Me.btnThumbSmall.AutoSize = True
        Me.btnThumbSmall.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnThumbSmall.Checked = True
        Me.btnThumbSmall.Location = New System.Drawing.Point(59, 10)
        Me.btnThumbSmall.Name = "btnThumbSmall"
        Me.btnThumbSmall.Size = New System.Drawing.Size(50, 17)
        Me.btnThumbSmall.TabIndex = 1
        Me.btnThumbSmall.TabStop = True
        Me.btnThumbSmall.Text = "Small"
        Me.btnThumbSmall.UseVisualStyleBackColor = True
        '
        'btnShowFileName
        '
        Me.btnShowFileName.AutoSize = True
        Me.btnShowFileName.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnShowFileName.Location = New System.Drawing.Point(183, 10)
        Me.btnShowFileName.Name = "btnShowFileName"
        Me.btnShowFileName.Size = New System.Drawing.Size(70, 17)
        Me.btnShowFileName.TabIndex = 0
        Me.btnShowFileName.Text = "File name"
        Me.btnShowFileName.UseVisualStyleBackColor = True
        '
        'lblShow
        '
        Me.lblShow.AutoSize = True
        Me.lblShow.Location = New System.Drawing.Point(4, 12)
        Me.lblShow.Name = "lblShow"
        Me.lblShow.Size = New System.Drawing.Size(37, 13)
        Me.lblShow.TabIndex = 0
        Me.lblShow.Text = "Show:"
        '
        'btnShowClub
        '
        Me.btnShowClub.AutoSize = True
        Me.btnShowClub.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnShowClub.Location = New System.Drawing.Point(133, 10)
        Me.btnShowClub.Name = "btnShowClub"
        Me.btnShowClub.Size = New System.Drawing.Size(46, 17)
        Me.btnShowClub.TabIndex = 3
        Me.btnShowClub.Text = "Club"
        Me.btnShowClub.UseVisualStyleBackColor = True
        '
        'btnShowEntrant
        '
        Me.btnShowEntrant.AutoSize = True
        Me.btnShowEntrant.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnShowEntrant.Checked = True
        Me.btnShowEntrant.Location = New System.Drawing.Point(40, 10)
        Me.btnShowEntrant.Name = "btnShowPhotographer"
        Me.btnShowEntrant.Size = New System.Drawing.Size(89, 17)
        Me.btnShowEntrant.TabIndex = 2
        Me.btnShowEntrant.TabStop = True
        Me.btnShowEntrant.Text = "Photographer"
        Me.btnShowEntrant.UseVisualStyleBackColor = True
        '
        'cmdApply
        '
        Me.cmdApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdApply.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdApply.Enabled = False
        Me.cmdApply.Location = New System.Drawing.Point(721, 482)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 8
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(12, 482)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdReset
        '
        Me.cmdReset.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdReset.Enabled = False
        Me.cmdReset.Location = New System.Drawing.Point(102, 482)
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.Size = New System.Drawing.Size(75, 23)
        Me.cmdReset.TabIndex = 5
        Me.cmdReset.Text = "Reset"
        Me.cmdReset.UseVisualStyleBackColor = True
        '
        'cmdDelete
        '
        Me.cmdDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDelete.Enabled = False
        Me.cmdDelete.Location = New System.Drawing.Point(583, 482)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(75, 23)
        Me.cmdDelete.TabIndex = 7
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'lnkAboutThisPage
        '
        Me.lnkAboutThisPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkAboutThisPage.AutoSize = True
        Me.lnkAboutThisPage.Location = New System.Drawing.Point(194, 487)
        Me.lnkAboutThisPage.Name = "lnkAboutThisPage"
        Me.lnkAboutThisPage.Size = New System.Drawing.Size(81, 13)
        Me.lnkAboutThisPage.TabIndex = 6
        Me.lnkAboutThisPage.TabStop = True
        Me.lnkAboutThisPage.Text = "About this page"
        '
        'mnuCopyPaste
        '
        Me.mnuCopyPaste.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyToolStripMenuItem})
        Me.mnuCopyPaste.Location = New System.Drawing.Point(0, 0)
        Me.mnuCopyPaste.Name = "mnuCopyPaste"
        Me.mnuCopyPaste.Size = New System.Drawing.Size(708, 24)
        Me.mnuCopyPaste.TabIndex = 13
        Me.mnuCopyPaste.Text = "MenuCopyPaste"
        Me.mnuCopyPaste.Visible = False
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyMenuItem, Me.PasteMenuItem, Me.CutMenuItem})
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(47, 20)
        Me.CopyToolStripMenuItem.Text = "Copy"
        '
        'CopyMenuItem
        '
        Me.CopyMenuItem.Name = "CopyMenuItem"
        Me.CopyMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopyMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.CopyMenuItem.Text = "Copy"
        '
        'PasteMenuItem
        '
        Me.PasteMenuItem.Name = "PasteMenuItem"
        Me.PasteMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.PasteMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.PasteMenuItem.Text = "Paste"
        '
        'CutMenuItem
        '
        Me.CutMenuItem.Name = "CutMenuItem"
        Me.CutMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.CutMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.CutMenuItem.Text = "Cut"
        '
        'ToolTip
        '
        Me.ToolTip.ShowAlways = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Class"
        '
        'lblClass
        '
        Me.lblClass.BackColor = System.Drawing.SystemColors.Window
        Me.lblClass.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblClass.Location = New System.Drawing.Point(52, 13)
        Me.lblClass.Name = "lblClass"
        Me.lblClass.Size = New System.Drawing.Size(221, 20)
        Me.lblClass.TabIndex = 1
        Me.lblClass.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlProgress
        '
        Me.pnlProgress.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.pnlProgress.Controls.Add(Me.lblProgress)
        Me.pnlProgress.Controls.Add(Me.progressBar)
        Me.pnlProgress.Location = New System.Drawing.Point(289, 482)
        Me.pnlProgress.Name = "pnlProgress"
        Me.pnlProgress.Size = New System.Drawing.Size(288, 24)
        Me.pnlProgress.TabIndex = 9
        '
        'lblProgress
        '
        Me.lblProgress.AutoSize = True
        Me.lblProgress.Location = New System.Drawing.Point(8, 5)
        Me.lblProgress.Name = "lblProgress"
        Me.lblProgress.Size = New System.Drawing.Size(98, 13)
        Me.lblProgress.TabIndex = 14
        Me.lblProgress.Text = "loading 999 images"
        '
        'grpThumb
        '
        Me.grpThumb.Controls.Add(Me.lblThumb)
        Me.grpThumb.Controls.Add(Me.btnThumbMedium)
        Me.grpThumb.Controls.Add(Me.btnThumbLarge)
        Me.grpThumb.Controls.Add(Me.btnThumbSmall)
        Me.grpThumb.Location = New System.Drawing.Point(287, 3)
        Me.grpThumb.Name = "grpThumb"
        Me.grpThumb.Size = New System.Drawing.Size(239, 30)
        Me.grpThumb.TabIndex = 14
        Me.grpThumb.TabStop = False
        '
        'grpCaption
        '
        Me.grpCaption.Controls.Add(Me.btnShowFileName)
        Me.grpCaption.Controls.Add(Me.lblShow)
        Me.grpCaption.Controls.Add(Me.btnShowEntrant)
        Me.grpCaption.Controls.Add(Me.btnShowClub)
        Me.grpCaption.Location = New System.Drawing.Point(536, 3)
        Me.grpCaption.Name = "grpCaption"
        Me.grpCaption.Size = New System.Drawing.Size(260, 30)
        Me.grpCaption.TabIndex = 15
        Me.grpCaption.TabStop = False
        '
        'frmLightbox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(804, 515)
        Me.Controls.Add(Me.grpCaption)
        Me.Controls.Add(Me.grpThumb)
        Me.Controls.Add(Me.pnlProgress)
        Me.Controls.Add(Me.pnlBase)
        Me.Controls.Add(Me.lblClass)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lnkAboutThisPage)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdReset)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.mnuCopyPaste)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmLightbox"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmLightbox"
        Me.mnuCopyPaste.ResumeLayout(False)
        Me.mnuCopyPaste.PerformLayout()
        Me.pnlProgress.ResumeLayout(False)
        Me.pnlProgress.PerformLayout()
        Me.grpThumb.ResumeLayout(False)
        Me.grpThumb.PerformLayout()
        Me.grpCaption.ResumeLayout(False)
        Me.grpCaption.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlBase As System.Windows.Forms.Panel
    Friend WithEvents lblThumb As System.Windows.Forms.Label
    Friend WithEvents btnThumbLarge As System.Windows.Forms.RadioButton
    Friend WithEvents btnThumbMedium As System.Windows.Forms.RadioButton
    Friend WithEvents btnThumbSmall As System.Windows.Forms.RadioButton
    Friend WithEvents lblShow As System.Windows.Forms.Label
    Friend WithEvents btnShowClub As System.Windows.Forms.RadioButton
    Friend WithEvents btnShowEntrant As System.Windows.Forms.RadioButton
    Friend WithEvents btnShowFileName As System.Windows.Forms.RadioButton
    Friend WithEvents cmdApply As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdReset As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents lnkAboutThisPage As System.Windows.Forms.LinkLabel
    Friend WithEvents mnuCopyPaste As MenuStrip
    Friend WithEvents CopyToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CopyMenuItem As ToolStripMenuItem
    Friend WithEvents PasteMenuItem As ToolStripMenuItem
    Friend WithEvents CutMenuItem As ToolStripMenuItem
    Friend WithEvents ToolTip As ToolTip
    Friend WithEvents Label1 As Label
    Friend WithEvents lblClass As Label
    Friend WithEvents progressBar As ProgressBar
    Friend WithEvents pnlProgress As Panel
    Friend WithEvents lblProgress As Label
    Friend WithEvents grpThumb As GroupBox
    Friend WithEvents grpCaption As GroupBox
End Class
