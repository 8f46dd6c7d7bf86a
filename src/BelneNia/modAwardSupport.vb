' Helps manage award lists by filling a list box with awards sorted by sequence and then name, and
' by adding an award after asking before it replaces one with the same name.
Option Compare Text
Option Strict Off
Option Explicit On

Module modAwardSupport

    Friend Sub setAwardListBox(ByVal awdList As List(Of clsAward), ByVal lstBox As ListBox)

        ' The sort relies on the key set here, so this call must come before Sort.
        clsAward.setSortKey(New Short() {cskAwardSeq, cskAwardName})
        awdList.Sort()

        lstBox.Items.Clear()
        For Each awd As clsAward In awdList
            ' Append max awards, if less than 99
            Dim maxAwds As String = IIf((awd.MaxAwards > 0) And (awd.MaxAwards < 99), " [" & CStr(awd.MaxAwards) & "]", "")
            lstBox.Items.Add(awd.Name & maxAwds)
        Next awd

    End Sub

    Friend Sub addCheckAward(ByVal awd As clsAward, ByRef awardList As List(Of clsAward))
        Dim existingAward As clsAward = awardList.Find(Function(a) a.Name = awd.Name)

        If existingAward IsNot Nothing Then
            ' Cancel leaves the list unchanged; OK removes the first award with that name,
            ' ignoring case, before the new one is added.
            If MsgBox("This award already exists - replace it?", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
            awardList.Remove(existingAward)
        End If

        awardList.Add(awd)
    End Sub

End Module
