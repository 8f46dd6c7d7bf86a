''' <summary>
''' Checks for updates when the user asks, or automatically if enabled and not debugging, with a
''' network present; the form shows only for a newer version, and only users get a no-updates
''' message.
''' </summary>
Module modCheckForUpdates

    Friend Sub checkForUpdates(Optional user As Boolean = False)

        If (optDebug = False Or user) AndAlso (My.Computer.Network.IsAvailable And (optCheckForUpdates Or user)) Then
            Dim checkDialogue As frmCheckUpdates
            checkDialogue = New frmCheckUpdates
            If checkDialogue.check() Then
                checkDialogue.Show()
            Else
                checkDialogue = Nothing
                If user Then
                    MsgBox("There are no updates available at present.", MsgBoxStyle.Information, appTitle)
                End If
            End If
        End If
    End Sub

End Module
