Option Compare Text
''' <summary>
''' Lists the current organisation and every sibling "&lt;appFamily&gt;_*" folder as radio buttons.
''' Continue swaps the chosen folder into the main folder.
''' </summary>
Public Class frmSelectOrg
    Private selectedOrg As String = ""
    Private baseOrg As String = ""
    ''' <summary>
    ''' Top of the next button. Each button adds 17 * 1.5 = 25.5, which rounds to even, so buttons
    ''' sit at 8, 34, 60 and so on.
    ''' </summary>
    Private pos As Integer = 8


    Private Sub frmSelectOrg_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        REM set base org and selected org to that in the file we're using
        baseOrg = optOrgID
        selectedOrg = baseOrg

        REM list all directires for this app family
        Dim btn As RadioButton

        REM include this org
        btn = makeButton(optOrgID)
        btn.Checked = True
        Me.Controls.Add(btn)

        REM include any other org_ directires
        Dim parent As New IO.DirectoryInfo(appCommonFolder(""))
        For Each dir As IO.DirectoryInfo In parent.GetDirectories(appFamily & "_*")
            ' Replace strips every occurrence of the prefix, so folder "X_club" gives "club".
            Dim org As String = dir.Name.Replace(appFamily & "_", "")
            Me.Controls.Add(makeButton(org))
        Next

        REM show whole form
        Me.Height += (pos + 8)
    End Sub

    Private Function makeButton(ByVal orgID As String) As RadioButton
        REM use a radio button rather than an actual button because the latter wouldn't have a colour change when checked
        Dim btn = New RadioButton
        With btn
            .Text = orgID
            .Name = "btn" & orgID
            .Top = pos
            .Left = 20
            .Width = Me.Width - 40
            .Height = 17
            .Visible = True
            pos += .Height * 1.5
        End With
        makeButton = btn
    End Function

    ''' <summary>
    ''' The current folder is moved aside to "&lt;main&gt;_&lt;baseOrg&gt;" before the selected
    ''' folder takes the main name, because the second move needs a free target. Options are then
    ''' reloaded, and the saved backup folder is restored if the reloaded one does not exist.
    ''' </summary>
    Private Sub cmdContinue_Click(sender As Object, e As EventArgs) Handles cmdContinue.Click
        REM find which button is checked and set parent delegate to that org
        For Each o In Me.Controls
            If TypeOf o Is RadioButton Then
                If CType(o, RadioButton).Checked Then selectedOrg = o.text
            End If
        Next

        REM if this is a different org, then rename directories and reset tabs
        If selectedOrg <> baseOrg Then
            REM Save cache folder in case previous directory is lost
            Dim cachePath As String = optDownloadBackupFolder

            REM cache folder is now saved - plough ahead
            REM move existing org to new org directory
            FileIO.FileSystem.MoveDirectory(appFamilyFolder(""), appFamilyFolder("") & "_" & baseOrg)

            REM rename new org_ directory to main one - should only work if the target doesn't exist
            FileIO.FileSystem.MoveDirectory(appFamilyFolder("") & "_" & selectedOrg, appFamilyFolder(""))

            REM now import tab settings (which will also take Org_ID)
            importPCSoptions(Nothing)

            REM Get cache folder, assuming it was set to existing value and it still exists
            If Not IO.Directory.Exists(optDownloadBackupFolder) Then optDownloadBackupFolder = cachePath
        End If

        Me.Close()
    End Sub
End Class
