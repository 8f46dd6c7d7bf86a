<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmSelectSpecificEntry
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lsvEntries = New System.Windows.Forms.ListView()
        Me.colSeq = New System.Windows.Forms.ColumnHeader()
        Me.colID = New System.Windows.Forms.ColumnHeader()
        Me.colScore = New System.Windows.Forms.ColumnHeader()
        Me.colTitleDesc = New System.Windows.Forms.ColumnHeader()
        Me.colEntrant = New System.Windows.Forms.ColumnHeader()
        Me.SuspendLayout()
        '
        'lsvEntries
        '
        Me.lsvEntries.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lsvEntries.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colSeq, Me.colID, Me.colScore, Me.colTitleDesc, Me.colEntrant})
        Me.lsvEntries.FullRowSelect = True
        Me.lsvEntries.GridLines = True
        Me.lsvEntries.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lsvEntries.Location = New System.Drawing.Point(0, 0)
        Me.lsvEntries.MultiSelect = False
        Me.lsvEntries.Name = "lsvEntries"
        Me.lsvEntries.Size = New System.Drawing.Size(694, 28)
        Me.lsvEntries.TabIndex = 0
        Me.lsvEntries.UseCompatibleStateImageBehavior = False
        Me.lsvEntries.View = System.Windows.Forms.View.Details
        '
        'colSeq
        '
        Me.colSeq.Text = ""
        Me.colSeq.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colSeq.Width = 39
        '
        'colID
        '
        Me.colID.DisplayIndex = 4
        Me.colID.Text = "ID"
        Me.colID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colID.Width = 50
        '
        'colScore
        '
        Me.colScore.DisplayIndex = 1
        Me.colScore.Text = "Score"
        Me.colScore.Width = 50
        '
        'colTitleDesc
        '
        Me.colTitleDesc.DisplayIndex = 2
        Me.colTitleDesc.Text = "Title or Description"
        Me.colTitleDesc.Width = 300
        '
        'colEntrant
        '
        Me.colEntrant.DisplayIndex = 3
        Me.colEntrant.Text = "Entrant"
        Me.colEntrant.Width = 250
        '
        'frmSelectSpecificEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(694, 28)
        Me.Controls.Add(Me.lsvEntries)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.MinimumSize = New System.Drawing.Size(710, 62)
        Me.Name = "frmSelectSpecificEntry"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmSelectSpecificEntry"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lsvEntries As ListView
    Friend WithEvents colScore As ColumnHeader
    Friend WithEvents colEntrant As ColumnHeader
    Friend WithEvents colTitleDesc As ColumnHeader
    Friend WithEvents colSeq As ColumnHeader
    Friend WithEvents colID As ColumnHeader
End Class
