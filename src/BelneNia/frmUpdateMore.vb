''' <summary>
''' Lets the user edit the current competition's school and group flags and, when interclub mode is
''' set, its interclub entry limits. isInterclub must be set before the form loads, because both
''' Load and Shown read it. Load fills the controls from currComp, Shown hides the interclub group
''' when the mode is off, and Apply writes the controls back.
''' </summary>
Public Class frmUpdateMore

    Private _isInterclub As Boolean

    ''' <summary>
    ''' Takes a String but stores it in a Boolean field, so the value is converted on assignment.
    ''' </summary>
    Public WriteOnly Property isInterclub As String
        Set(value As String)
            _isInterclub = value
        End Set
    End Property

    Private Sub frmUpdateMore_Load(sender As Object, e As EventArgs) Handles Me.Load
        btnSchools.Checked = currComp.IsSchool
        btnGroups.Checked = currComp.IsGroup

        If _isInterclub Then
            With currComp
                txtTotalEntries.Text = .InterclubEntries
                txtMinPgrs.Text = .InterclubMinPgrs
                txtMaxPgrs.Text = .InterclubMaxPgrs
                chkSetSequence.Checked = .InterclubCanSetSeq
            End With
        End If

    End Sub

    Private Sub frmUpdateMore_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If Not _isInterclub Then
            grpInterclub.Visible = False
            ' Shortens the form by exactly the hidden group's height and keeps its width.
            resizeToForm(Me.Width, Me.Height - grpInterclub.Height, False)
        End If

    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click
        ' These flags are saved before validation, so they stay changed even if the interclub
        ' checks below fail.
        currComp.IsSchool = btnSchools.Checked
        currComp.IsGroup = btnGroups.Checked

        If _isInterclub Then
            ' All three checks run before hasError is read.
            isInvalid(txtTotalEntries.Text, "Total entries", True, False, False, 1, 999, Nothing, Nothing, False, False, False, False, True, True)
            isInvalid(txtMinPgrs.Text, "Minimum photographers", True, False, False, 1, 999, Nothing, Nothing, False, False, False, False, False, False)
            isInvalid(txtMaxPgrs.Text, "Maximum photographers", True, False, False, 1, 999, Nothing, Nothing, False, False, False, False, False, False)
            If hasError Then Exit Sub

            With currComp
                ' The numbers are written only after every check has passed.
                .InterclubEntries = parseInt(txtTotalEntries.Text)
                .InterclubMinPgrs = parseInt(txtMinPgrs.Text)
                .InterclubMaxPgrs = parseInt(txtMaxPgrs.Text)
                .InterclubCanSetSeq = chkSetSequence.Checked
            End With

        End If

        Me.Close()
    End Sub

    Private Sub lnkAboutThisPage_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAboutThisPage.LinkClicked
        showAbout("")
    End Sub
End Class
