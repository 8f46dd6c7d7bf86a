Imports System.Reflection
Imports Xunit

''' <summary>
''' The HTML editor hosted in a form as the README's example does it. Without a browser engine the
''' editor works in its HTML text mode.
''' </summary>
<Collection("TordaRa")>
Public Class HTMLEditorTests

    ''' <summary>
    ''' Builds a form with the editor docked to fill it and offers two placeholders. The value
    ''' callback gives "Entrant" the sample name when sample is True, or else CStr of the object
    ''' passed in. Any other placeholder gets the fixed address. The HTML is set before the form is
    ''' shown, and setPlaceHolders runs after it. DoEvents then handles the pending window messages
    ''' before the tests read the controls.
    ''' </summary>
    Private Function hostEditor(html As String) As HTMLEditor
        Dim frm As New Form With {.Width = 960, .Height = 600}
        Dim editor As New HTMLEditor With {.Dock = DockStyle.Fill}
        frm.Controls.Add(editor)
        editor.lstPlaceholders.Items.AddRange({"%Entrant", "%EntrantEmail"})
        ' The callbacks get the name without its % sign, as the help text asserted in the
        ' right-click test shows, so "Entrant" is compared bare.
        editor.getPlaceholderValue = Function(ph, sample, obj) If(ph = "Entrant", If(sample, "A N Other", CStr(obj)), "ann@example.org")
        editor.getPlaceholderHelp = Function(ph) "The entrant's " & ph
        editor.setHTML(html)
        frm.Show()
        editor.setPlaceHolders()
        Application.DoEvents()
        Return editor
    End Function

    ''' <summary>Presses a mouse button on the placeholder list's row.</summary>
    Private Sub pressPlaceholder(editor As HTMLEditor, row As Integer, button As MouseButtons)
        ' Two pixels below the row's top, and five in from the left, lies inside that row, so the
        ' list resolves the press to it.
        Dim y As Integer = editor.lstPlaceholders.GetItemRectangle(row).Top + 2
        ' OnMouseDown is protected, so it is called through reflection on Control, the way a real
        ' press of that button would raise it.
        GetType(Control).GetMethod("OnMouseDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(editor.lstPlaceholders, {New MouseEventArgs(button, 1, 5, y, 0)})
    End Sub

    <Fact>
    Public Sub TheCompiledTextHasEachPlaceholdersValueTheLongestNameFirst()
        Dim editor = hostEditor("<p>Dear %Entrant (%EntrantEmail)</p>")
        ' If %Entrant were replaced first, "%EntrantEmail" would become "Ann AbleEmail". The
        ' expected text proves the longer name goes first. The last argument "Ann Able" reaches
        ' the value callback as its object.
        Assert.Equal("<p>Dear Ann Able (ann@example.org)</p>", editor.getCompiledText(False, "", 0, "", 10, "Ann Able"))
        Assert.Equal("<p>Dear A N Other (ann@example.org)</p>", editor.getCompiledText(True))
        ' Compiling reads the text without editing it, so the changed flag stays False.
        Assert.False(editor.htmlChanged)
        editor.ParentForm.Close()
    End Sub

    <Fact>
    Public Sub ClickingAPlaceholderPutsItIntoTheTextAtTheCaret()
        Dim editor = hostEditor("<p>Dear </p>")
        ' The caret goes after "<p>Dear " (8 characters), so the placeholder lands just before
        ' "</p>".
        editor.txtHTML.SelectionStart = "<p>Dear ".Length
        pressPlaceholder(editor, 0, MouseButtons.Left)
        Assert.Equal("<p>Dear %Entrant</p>", editor.html)
        Assert.True(editor.htmlChanged)
        editor.ParentForm.Close()
    End Sub

    <Fact>
    Public Sub RightClickingAPlaceholderShowsItsHelp()
        Dim editor = hostEditor("")
        pressPlaceholder(editor, 1, MouseButtons.Right)
        Dim help = Application.OpenForms.OfType(Of frmPHhelp).Single()
        Assert.Equal({"%EntrantEmail", "The entrant's EntrantEmail"}, {help.Text, help.lblText.Text})
        editor.ParentForm.Close()
        ' Disposing the editor is expected to dispose the help window it opened as well.
        editor.Dispose()
        Assert.True(help.IsDisposed)
    End Sub

End Class
