<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateDates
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.calComp = New System.Windows.Forms.DateTimePicker()
        Me.calClose = New System.Windows.Forms.DateTimePicker()
        Me.calOpen = New System.Windows.Forms.DateTimePicker()
        Me.lblCompName = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(27, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Date entries open"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(27, 93)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(135, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Date and time entries close"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(27, 141)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Judging day"
        '
        'cmdNext
        '
        Me.cmdNext.Location = New System.Drawing.Point(318, 185)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(75, 23)
        Me.cmdNext.TabIndex = 3
        Me.cmdNext.Text = "Next"
        Me.cmdNext.UseVisualStyleBackColor = True
        '
        'calComp
        '
        Me.calComp.CustomFormat = "ddd d MMMM yyyyy"
        Me.calComp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.calComp.Location = New System.Drawing.Point(193, 135)
        Me.calComp.Name = "calComp"
        Me.calComp.Size = New System.Drawing.Size(200, 20)
        Me.calComp.TabIndex = 4
        '
        'calClose
        '
        Me.calClose.CustomFormat = "ddd d MMMM yyyy  H:mm"
        Me.calClose.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.calClose.Location = New System.Drawing.Point(193, 86)
        Me.calClose.Name = "calClose"
        Me.calClose.ShowUpDown = True
        Me.calClose.Size = New System.Drawing.Size(200, 20)
        Me.calClose.TabIndex = 6
        '
        'calOpen
        '
        Me.calOpen.CustomFormat = "ddd d MMMM yyyyy"
        Me.calOpen.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.calOpen.Location = New System.Drawing.Point(193, 42)
        Me.calOpen.Name = "calOpen"
        Me.calOpen.Size = New System.Drawing.Size(200, 20)
        Me.calOpen.TabIndex = 7
        '
        'lblCompName
        '
        Me.lblCompName.AutoSize = True
        Me.lblCompName.Location = New System.Drawing.Point(30, 13)
        Me.lblCompName.Name = "lblCompName"
        Me.lblCompName.Size = New System.Drawing.Size(62, 13)
        Me.lblCompName.TabIndex = 8
        Me.lblCompName.Text = "Competition"
        '
        'frmUpdateDates
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(439, 232)
        Me.Controls.Add(Me.lblCompName)
        Me.Controls.Add(Me.calOpen)
        Me.Controls.Add(Me.calClose)
        Me.Controls.Add(Me.calComp)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmUpdateDates"
        Me.Text = "frmUpdateDates"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents calComp As System.Windows.Forms.DateTimePicker
    Friend WithEvents calClose As System.Windows.Forms.DateTimePicker
    Friend WithEvents calOpen As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblCompName As System.Windows.Forms.Label
End Class
