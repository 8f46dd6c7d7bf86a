<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTortaZo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTortaZo))
        Me.tcPages = New System.Windows.Forms.TabControl()
        Me.tpBase = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.picResults = New System.Windows.Forms.PictureBox()
        Me.lblResults = New System.Windows.Forms.Label()
        Me.picPresenter = New System.Windows.Forms.PictureBox()
        Me.lblPresenter = New System.Windows.Forms.Label()
        Me.picEntries = New System.Windows.Forms.PictureBox()
        Me.lblEntries = New System.Windows.Forms.Label()
        Me.picCreator = New System.Windows.Forms.PictureBox()
        Me.lblCreator = New System.Windows.Forms.Label()
        Me.tpExtras = New System.Windows.Forms.TabPage()
        Me.Folders = New System.Windows.Forms.TabPage()
        Me.tcPages.SuspendLayout()
        Me.tpBase.SuspendLayout()
        CType(Me.picResults, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPresenter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEntries, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCreator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tcPages
        '
        Me.tcPages.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tcPages.Controls.Add(Me.tpBase)
        Me.tcPages.Controls.Add(Me.tpExtras)
        Me.tcPages.Controls.Add(Me.Folders)
        Me.tcPages.Location = New System.Drawing.Point(0, 0)
        Me.tcPages.Name = "tcPages"
        Me.tcPages.SelectedIndex = 0
        Me.tcPages.Size = New System.Drawing.Size(653, 275)
        Me.tcPages.TabIndex = 0
        '
        'tpBase
        '
        Me.tpBase.Controls.Add(Me.Label1)
        Me.tpBase.Controls.Add(Me.picResults)
        Me.tpBase.Controls.Add(Me.lblResults)
        Me.tpBase.Controls.Add(Me.picPresenter)
        Me.tpBase.Controls.Add(Me.lblPresenter)
        Me.tpBase.Controls.Add(Me.picEntries)
        Me.tpBase.Controls.Add(Me.lblEntries)
        Me.tpBase.Controls.Add(Me.picCreator)
        Me.tpBase.Controls.Add(Me.lblCreator)
        Me.tpBase.Location = New System.Drawing.Point(4, 22)
        Me.tpBase.Name = "tpBase"
        Me.tpBase.Padding = New System.Windows.Forms.Padding(3)
        Me.tpBase.Size = New System.Drawing.Size(645, 249)
        Me.tpBase.TabIndex = 0
        Me.tpBase.Text = "Competition"
        Me.tpBase.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(265, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(372, 42)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Select any fields and export then to Excel or csv"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picResults
        '
        Me.picResults.Image = CType(resources.GetObject("picResults.Image"), System.Drawing.Image)
        Me.picResults.Location = New System.Drawing.Point(200, 193)
        Me.picResults.Name = "picResults"
        Me.picResults.Size = New System.Drawing.Size(48, 48)
        Me.picResults.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picResults.TabIndex = 7
        Me.picResults.TabStop = False
        '
        'lblResults
        '
        Me.lblResults.AutoSize = True
        Me.lblResults.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResults.Location = New System.Drawing.Point(17, 206)
        Me.lblResults.Name = "lblResults"
        Me.lblResults.Size = New System.Drawing.Size(147, 20)
        Me.lblResults.TabIndex = 3
        Me.lblResults.Text = "PhotoCompResults"
        '
        'picPresenter
        '
        Me.picPresenter.Image = CType(resources.GetObject("picPresenter.Image"), System.Drawing.Image)
        Me.picPresenter.Location = New System.Drawing.Point(200, 128)
        Me.picPresenter.Name = "picPresenter"
        Me.picPresenter.Size = New System.Drawing.Size(48, 48)
        Me.picPresenter.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPresenter.TabIndex = 5
        Me.picPresenter.TabStop = False
        '
        'lblPresenter
        '
        Me.lblPresenter.AutoSize = True
        Me.lblPresenter.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPresenter.Location = New System.Drawing.Point(17, 141)
        Me.lblPresenter.Name = "lblPresenter"
        Me.lblPresenter.Size = New System.Drawing.Size(162, 20)
        Me.lblPresenter.TabIndex = 2
        Me.lblPresenter.Text = "PhotoCompPresenter"
        '
        'picEntries
        '
        Me.picEntries.Image = CType(resources.GetObject("picEntries.Image"), System.Drawing.Image)
        Me.picEntries.Location = New System.Drawing.Point(200, 69)
        Me.picEntries.Name = "picEntries"
        Me.picEntries.Size = New System.Drawing.Size(48, 48)
        Me.picEntries.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picEntries.TabIndex = 3
        Me.picEntries.TabStop = False
        '
        'lblEntries
        '
        Me.lblEntries.AutoSize = True
        Me.lblEntries.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEntries.Location = New System.Drawing.Point(17, 82)
        Me.lblEntries.Name = "lblEntries"
        Me.lblEntries.Size = New System.Drawing.Size(143, 20)
        Me.lblEntries.TabIndex = 1
        Me.lblEntries.Text = "PhotoCompEntries"
        '
        'picCreator
        '
        Me.picCreator.Image = CType(resources.GetObject("picCreator.Image"), System.Drawing.Image)
        Me.picCreator.Location = New System.Drawing.Point(200, 7)
        Me.picCreator.Name = "picCreator"
        Me.picCreator.Size = New System.Drawing.Size(48, 48)
        Me.picCreator.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCreator.TabIndex = 1
        Me.picCreator.TabStop = False
        '
        'lblCreator
        '
        Me.lblCreator.AutoSize = True
        Me.lblCreator.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreator.Location = New System.Drawing.Point(17, 21)
        Me.lblCreator.Name = "lblCreator"
        Me.lblCreator.Size = New System.Drawing.Size(146, 20)
        Me.lblCreator.TabIndex = 0
        Me.lblCreator.Text = "PhotoCompCreator"
        '
        'tpExtras
        '
        Me.tpExtras.Location = New System.Drawing.Point(4, 22)
        Me.tpExtras.Name = "tpExtras"
        Me.tpExtras.Padding = New System.Windows.Forms.Padding(3)
        Me.tpExtras.Size = New System.Drawing.Size(645, 249)
        Me.tpExtras.TabIndex = 1
        Me.tpExtras.Text = "Extras"
        Me.tpExtras.UseVisualStyleBackColor = True
        '
        'Folders
        '
        Me.Folders.Location = New System.Drawing.Point(4, 22)
        Me.Folders.Name = "Folders"
        Me.Folders.Padding = New System.Windows.Forms.Padding(3)
        Me.Folders.Size = New System.Drawing.Size(645, 249)
        Me.Folders.TabIndex = 2
        Me.Folders.Text = "Folders"
        Me.Folders.UseVisualStyleBackColor = True
        '
        'frmTortaZo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(653, 276)
        Me.Controls.Add(Me.tcPages)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTortaZo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PhotoCompSoftware"
        Me.tcPages.ResumeLayout(False)
        Me.tpBase.ResumeLayout(False)
        Me.tpBase.PerformLayout()
        CType(Me.picResults, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPresenter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEntries, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCreator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tcPages As System.Windows.Forms.TabControl
    Friend WithEvents tpBase As System.Windows.Forms.TabPage
    Friend WithEvents tpExtras As System.Windows.Forms.TabPage
    Friend WithEvents Folders As System.Windows.Forms.TabPage
    Friend WithEvents picResults As System.Windows.Forms.PictureBox
    Friend WithEvents lblResults As System.Windows.Forms.Label
    Friend WithEvents picPresenter As System.Windows.Forms.PictureBox
    Friend WithEvents lblPresenter As System.Windows.Forms.Label
    Friend WithEvents picEntries As System.Windows.Forms.PictureBox
    Friend WithEvents lblEntries As System.Windows.Forms.Label
    Friend WithEvents picCreator As System.Windows.Forms.PictureBox
    Friend WithEvents lblCreator As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
