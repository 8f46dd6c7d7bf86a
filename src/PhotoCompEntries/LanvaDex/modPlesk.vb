' Manages FTP users and mail accounts for each organisation on the hosting server. It builds XML
' request fragments and hands each one to clspleskIF, which sends it and reports failed, code and
' errmsg. Each request routine first calls getSiteID, which caches the webspace id in the
' module-level siteID, so after a successful lookup the id is fetched only once and is then put
' into the add and mail requests. FTP folders are created on demand: orgFTPpath gives the
' server-qualified path and orgDirectory gives the server-relative home set on the account.
' checkUpdateEmail replaces a forwarding list by removing the mailbox and adding it again, and
' forwarding turns a free-form address list into address elements.
Option Compare Text
Imports System.Net
Imports System.Windows.Forms
Imports FluentFTP
Imports Ookii.Dialogs

Namespace LanvaDex
Module modPlesk
    ''' <summary>
    ''' Cached webspace id. The value -1 means it has not been found yet; while it stays -1, each
    ''' request runs the lookup again and still sends -1 in any webspace-id or site-id element.
    ''' </summary>
    Dim siteID As Integer = -1

    ''' <summary>
    ''' Creates the organisation's folder over FTP if it is missing, then adds an FTP user named
    ''' orgID whose home is that same folder given server-relative. For example, orgID ABC gives
    ''' home /httpdocs/lanvadex/PCS_Data/ABC. If the add fails, it shows the server's error text and
    ''' returns False.
    ''' </summary>
    Friend Function addFTPaccount(orgID As String, password As String) As Boolean
        If (Not FTPFolderExists(orgFTPpath(orgID))) Then
            makeFTPFolder(orgFTPpath(orgID))
        End If

        getSiteID()
        ' The quota of -1 and the read and write permissions are fixed values. Every
        ' caller-supplied value goes through xmlEsc, so characters such as & or < stay element
        ' text.
        Dim reply As New clspleskIF("<ftp-user><add>" &
                                     "<name>" & xmlEsc(orgID) & "</name>" &
                                     "<password>" & xmlEsc(password) & "</password>" &
                                     "<home>" & xmlEsc(orgDirectory(orgID)) & "</home>" &
                                     "<quota>-1</quota>" &
                                     "<permissions>" &
                                     "<read>true</read>" &
                                     "<write>true</write>" &
                                     "</permissions>" &
                                     "<webspace-id>" & siteID & "</webspace-id>" &
                                    "</add></ftp-user>")
        If reply.failed Then
            MsgBox("Error adding FTP account: " & vbCr & reply.errmsg, vbOKOnly, appTitle)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Sets the FTP user matched by name orgID to the value Encrypt returns for the text "FTP"
    ''' followed by orgID; no password is taken from the caller.
    ''' </summary>
    Friend Function updateFTPpassword(orgID As String) As Boolean
        getSiteID()
        Dim reply As New clspleskIF("<ftp-user>" &
                                        "<set>" &
                                            "<filter>" &
                                            "<name>" & xmlEsc(orgID) & "</name>" &
                                            "</filter>" &
                                            "<values>" &
                                                "<password>" & xmlEsc(Encrypt("FTP" & orgID, "ENCRYPTION_KEY_PLACEHOLDER")) & "</password>" &
                                            "</values>" &
                                            "</set>" &
                                        "</ftp-user>")
        If reply.failed Then
            MsgBox("Error updating FTP password: " & vbCr & reply.errmsg, vbOKOnly, appTitle)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Deletes only the FTP user matched by name; the folder that addFTPaccount creates is left in
    ''' place.
    ''' </summary>
    Friend Function removeFTPaccount(orgID As String) As Boolean
        getSiteID()
        Dim reply As New clspleskIF("<ftp-user>" &
                                        "<del>" &
                                            "<filter>" &
                                            "<name>" & xmlEsc(orgID) & "</name>" &
                                            "</filter>" &
                                        "</del>" &
                                    "</ftp-user>")
        If reply.failed Then
            MsgBox("Error deleting FTP acount: " & vbCr & reply.errmsg, vbOKOnly, appTitle)
            Return False
        End If
        Return True
    End Function

    Friend Function checkFTPAccount(orgID As String) As Boolean
        getSiteID()
        Dim reply As New clspleskIF("<ftp-user>" &
                                        "<get>" &
                                            "<filter>" &
                                            "<name>" & xmlEsc(orgID) & "</name>" &
                                            "</filter>" &
                                        "</get>" &
                                    "</ftp-user>")
        ' Any failure gives False without a message, including a network or parse error caught in
        ' clspleskIF. Otherwise it returns True, since only the reply's error status is checked,
        ' not what the reply lists.
        If reply.failed Then Return False

        Return True
    End Function

    ''' <summary>
    ''' Returns True without doing anything when the list is unchanged, when validlicence() is
    ''' false, or when no organisation code is set. Under Option Compare Text the unchanged check
    ''' ignores case.
    ''' </summary>
    Friend Function checkUpdateEmail(oldRedirect As String, newRedirect As String, lbl As Label) As Boolean
        If oldRedirect = newRedirect Then Return True

        If validlicence() And optOrgID <> "" Then
            ' When the machine is offline the user can wait in frmwaitUntilOnline; cancelling that
            ' dialog aborts with False.
            If Not My.Computer.Network.IsAvailable Then
                Dim frm As New frmwaitUntilOnline
                If frm.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                    Return False
                End If
            End If

            ' Created before the Try so the Finally can close it, even after the early Returns
            ' inside.
            Dim frm2 As New frmWarnEmailUpdate
            Try
                setStatus(lbl, "Updating email", Nothing)
                NetCredentials = New NetworkCredential("PCE", "FTP_PASSWORD_PLACEHOLDER")

                ' A missing organisation folder is taken as a wrong organisation code, and no
                ' mailbox is removed.
                If Not FTPFolderExists(orgFTPpath(optOrgID)) Then
                    MsgBox("Please check your organisation code. Email support@vendor.example if you need help.", vbOKOnly, appTitle)
                    Return False
                End If

                frm2.Show()
                frm2.Refresh()

                ' The remove runs before the add because the new mailbox has the same name. If the
                ' add then fails, the old mailbox stays removed and False is returned.
                If Not removeEmailAccount(optOrgID) Then Return False
                If Not addEmailAccount(optOrgID, newRedirect) Then Return False
            Finally
                ' Runs on every exit path, clearing the status label and closing the warning form.
                setStatus(lbl, "", Nothing)
                frm2.Close()
            End Try
        End If

        Return True
    End Function

    ''' <summary>
    ''' Creates mailbox orgID on the cached site, forwarding to each address in redirect, with its
    ''' password value from Encrypt applied to orgID. It then creates the organisation's FTP folder
    ''' if missing. An empty redirect gives a forwarding element that holds only enabled.
    ''' </summary>
    Friend Function addEmailAccount(orgID As String, redirect As String) As Boolean
        getSiteID()
        Dim reply As New clspleskIF("<mail><create><filter>" &
                                        "<site-id>" & siteID & "</site-id>" &
                                        "<mailname>" &
                                        "<name>" & xmlEsc(orgID) & "</name>" &
                                        "<mailbox>" &
                                        "<enabled>true</enabled>" &
                                        "</mailbox>" &
                                        "<forwarding>" &
                                        "<enabled>true</enabled>" &
                                        forwarding(redirect) &
                                        "</forwarding>" &
                                        "<password>" &
                                        "<value>" & xmlEsc(Encrypt(orgID, "ENCRYPTION_KEY_PLACEHOLDER")) & "</value>" &
                                        "<type>plain</type>" &
                                        "</password>" &
                                        "</mailname>" &
                                        "</filter></create>" &
                                    "</mail>")
        If reply.failed Then
            MsgBox("Error adding email account: " & vbCr & reply.errmsg, vbOKOnly, appTitle)
            Return False
        End If
        If Not FTPFolderExists(orgFTPpath(orgID)) Then
            makeFTPFolder(orgFTPpath(orgID))
        End If
        Return True
    End Function

    Friend Function removeEmailAccount(orgID As String) As Boolean
        getSiteID()
        Dim reply As New clspleskIF("<mail><remove><filter>" &
                                        "<site-id>" & siteID & "</site-id>" &
                                        "<name>" & xmlEsc(orgID) & "</name>" &
                                        "</filter></remove>" &
                                    "</mail>")
        ' A failure with code 1013 counts as success, so checkUpdateEmail goes on to add the
        ' mailbox; any other failure is reported and returns False.
        If reply.failed AndAlso reply.code <> 1013 Then
            MsgBox("Error deleting email account: " & vbCr & reply.errmsg, vbOKOnly, appTitle)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Looks up the webspace by name once per process. The tag match is case-insensitive, so "ID"
    ''' also matches &lt;id&gt;. A failed lookup returns "", which leaves siteID at -1 so a later call looks it up again.
    ''' </summary>
    Private Sub getSiteID()
        If siteID = -1 Then
            Dim plesk As New clspleskIF("<site><get><filter><name>entries.example</name></filter><dataset><gen_info/></dataset></get></site>")
            Dim foundID As Integer
            If Integer.TryParse(plesk.getTag("ID"), foundID) Then siteID = foundID
        End If
    End Sub

    Private Function forwarding(redirect As String) As String
        ' Input that is only whitespace returns "", so no address elements are added.
        If redirect.Trim = "" Then Return ""

        Dim result As String = ""
        Dim temp As String = redirect.Replace(vbCr, " ").Replace(vbLf, "").Replace(",", " ").Replace(";", " ").Trim

        If temp <> "" Then
            Dim words As Integer = 0
            ' words marks where the current piece starts and ptr scans ahead. ptr equal to
            ' temp.Length acts as a final separator, so the last piece is emitted before the loop
            ' stops at Length + 1.
            Dim ptr As Integer = 0

            hasError = False
            Do
                If ptr = temp.Length OrElse temp(ptr) = " " Then
                    If temp.Substring(words, ptr - words).Trim <> "" Then result = result & "<address>" & xmlEsc(temp.Substring(words, ptr - words).Trim) & "</address>"
                    words = ptr + 1
                End If
                ptr = ptr + 1
            Loop Until ptr = temp.Length + 1
        End If

        Return result
    End Function

    ''' <summary>
    ''' Replaces &lt;, &gt;, &amp;, quote and apostrophe with XML entities so values can sit inside
    ''' element text.
    ''' </summary>
    Private Function xmlEsc(text As String) As String
        Return System.Security.SecurityElement.Escape(text)
    End Function

    ''' <summary>
    ''' Server-relative home used in the FTP user request; it must keep the same path as orgFTPpath,
    ''' which puts optPCSServer in front.
    ''' </summary>
    Friend Function orgDirectory(orgId As String) As String
        Return "/httpdocs/lanvadex/PCS_Data/" & orgId
    End Function

    Friend Function orgFTPpath(orgID As String) As String
        Return optPCSServer & "/httpdocs/lanvadex/PCS_Data/" & orgID
    End Function
End Module
End Namespace
