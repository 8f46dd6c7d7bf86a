Option Compare Text

Module modHelp
    Const cCompSectionLit As String = "c"
    Const cExSectionLit As String = "e"

    Friend helpDirectoryName As String = ""

    Friend Sub showAbout(Optional helpFile As String = "")
        Dim file As String
        Dim content As String
        Dim styleSheet As String
        Dim startLit As String
        Dim endLit As String
        Dim wd As String

        ' If no filename specified, take the same as the form... (should always be the case)
        If helpFile = "" Then
            helpFile = currentForm.Name + ".htm"

        End If

        If helpDirectoryName = "" Then
            helpDirectoryName = My.Application.Info.AssemblyName
        End If
        file = IO.Path.Combine(Windows.Forms.Application.StartupPath, IO.Path.Combine(helpDirectoryName + "_Help", helpFile.Trim))

        ' If we come back with an empty file name, we haven't been able to find the user guide file.
        If IO.Path.GetExtension(file) = "" Then
            file = file & ".htm"
        End If

        'If filename is not an absolute path, look for a reference to common help directory...
        If (Not FileIO.FileSystem.FileExists(file)) Then
            file = commonHelpPath(helpFile.Trim)
            ' If we come back with an empty file name, we haven't been able to find the help file.
            If IO.Path.GetExtension(file) = "" Then
                file = file & ".htm"
            End If
        End If

        If FileIO.FileSystem.FileExists(file) Then
            content = FileIO.FileSystem.ReadAllText(file)
            styleSheet = commonHelpPath("StyleSheet.css")
            If FileIO.FileSystem.FileExists(styleSheet) Then
                styleSheet = FileIO.FileSystem.ReadAllText(styleSheet)
            Else
                styleSheet = Nothing
            End If

            ' Remove the reference to the stylesheet and replace with the content of the stylesheet in the content itself
            ' This has to be done for each page in the help...
            Dim lp As Integer = content.IndexOf("<link")
            If lp > -1 AndAlso styleSheet IsNot Nothing Then
                Dim ep As Integer = content.IndexOf(">", lp)
                If ep > -1 Then
                    Dim linkText As String = content.Substring(lp, ep - lp + 1)
                    content = content.Replace(linkText, "<style>" + styleSheet + "</style>")
                End If
            End If

            'Remove sections of text intended for one or other applicaiton
            If appIsExhibition Then
                startLit = "<!--cs-->"
                endLit = "<!--ce-->"
                content = content.Replace("A competition", "An exhibition")
                content = content.Replace("a competition", "an exhibition")
                content = content.Replace("competition", "exhibition")
                content = content.Replace("Competition", "Exhibition")
                content = content.Replace("PhotoComp", "PhotEx")

            Else
                startLit = "<!--es-->"
                endLit = "<!--ee-->"

            End If

            removeSections(content, startLit, endLit)

            wd = IO.Path.Combine(IO.Path.GetDirectoryName(file), "Images")
            replaceText(content, "src=""./Images", "src=""" + wd, False)
            replaceText(content, "src=""Images", "src=""" + wd, False)

            If helpForm Is Nothing OrElse helpForm.IsDisposed Then
                helpForm = New frmHelp()
            End If

            With helpForm.wb
                .Navigate("about:blank")
                .Document?.Write("")
                .DocumentText = content
            End With
            helpForm.Show()

        End If


    End Sub

    Private Sub removeSections(ByRef ts As String, sLit As String, eLit As String)
        Dim sp As Integer
        Dim ep As Integer

        sp = 0
        Do Until sp = -1
            ep = -1
            sp = ts.IndexOf(sLit)
            If sp > -1 Then
                ep = ts.IndexOf(eLit, sp)
                If ep > -1 Then
                    ts = ts.Remove(sp, ep + eLit.Length - sp)
                End If
            End If
            sp = ep
        Loop

    End Sub

End Module
