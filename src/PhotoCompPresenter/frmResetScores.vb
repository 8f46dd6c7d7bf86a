Option Compare Text

''' <summary>
''' Clears the scores, stars, ranks, holds and awards of the chosen classes ("All" for every
''' class or medium), from the menu's Reset scores and the presentation options' Reset.
''' </summary>
Public Class frmResetScores

    Private Sub frmResetScores_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If currComp.MediumList.Count > 1 Then cboMedium.Items.Add("All")
        For Each m In currComp.MediumList
            cboMedium.Items.Add(m.Name)
        Next
        ' Setting the index fills the class list.
        If cboMedium.Items.Count > 0 Then cboMedium.SelectedIndex = 0
    End Sub

    Private Sub cboMedium_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMedium.SelectedIndexChanged
        cboClass.Items.Clear()
        If cboMedium.Text = "All" Then
            cboClass.Items.Add("All")
        Else
            Dim med As clsMedium = currComp.findMedium(cboMedium.Text)
            If med.ClassList.Count > 1 Then cboClass.Items.Add("All")
            For Each c In med.ClassList
                cboClass.Items.Add(c.Name)
            Next
        End If
        If cboClass.Items.Count > 0 Then cboClass.SelectedIndex = 0
    End Sub

    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click
        For Each m In currComp.MediumList
            If cboMedium.Text = "All" Or cboMedium.Text = m.Name Then
                For Each c In m.ClassList
                    If cboClass.Text = "All" Or cboClass.Text = c.Name Then resetClass(c)
                Next
            End If
        Next
        saveEntrantData(Nothing, Nothing)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Every score pass of every entry in the class loses its score, judges' scores, star, user
    ''' rank and hold, and each entry gives its awards back to the class.
    ''' </summary>
    Friend Shared Sub resetClass(cls As clsClass)
        For Each er In cls.compEntries
            For Each sp In er.ScorePassList
                sp.Score = 0
                sp.JudgeScores.Clear()
                sp.HasStar = False
                sp.UserRank = 0
                sp.Held = False
            Next
            For Each awd In er.awards.ToList
                er.removeAward(awd, True)
            Next
        Next
        cls.rankEntries(False)
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

End Class
