' Lets the user create or edit a competition award. A caller that sets award before showing the
' form edits that object; otherwise Apply looks the typed name up in allAwardsList and either
' offers to update the match or builds a new award. A new award goes through addCheckAward only if
' addNewAwardToMaster was set first. Apply copies the fields only after all four boxes pass
' validation, then closes with DialogResult OK; Cancel closes without changing anything.
Option Compare Text
Option Explicit On

Public Class frmDefineAward

    Dim _award As clsAward = Nothing
    Dim _addNewAwardToMaster As Boolean = False

    Public Property award() As clsAward
        Get
            Return _award
        End Get
        Set(ByVal value As clsAward)
            _award = value
        End Set
    End Property

    WriteOnly Property addNewAwardToMaster() As Boolean
        Set(ByVal value As Boolean)
            _addNewAwardToMaster = value
        End Set
    End Property

    Private Sub frmDefineAward_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' With no award supplied, the controls keep their designer defaults.
        If _award IsNot Nothing Then
            With _award
                txtName.Text = .Name
                ' 0 means unset, as a blank box is stored, so it shows blank and passes Apply's check.
                txtReportSequence.Text = IIf(.ReportSeq = 0, "", .ReportSeq)
                txtScoreValue.Text = .scoreValue
                txtMaxAvailable.Text = .MaxAwards
                btnAwdAgeLimitFalse.Checked = .NotUnderAgeLimit
                btnAwdAgeLimitTrue.Checked = .UnderAgeLimit
                btnAwdQualifiedFalse.Checked = .NotQualified
                btnAwdQualifiedTrue.Checked = .Qualified
                btnMembersFalse.Checked = .NonMember
                btnMembersTrue.Checked = .Member
                chkIsCommended.Checked = .isCommended
            End With
        End If

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        Me.Close()

    End Sub

    Private Sub cmdApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdApply.Click

        ' OrElse stops at the first check that returns True, so at most one problem is reported;
        ' the form stays open and the award is untouched.
        If isInvalid(txtName.Text, "The award name", True, False, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, False, False) _
            OrElse isInvalid(txtReportSequence.Text, "The report sequence", True, False, False, 1, 100, Nothing, Nothing, False, False, False, False, True, True) _
            OrElse isInvalid(txtScoreValue.Text, "The score value", True, True, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, True, False) _
            OrElse isInvalid(txtMaxAvailable.Text, "The maximum available", True, True, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, True, False) Then

            'do nothing

        Else

            If _award Is Nothing Then

                ' Option Compare Text makes this name match case-insensitive, so "Best Print"
                ' finds "BEST PRINT".
                Dim existingAward = allAwardsList.Find(Function(a) a.Name = txtName.Text)

                If existingAward IsNot Nothing Then

                    If MsgBox("The award """ & txtName.Text & """ already exists - update it?", MsgBoxStyle.OkCancel, appTitle) = MsgBoxResult.Cancel Then
                        ' Leaves _award as Nothing and the form open, so the user can rename and
                        ' apply again.
                        Exit Sub
                    Else
                        _award = existingAward
                    End If

                Else

                    _award = New clsAward(Nothing)

                    ' Without the flag, the new award is reachable only through the award property
                    ' after the dialog closes.
                    If _addNewAwardToMaster Then
                        addCheckAward(_award, allAwardsList)
                    End If

                End If
            End If

            With _award

                ' A blank maximum box is stored as 99.
                Dim MaxAvailable As Integer = 99

                If txtMaxAvailable.Text.Trim <> "" Then
                    MaxAvailable = parseInt(txtMaxAvailable.Text)
                End If

                ' Shifts the remaining count by the change in the maximum, and must run before
                ' MaxAwards is overwritten below. Example: Available 2, old max 5, new max 3 gives
                ' 2 + (3 - 5) = 0; new max 1 gives -2, clamped to 0. A negative Available or an
                ' old max of 0 skips the adjustment.
                If (.Available > -1) AndAlso (.MaxAwards > 0) Then
                    .Available += (MaxAvailable - .MaxAwards)
                    If .Available < 0 Then
                        .Available = 0
                    End If
                End If

                .Name = txtName.Text
                .ReportSeq = parseInt(txtReportSequence.Text)
                .scoreValue = parseInt(txtScoreValue.Text)

                .MaxAwards = MaxAvailable

                .NotUnderAgeLimit = btnAwdAgeLimitFalse.Checked
                .UnderAgeLimit = btnAwdAgeLimitTrue.Checked
                .NotQualified = btnAwdQualifiedFalse.Checked
                .Qualified = btnAwdQualifiedTrue.Checked
                .NonMember = btnMembersFalse.Checked
                .Member = btnMembersTrue.Checked
                .Commended = chkIsCommended.Checked

            End With
            ' OK tells the caller the award was written; closing any other way keeps the form's
            ' default result.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()

        End If

    End Sub

    Private Sub lnkAboutThisPage_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAboutThisPage.LinkClicked
        showAbout("")
    End Sub

End Class
