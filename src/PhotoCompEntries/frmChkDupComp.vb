' Case-insensitive string comparison applies here, so the "ERR" test also matches "err". The
' dialog asks a web service whether a competition with the same name already exists online.
' check() returns True when there is no clash and returns False when there is one, after filling
' the labels with the existing competition's details. When check() returns False it also stores
' the web directory that cmdDelete_Click later deletes, so check() must run before the delete
' button is used.
Option Compare Text

Public Class frmChkDupComp

    Private _comp As clsCompetition
    Private oldCompDir As String = ""

    Public WriteOnly Property comp As clsCompetition
        Set(value As clsCompetition)
            _comp = value
        End Set
    End Property

    Friend Function check() As Boolean
        With _comp

            Dim res = ""
            ' res holds any error from getting the service, and then the service's reply; an empty
            ' reply means there is no clash.
            Dim ws = getWSEntrantReference(res)
            If res = "" Then
                res = ws.checkCompName(.PCSEntryFTPUserID, .Name)
            End If
            If res = "" Then
                Return True
            Else
                ' A clash reply has the form "date|count|directory": parts(0) is the judging date,
                ' parts(1) is the entry count and parts(2) is the directory.
                Dim parts() = res.Split("|"c)
                If parts(0) = "ERR" Then
                    Return True
                Else
                    'This should never happen beacuse the check should have been done before upload
                    oldCompDir = parts(2)
                    lblMsg.Text = setCompOrEx("A competition named """) & .Name & """ with a judging date of " & parts(0) & " already exists on the web. It has " & setPlural(CInt(parts(1)), "entry", "entries", True, False) & "." & vbCr & Space(10) & oldCompDir
                    lblDelete.Text = setCompOrEx(lblDelete.Text)
                    lblRename.Text = setCompOrEx(lblRename.Text)
                    Return False
                End If
            End If
        End With

    End Function

    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click

        With _comp
            If MsgBox("You are about to delete " & .Name & " and all its entrant data from the web. Are you sure?", MsgBoxStyle.YesNo,
                 appTitle) = MsgBoxResult.Yes Then
                Dim errMsg = ""
                ' On any error the message is shown and the dialog stays open, so the user can try
                ' again or cancel.
                Dim ws = getWSEntrantReference(errMsg)
                If errMsg = "" Then
                    ' oldCompDir is the one check() stored; without a prior failing check() it is
                    ' still an empty string.
                    errMsg = ws.deleteComp(.PCSEntryFTPUserID, oldCompDir, .PCSEntryFTPPassword)
                End If
                If errMsg <> "" Then
                    MsgBox(errMsg, MsgBoxStyle.Exclamation, appTitle)
                    Exit Sub
                End If
            Else
                Exit Sub
            End If
        End With

        endup(DialogResult.OK)

    End Sub

    Private Sub cmdRename_Click(sender As Object, e As EventArgs) Handles cmdRename.Click
        ' The path is read before getCompName runs, so the file deleted is the one the competition
        ' pointed to when the button was pressed.
        Dim filePath = _comp.CompFilePath
        If getCompName(_comp) Then
            ' If the new name still clashes, check() has already rewritten the labels, so the form
            ' is refreshed and stays open for another choice.
            If check() Then
                If Not fileInUse(filePath, False, False) Then
                    If FileIO.FileSystem.FileExists(filePath) Then
                        ' The file goes to the recycle bin rather than being removed outright, and
                        ' only error dialogs are shown.
                        FileIO.FileSystem.DeleteFile(filePath, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin)
                    End If
                Else
                    MsgBox("Unable to rename the .pcss file - please do so outside " & appTitle)
                End If

                ' The dialog reports OK even when the file was in use and could not be removed.
                endup(DialogResult.OK)

            Else
                Me.Refresh()
            End If
        Else
            endup(DialogResult.Cancel)
        End If

    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click

        endup(DialogResult.Cancel)

    End Sub

    Private Sub endup(res As DialogResult)

        ' Setting DialogResult before Close gives the caller the chosen outcome.
        Me.DialogResult = res
        Me.Close()

    End Sub
End Class
