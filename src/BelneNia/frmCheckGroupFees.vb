''' <summary>
''' Previews the group fee for a made-up group built from testEntrant. The user picks a member
''' count, a currency, home or other country, and mail or dispose of prints. Each change reruns
''' calculate. It rebuilds a list holding a temporary owner followed by that many clones of
''' testEntrant, then asks the owner's calcGroupFee for the total. Load fills the currency list,
''' seeds the count and then wires the option controls to calculate.
''' </summary>
Public Class frmCheckGroupFees
    Public Property testEntrant As clsEntrant
    Dim basis As String = ""
    Dim elist As New List(Of clsEntrant)

    Private Sub frmCheckNewGroupFees_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        With currComp
            basis = IIf(.GroupFeeByEntrant, "entrants", "entries")
            lblNumber.Text = "Number of " & basis & " in group"
            For Each ccy As clsCCY In .CCYList
                cboCCY.Items.Add(ccy.Symbol)
            Next

            ' The currency is selected before txtEcount is seeded, because setting the text fires
            ' TextChanged, and calculate reads cboCCY.Text.
            cboCCY.SelectedIndex = 0
            If .GroupFeeByEntrant Then
                txtEcount.Text = .GroupFeeList(0).Threshold + 1
            Else
                ' When fees count entries rather than entrants, the seed is scaled, e.g. threshold
                ' 4 gives (4+1)*12 = 60.
                txtEcount.Text = (.GroupFeeList(0).Threshold + 1) * 12
            End If

            AddHandler btnOtherCountry.CheckedChanged, AddressOf calculate
            AddHandler chkMailPrints.CheckedChanged, AddressOf calculate
            AddHandler cboCCY.SelectedIndexChanged, AddressOf calculate

        End With
    End Sub

    Private Sub txtEntrants_TextChanged(sender As Object, e As EventArgs) Handles txtEcount.TextChanged
        ' calculate runs only when isInvalid returns false, so a bad count leaves the last result
        ' on screen.
        Dim invalid = isInvalid(txtEcount.Text, "The number of " & basis, True, False, False, 1, Nothing, Nothing, Nothing, False, False, False, False, True, False)
        If Not invalid Then
            calculate()
        End If
    End Sub

    Private Sub cmdFinish_Click(sender As Object, e As EventArgs) Handles cmdFinish.Click
        Me.Close()
    End Sub
    Private Sub calculate()
        elist.Clear()
        ' This owner is passed as calcGroupFee's first argument, while the list starts with a
        ' separately built owner.
        Dim owner As clsEntrant = tempOwner() 'need to do this once only
        elist.Add(tempOwner())
        Dim ec = parseInt(txtEcount.Text)

        ' A count of zero leaves only the owner in the list.
        For n = 1 To ec
            elist.Add(tempEnt(n))
        Next

        ' How many PDI-only and how many PDI+print entries are there? 
        Dim pdiE = 0, printE = 0, result As Single
        For Each med As clsMedium In testEntrant.MediumList
            For Each cls As clsClass In med.ClassList
                If med.isPDIOnly Then
                    pdiE += cls.EntryList.Count
                Else
                    printE += cls.EntryList.Count
                End If
            Next
        Next
        ' Per-member entry counts are multiplied by the member count, e.g. 3 PDI entries and 5
        ' members show 15.
        lblPDIs.Text = pdiE * ec
        lblPrints.Text = printE * ec

        result = owner.calcGroupFee(owner, elist)
        ' A result of zero or less is shown as the group being too small, quoting the first fee
        ' tier's threshold.
        lblResult.Visible = result > 0
        If result > 0 Then
            lblResult.Text = cboCCY.Text & Format(result, "0.00")
            lblFeeLit.Text = "Fee = "
        Else
            lblFeeLit.Text = "Minimum number of " & basis & "=" & currComp.GroupFeeList(0).Threshold
        End If
    End Sub

    Private Function tempOwner() As clsEntrant
        'Return a version of the test entrant that is intended as the group owner  for current grouping options
        Dim owner As New clsEntrant(Nothing)
        owner.Email = "test@a.com"
        owner.Country = IIf(btnHomeCountry.Checked, currComp.HomeCountry, "Other")
        owner.FeeCcy = cboCCY.Text
        owner.PaymentMethod = "CA"
        owner.PrintDisposal = IIf(chkMailPrints.Checked, "M"c, "D"c)
        owner.IsGroupOwner = True
        Return owner
    End Function
    Private Function tempEnt(suffix As String) As clsEntrant
        'Return an entrant that is, in effect, a copy of the test entrant, for fee comparison purposes
        'the owner will be a clone for fee purposes
        Dim member As clsEntrant = testEntrant.clone(True, True)
        ' The loop number n becomes the clone's suffix.
        member.Suffix = suffix
        member.Country = IIf(btnHomeCountry.Checked, currComp.HomeCountry, "Other")
        Return member
    End Function
    Private Sub addentries(cls As clsClass, eCount As Integer)
        ' Adds eCount placeholder entries to cls; an eCount below 1 adds none.
        For n = 1 To eCount
            Dim e As New clsEntry(Nothing)
            e.ImageFileName = "img.jpg"
            e.Text = "T"
            cls.EntryList.Add(e)
        Next
    End Sub

End Class
