Option Compare Text
''' <summary>
''' Shows the fee that the competition's fees give a test entrant, who enters every class of every
''' medium the given number of times; the group fees are checked with the same entrant in
''' frmCheckGroupFees.
''' </summary>
Public Class frmCheckFees
    Public ReadOnly Property testEntrant As New clsEntrant(Nothing)

    Private Sub frmCheckFees_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        For Each ccy As clsCCY In currComp.CCYList
            cboCCY.Items.Add(ccy.Symbol)
        Next
        If cboCCY.Items.Count > 0 Then cboCCY.SelectedIndex = 0
        cmdGroup.Enabled = currComp.GroupFeeList.Count > 0
        ' Only a competition that asks entrants' ages knows who is under the age limit.
        chkYoung.Enabled = currComp.AskAge > 0
        calculate()
        AddHandler txtEntries.TextChanged, AddressOf calculate
        AddHandler btnHomeCountry.CheckedChanged, AddressOf calculate
        AddHandler chkMailPrints.CheckedChanged, AddressOf calculate
        AddHandler chkMember.CheckedChanged, AddressOf calculate
        AddHandler chkYoung.CheckedChanged, AddressOf calculate
        AddHandler cboCCY.SelectedIndexChanged, AddressOf calculate
    End Sub

    ''' <summary>
    ''' Rebuilds the test entrant from the choices and shows its fee.
    ''' </summary>
    Private Sub calculate()
        Dim count As Integer = parseInt(txtEntries.Text)
        With testEntrant
            .Email = "test@a.com"
            .Country = IIf(btnHomeCountry.Checked, currComp.HomeCountry, "Other")
            .FeeCcy = cboCCY.Text
            .PrintDisposal = IIf(chkMailPrints.Checked, "M"c, "D"c)
            .IsLocalMember = chkMember.Checked
            .MembershipNumber = IIf(chkMember.Checked, "1", "")
            ' Born a day too late to reach the age limit when entries close.
            .DateOfBirth = IIf(chkYoung.Checked, currComp.EntriesClose.AddYears(-currComp.AskAge).AddDays(1), #1/1/1900#)
            .MediumList.Clear()
            For Each compMed As clsMedium In currComp.MediumList
                For Each compCls As clsClass In compMed.ClassList
                    For n As Integer = 1 To count
                        addEntryToEntrant(testEntrant, compCls, New clsEntry(Nothing) With {.ImageFileName = "img.jpg", .Text = "T"})
                    Next
                Next
            Next
            lblResult.Text = "Fee = " & cboCCY.Text & Format(.calcFee(False), "0.00")
        End With
    End Sub

    Private Sub cmdGroup_Click(sender As Object, e As EventArgs) Handles cmdGroup.Click
        showForm(New frmCheckGroupFees With {.testEntrant = testEntrant}, True)
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Close()
    End Sub
End Class
