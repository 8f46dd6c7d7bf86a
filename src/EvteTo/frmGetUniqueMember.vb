' Lets the user turn a typed name into one member record: the caller sets firstName, lastName and
' candidates before showing the form, and reads member after an OK result. When the form is shown,
' the names fill the text boxes and the candidates fill the list, and clicking a list entry
' returns that candidate. Apply with edited names searches membersList again by last name;
' otherwise it falls back to getMember. Option Compare Text makes every name comparison here
' case-insensitive.
Option Compare Text

Public Class frmGetUniqueMember

    Public Property firstName As String
    Public Property lastName As String
    Public WriteOnly Property candidates As List(Of clsEntrant)
        Set(value As List(Of clsEntrant))
            _candidates = value
        End Set
    End Property
    Public ReadOnly Property member As clsEntrant
        Get
            Return _member
        End Get
    End Property

    Private _candidates As List(Of clsEntrant)
    Private _member As clsEntrant

    Private Sub frmGetUniqueMember_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        Text = appTitle & " - Add a member"
        txtFirstName.Text = _firstName
        txtLastName.Text = _lastName
        setList()

    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click

        DialogResult = DialogResult.Cancel
        Close()

    End Sub

    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click

        _member = Nothing
        ' Only edited names trigger a new search; unchanged names go straight to getMember.
        If txtFirstName.Text <> _firstName Or txtLastName.Text <> _lastName Then
            If isInvalid(txtLastName.Text, "The last name", True, False, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, False, False) Then Exit Sub

            ' try again: candidates may be emptied and just one may be left
            _candidates = membersList.FindAll(Function(m) m.LastName = txtLastName.Text.Trim())
            ' Two or more matches, or a single match with the typed first name, are shown for the
            ' user to pick and the dialog stays open. No match, or one match with another first
            ' name, falls through to getMember.
            If _candidates.Count > 0 AndAlso (Not _candidates.Count = 1 Or _candidates(0).FirstName = txtFirstName.Text.Trim()) Then
                setList()
                Exit Sub
            End If

        End If

        If _member Is Nothing Then _member = getMember(txtFirstName.Text, txtLastName.Text)
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub lstCandidates_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstCandidates.SelectedIndexChanged

        If lstCandidates.SelectedIndex > -1 Then
            ' The indexes line up because setList adds list items in the same order as
            ' _candidates.
            _member = _candidates(lstCandidates.SelectedIndex)
            DialogResult = DialogResult.OK
            Close()
        End If

    End Sub

    Private Sub setList()

        Try
            Enabled = False
            lstCandidates.Items.Clear()
            For Each candidate As clsEntrant In _candidates
                lstCandidates.Items.Add(candidate.FirstName & " " & candidate.LastName)
            Next
        Catch ex As Exception
            Throw
        Finally
            ' This runs even when the rebuild throws, so the form is always resized and
            ' re-enabled.
            resizeToList(Me, 0)
            Enabled = True
        End Try

    End Sub

    Private Sub setToolTips()

        With Me.ToolTip
            .SetToolTip(Me.lblFirstName, "You can change the first and last names")
            .SetToolTip(Me.lblLastName, "You can change the first and last names")
            .SetToolTip(Me.lblCandidates, "Click on an entry in the list to use this membership data")
        End With

    End Sub

    Private Sub lnkAboutThisPage_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAboutThisPage.LinkClicked

        showAbout("")

    End Sub
End Class
