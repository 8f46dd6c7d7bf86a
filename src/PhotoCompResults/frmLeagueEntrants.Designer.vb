<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLeagueEntrants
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
        Me.lblEntrants = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.lsvEntrants = New System.Windows.Forms.ListView()
        Me.Surname = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.FirstName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Status = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cmdFinish = New System.Windows.Forms.Button()
        Me.lnkAboutThisPage = New System.Windows.Forms.LinkLabel()
        Me.lblEntrant1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblEntrants
        '
        Me.lblEntrants.AutoSize = True
        Me.lblEntrants.Location = New System.Drawing.Point(12, 9)
        Me.lblEntrants.Name = "lblEntrants"
        Me.lblEntrants.Size = New System.Drawing.Size(276, 13)
        Me.lblEntrants.TabIndex = 0
        Me.lblEntrants.Text = "Check that no entrant appears twice with different names"
        '
        'lsvEntrants
        '
        Me.lsvEntrants.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lsvEntrants.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Surname, Me.FirstName, Me.Status})
        Me.lsvEntrants.FullRowSelect = True
        Me.lsvEntrants.GridLines = True
        Me.lsvEntrants.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lsvEntrants.HideSelection = False
        Me.lsvEntrants.Location = New System.Drawing.Point(12, 47)
        Me.lsvEntrants.MultiSelect = False
        Me.lsvEntrants.Name = "lsvEntrants"
        Me.lsvEntrants.Size = New System.Drawing.Size(484, 96)
        Me.lsvEntrants.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lsvEntrants.TabIndex = 1
        Me.lsvEntrants.UseCompatibleStateImageBehavior = False
        Me.lsvEntrants.View = System.Windows.Forms.View.Details
        '
        'Surname
        '
        Me.Surname.Text = "Last name"
        Me.Surname.Width = 200
        '
        'FirstName
        '
        Me.FirstName.Text = "First name"
        Me.FirstName.Width = 200
        '
        'Status
        '
        Me.Status.Text = "Entries"
        Me.Status.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Status.Width = 80
        '
        'cmdFinish
        '
        Me.cmdFinish.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdFinish.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdFinish.Location = New System.Drawing.Point(421, 151)
        Me.cmdFinish.Name = "cmdFinish"
        Me.cmdFinish.Size = New System.Drawing.Size(75, 23)
        Me.cmdFinish.TabIndex = 10
        Me.cmdFinish.Text = "Finish"
        Me.cmdFinish.UseVisualStyleBackColor = True
        '
        'lnkAboutThisPage
        '
        Me.lnkAboutThisPage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkAboutThisPage.AutoSize = True
        Me.lnkAboutThisPage.Location = New System.Drawing.Point(9, 156)
        Me.lnkAboutThisPage.Name = "lnkAboutThisPage"
        Me.lnkAboutThisPage.Size = New System.Drawing.Size(81, 13)
        Me.lnkAboutThisPage.TabIndex = 9
        Me.lnkAboutThisPage.TabStop = True
        Me.lnkAboutThisPage.Text = "About this page"
        '
        'lblEntrant1
        '
        Me.lblEntrant1.AutoSize = True
        Me.lblEntrant1.Location = New System.Drawing.Point(25, 28)
        Me.lblEntrant1.Name = "lblEntrant1"
        Me.lblEntrant1.Size = New System.Drawing.Size(262, 13)
        Me.lblEntrant1.TabIndex = 11
        Me.lblEntrant1.Text = "Double-click on a entrant's entry to amend their details"
        '
        'frmLeagueEntrants
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(510, 182)
        Me.Controls.Add(Me.lblEntrant1)
        Me.Controls.Add(Me.cmdFinish)
        Me.Controls.Add(Me.lnkAboutThisPage)
        Me.Controls.Add(Me.lsvEntrants)
        Me.Controls.Add(Me.lblEntrants)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MinimumSize = New System.Drawing.Size(510, 182)
        Me.Name = "frmLeagueEntrants"
        Me.Text = "frmLeagueValidate"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblEntrants As Label
    Friend WithEvents ToolTip As ToolTip
    Friend WithEvents lsvEntrants As ListView
    Friend WithEvents Surname As ColumnHeader
    Friend WithEvents FirstName As ColumnHeader
    Friend WithEvents Status As ColumnHeader
    Friend WithEvents cmdFinish As Button
    Friend WithEvents lnkAboutThisPage As LinkLabel
    Friend WithEvents lblEntrant1 As Label
End Class
