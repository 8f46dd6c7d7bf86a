' Dialog that edits the FTP address, user ID and password, either for the current competition or,
' when no competition is open, for the global defaults. Load fills the fields, decrypting the
' stored password with the user ID as key. Apply encrypts the password the same way, writes the
' values back, saves the competition, may copy them to the globals and then exports the options.
' Test checks the folder with the typed values and saves nothing. Callers set updateOptions before
' showing the dialog for it to affect Apply.
Option Compare Text
Option Strict On
Option Explicit On

Public Class frmUpdateFTPsettings
    ''' <summary>
    ''' When True, Apply also copies the competition's FTP settings into the global defaults; they
    ''' are copied anyway while the global address is empty.
    ''' </summary>
    Dim _updateOptions As Boolean = False

    Public WriteOnly Property updateOptions As Boolean
        Set(newOption As Boolean)
            _updateOptions = newOption
        End Set
    End Property

    Private Sub frmUpdateFTP_Load(sender As Object, e As EventArgs) Handles Me.Load
        If optHidePasswords Then txtClubPassword.UseSystemPasswordChar = True

        If MdiParent Is Nothing Then
            Me.Text = appTitle & " - FTP settings"
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Fixed3D
        End If

        ' With no competition, global defaults load only if a user ID is stored; otherwise the
        ' fields stay blank.
        If currComp Is Nothing And optClubFTPUserID <> "" Then                             'global default
            txtClubFTPaddress.Text = optClubFTPAddress
            txtClubUID.Text = optClubFTPUserID
            txtClubPassword.Text = Decrypt(optClubFTPPassword, optClubFTPUserID)
        ElseIf currComp IsNot Nothing Then                                                       'this competition specific
            With currComp
                txtClubFTPaddress.Text = .ClubFTPAddress
                txtClubUID.Text = .ClubFTPUserID
                txtClubPassword.Text = Decrypt(.ClubFTPPassword, .ClubFTPUserID)
            End With


        End If
        setToolTips()

    End Sub

    Private Sub cmdUpdate_Click(sender As Object, e As EventArgs) Handles cmdApply.Click
        'Update the FTP controls
        If currComp Is Nothing Then
            ' A blank address leaves the global address as it was, while the competition branch
            ' stores a blank.
            If txtClubFTPaddress.Text <> "" Then optClubFTPAddress = reformFTPaddress(txtClubFTPaddress.Text)
            optClubFTPUserID = txtClubUID.Text.Trim()
            ' The trimmed user ID is the encryption key, matching the Decrypt call on load, so a
            ' changed user ID goes with the password encrypted under it.
            optClubFTPPassword = Encrypt(txtClubPassword.Text.Trim(), optClubFTPUserID)
        Else
            With currComp
                .ClubFTPAddress = CStr(IIf(txtClubFTPaddress.Text = "", "", reformFTPaddress(txtClubFTPaddress.Text)))
                .ClubFTPUserID = txtClubUID.Text.Trim()
                .ClubFTPPassword = Encrypt(txtClubPassword.Text.Trim(), .ClubFTPUserID)
                .save()
                ' The competition's values are copied only after save, so the globals get the
                ' already encrypted password.
                If _updateOptions Or optClubFTPAddress = "" Then
                    optClubFTPAddress = .ClubFTPAddress
                    optClubFTPUserID = .ClubFTPUserID
                    optClubFTPPassword = .ClubFTPPassword
                End If
            End With
        End If
        ' Runs in both branches, after every stored value has been updated.
        exportPCSoptions(Nothing)
        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    Private Sub cmdTest_Click(sender As Object, e As EventArgs) Handles cmdTest.Click
        lblStatus.Text = ""
        Me.Cursor = Cursors.WaitCursor

        'test ftp folder
        If txtClubFTPaddress.Text <> "" Then
            ' Sets the shared NetCredentials from the typed values so that FTPFolderExists uses
            ' them.
            NetCredentials = New Net.NetworkCredential(txtClubUID.Text.Trim(), txtClubPassword.Text.Trim())
            If Not FTPFolderExists(reformFTPaddress(txtClubFTPaddress.Text)) Then
                ' No message is shown here when FTPcatastrophicError holds text.
                If FTPcatastrophicError = "" Then
                    MsgBox("The club FTP folder was not found. Please check the address", vbCritical, appTitle)
                End If
                GoTo endTestFTP
            End If
            lblStatus.Text &= "  club FTP OK"
        End If
' A blank address skips the test and leaves the status empty; both paths reach this label and
' reset the cursor.
endTestFTP:

        Me.Cursor = Cursors.Default
        Exit Sub

    End Sub
    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub setToolTips()
        With ToolTip
            .SetToolTip(lblClubFTPaddress, "File Transfer Protocol address of your website for publishing results etc")
            .SetToolTip(lblClubUID, "The User ID for your website")
            .SetToolTip(lblClubPassword, "The FTP password for your website")
        End With
    End Sub
    Private Sub lnkAboutThisPage_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAboutThisPage.LinkClicked
        showAbout("")
    End Sub

End Class
