''' <summary>
''' Answers the modal boxes that a job shows (message, input and file boxes) as a user would, in
''' order: "Yes" clicks the button with that text; "C:\out.csv|Save" types the text into the box's
''' first text field (in a folder box: selects that folder), then clicks the button. Seen holds the
''' text of each box answered.
''' </summary>
Friend Class DialogAnswers
    Implements IDisposable
    Private ReadOnly timer As New Timer With {.Interval = 200}
    Private ReadOnly answers As Queue(Of String)
    Friend ReadOnly Seen As New List(Of String)

    Friend Sub New(ParamArray answers() As String)
        Me.answers = New Queue(Of String)(answers)
        AddHandler timer.Tick, AddressOf answer
        timer.Start()
    End Sub

    Private Sub answer(sender As Object, e As EventArgs)
        If answers.Count = 0 Then Return
        ' The box opened last is the one on top, which the user answers first.
        For Each box As Form In Application.OpenForms.Cast(Of Form).Reverse().ToList()
            If Not box.Modal OrElse Not box.Visible Then Continue For
            Dim parts = answers.Dequeue().Split("|"c)
            Dim ctls = allControls(box)
            Seen.Add(box.Text & ": " & String.Join(" ", ctls.OfType(Of Label).Select(Function(l) l.Text)))
            Dim field = ctls.FirstOrDefault(Function(c) TypeOf c Is TextBox OrElse (TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle <> ComboBoxStyle.DropDownList))
            If parts.Length > 1 AndAlso field Is Nothing Then
                ' Mono's folder browser has no text field: the path is given to the dialog that owns the box.
                Dim owner = box.GetType().GetField("owner", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(box)
                CType(owner, FolderBrowserDialog).SelectedPath = parts(0)
            ElseIf parts.Length > 1 Then
                field.Text = parts(0)
            End If
            Dim btn = ctls.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = parts.Last)
            If btn Is Nothing Then Throw New InvalidOperationException("No " & parts.Last & " button on " & Seen.Last)
            btn.PerformClick()
            Return
        Next
    End Sub

    Friend Shared Function allControls(c As Control) As List(Of Control)
        Dim l As New List(Of Control)
        For Each child As Control In c.Controls
            l.Add(child)
            l.AddRange(allControls(child))
        Next
        Return l
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Stop()
    End Sub
End Class
