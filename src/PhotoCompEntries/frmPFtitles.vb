Option Compare Text

Public Class frmPFtitles

    Private Const elemHeight As Integer = 25
    Private pos As Integer
    Dim entMed As clsMedium = Nothing      ' entrants current medium

    Private Sub frmPFtitles_load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Dim entCls As clsClass      ' entrants current class/mixed media class
        entMed = currEntrant.MediumList.Find(Function(m) m.Name = currMedium.Name)
        ' If evaluates only the chosen argument, so ClassList may hold just the portfolio class
        ' when the first is the portfolio class.
        entCls = If(entMed.ClassList(0).isPortfolio, entMed.ClassList(0), entMed.ClassList(1))       ' first class is the PF class (part of mixed media) - if mixed media the 2nd class will be the mixed class
        pos = pnlControls.Top
        For imNum As Integer = 1 To entCls.EntryList.Count
            Dim entText As New TextBox

            ' set text box width
            entText.Size = New Size(292, 20)

            ' set text box position
            entText.Left = 54
            ' Boxes stack from the panel's old top: with three entries and a top of 48 they sit at
            ' 48, 73 and 98, and the panel moves to 123.
            entText.Top = pos
            pos += elemHeight

            ' insert current title in text box
            If imNum <= entMed.PFTitle.Count Then
                entText.Text = entMed.PFTitle.Item(imNum)
            Else
                entText.Text = vbNullString
            End If
            ' A stored "." is shown as an empty box.
            If entText.Text = "." Then entText.Text = vbNullString

            Me.Controls.Add(entText)
        Next

        If entCls.EntryList.Count = 1 Then
            lblTitle.Text = "Optional title for the image set..."
        Else
            lblTitle.Text = "Optional titles for image sets..."
        End If

        pnlControls.Top = pos

    End Sub

    Private Sub frmPFtitles_Shown(sender As System.Object, e As EventArgs) Handles MyBase.Shown

        resizeToForm(Me.Width, pnlControls.Bottom, False)

    End Sub

    Private Sub cmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub


    Private Sub cmdApply_Click(sender As System.Object, e As System.EventArgs) Handles cmdApply.Click

        entMed.PFTitle.Clear()

        Dim imNum As Integer = 0

        ' The text boxes come after the designer controls, in creation order, so imNum follows
        ' entry order; every title is rewritten, blanks included.
        For Each contObj As Control In Me.Controls
            If TypeOf contObj Is TextBox Then
                With DirectCast(contObj, TextBox)
                    entMed.PFTitle.Add(.Text)
                    If entMed.ClassList(0).isPortfolio Then     ' it should always be a PF as it is only reached through a PF entry
                        entMed.ClassList(0).EntryList(imNum).Text = .Text
                    End If
                    imNum += 1
                End With
            End If
        Next

        Me.Close()

    End Sub

End Class
