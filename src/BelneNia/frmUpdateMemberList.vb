Option Compare Text
''' <summary>
''' Updates the members list from a comma or tab delimited file with the columns that the members
''' export writes: an optional member number, first name, last name, honours, email, phone, paid up
''' and up to five address lines. A member is matched by name; the others are added. OK means the
''' file was read; any other result means it is not a members file.
''' </summary>
Public Class frmUpdateMemberList
    ''' <summary>The first line holds column names.</summary>
    Public Property hasHeader As Boolean
    ''' <summary>The paid up column is taken from the file.</summary>
    Public Property CSVpaid As Boolean
    ''' <summary>Members missing from the file are removed.</summary>
    Public Property remove As Boolean
    ''' <summary>The list was emptied first, so every member is added.</summary>
    Public Property replaceMem As Boolean

    Private Sub frmUpdateMemberList_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Dim csvI As New clsCSVimporter("")
        DialogResult = DialogResult.Cancel
        If Not csvI.cancel Then
            If hasHeader AndAlso csvI.canRead Then csvI.read()
            If importMembers(csvI) Then DialogResult = DialogResult.OK
        End If
        Close()
    End Sub

    Private Function importMembers(csvI As clsCSVimporter) As Boolean
        Dim inFile As New List(Of clsEntrant)
        lblStatus.Text = "Reading the members"
        While csvI.canRead
            csvI.read()
            Dim elems As List(Of String) = csvI.elems
            ' More than three elements make a members file; a member number makes twelve columns.
            If elems.Count <= 3 Then Return False
            Dim offset As Integer = If(elems.Count >= 12, 1, 0)
            Dim field = Function(i As Integer) If(i + offset < elems.Count, elems(i + offset).Trim, "")
            If field(0) = "" AndAlso field(1) = "" Then Continue While

            Dim mbr As clsEntrant = Nothing
            If Not replaceMem Then mbr = membersList.Find(Function(m) m.FirstName = field(0) AndAlso m.LastName = field(1))
            If mbr Is Nothing Then
                mbr = New clsEntrant(Nothing) With {.isNew = True, .FirstName = field(0), .LastName = field(1)}
                membersList.Add(mbr)
            End If
            With mbr
                If offset = 1 Then .MembershipNumber = elems(0).Trim
                .Honours = field(2)
                .Email = field(3)
                .Phone = field(4)
                If CSVpaid Then .IsPaidUp = field(5) <> "" AndAlso "YT1".Contains(field(5).Substring(0, 1).ToUpper)
                Dim post As New List(Of String)
                For i As Integer = 6 To 10
                    If field(i) <> "" Then post.Add(field(i))
                Next
                If post.Count > 0 Then .Post = String.Join("|", post)
            End With
            inFile.Add(mbr)
            Application.DoEvents()
        End While
        If remove Then membersList.RemoveAll(Function(m) Not inFile.Contains(m))
        Return True
    End Function
End Class
