<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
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
        Me.chkExtended = New System.Windows.Forms.CheckBox()
        Me.lblImportSpec = New System.Windows.Forms.Label()
        Me.cmdImportSpec = New System.Windows.Forms.Button()
        Me.lblExportFieldNames = New System.Windows.Forms.Label()
        Me.cmdExportFieldNames = New System.Windows.Forms.Button()
        Me.cmdReturn = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'chkExtended
        '
        Me.chkExtended.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkExtended.Location = New System.Drawing.Point(35, 22)
        Me.chkExtended.Name = "chkExtended"
        Me.chkExtended.Size = New System.Drawing.Size(183, 24)
        Me.chkExtended.TabIndex = 0
        Me.chkExtended.Text = "Show all fields"
        Me.chkExtended.UseVisualStyleBackColor = True
        '
        'lblImportSpec
        '
        Me.lblImportSpec.AutoSize = True
        Me.lblImportSpec.Location = New System.Drawing.Point(38, 63)
        Me.lblImportSpec.Name = "lblImportSpec"
        Me.lblImportSpec.Size = New System.Drawing.Size(107, 13)
        Me.lblImportSpec.TabIndex = 1
        Me.lblImportSpec.Text = "Import a specification"
        '
        'cmdImportSpec
        '
        Me.cmdImportSpec.Location = New System.Drawing.Point(199, 58)
        Me.cmdImportSpec.Name = "cmdImportSpec"
        Me.cmdImportSpec.Size = New System.Drawing.Size(23, 23)
        Me.cmdImportSpec.TabIndex = 2
        Me.cmdImportSpec.UseVisualStyleBackColor = True
        '
        'lblExportFieldNames
        '
        Me.lblExportFieldNames.AutoSize = True
        Me.lblExportFieldNames.Location = New System.Drawing.Point(38, 110)
        Me.lblExportFieldNames.Name = "lblExportFieldNames"
        Me.lblExportFieldNames.Size = New System.Drawing.Size(100, 13)
        Me.lblExportFieldNames.TabIndex = 3
        Me.lblExportFieldNames.Text = "Export a list of fields"
        '
        'cmdExportFieldNames
        '
        Me.cmdExportFieldNames.Location = New System.Drawing.Point(199, 105)
        Me.cmdExportFieldNames.Name = "cmdExportFieldNames"
        Me.cmdExportFieldNames.Size = New System.Drawing.Size(23, 23)
        Me.cmdExportFieldNames.TabIndex = 4
        Me.cmdExportFieldNames.UseVisualStyleBackColor = True
        '
        'cmdReturn
        '
        Me.cmdReturn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdReturn.Location = New System.Drawing.Point(171, 148)
        Me.cmdReturn.Name = "cmdReturn"
        Me.cmdReturn.Size = New System.Drawing.Size(75, 23)
        Me.cmdReturn.TabIndex = 5
        Me.cmdReturn.Text = "Return"
        Me.cmdReturn.UseVisualStyleBackColor = True
        '
        'frmAdvanced
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(258, 183)
        Me.Controls.Add(Me.cmdReturn)
        Me.Controls.Add(Me.cmdExportFieldNames)
        Me.Controls.Add(Me.lblExportFieldNames)
        Me.Controls.Add(Me.cmdImportSpec)
        Me.Controls.Add(Me.lblImportSpec)
        Me.Controls.Add(Me.chkExtended)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmAdvanced"
        Me.Text = "frmAdvanced"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents chkExtended As System.Windows.Forms.CheckBox
    Friend WithEvents lblImportSpec As System.Windows.Forms.Label
    Friend WithEvents cmdImportSpec As System.Windows.Forms.Button
    Friend WithEvents lblExportFieldNames As System.Windows.Forms.Label
    Friend WithEvents cmdExportFieldNames As System.Windows.Forms.Button
    Friend WithEvents cmdReturn As System.Windows.Forms.Button
End Class
