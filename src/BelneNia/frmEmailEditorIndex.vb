' Form that indexes the e-mail templates. It shows sections of an HTML help file in a browser
' control, opens an editor form for each message type, lets the user pick logo and signature
' images, and resets customised texts. setMessage cuts sections out of helpText, so it relies on
' the load handler having read that text first. manageCheckBoxes applies setCheckBoxes (refresh)
' or deleteUserText (reset) to every checkbox. A box is Indeterminate and disabled when no custom
' text or image exists, and Unchecked and enabled when one does. Option Compare Text makes the =
' and Select Case name tests case-insensitive.
Option Compare Text

Public Class frmEmailEditorIndex

    ''' <summary>
    ''' Holds the whole help file and stays empty if the file is missing, so every later section
    ''' lookup then reports a missing section.
    ''' </summary>
    Private helpText As String = ""
    ''' <summary>
    ''' Signature for the per-checkbox operation that manageCheckBoxes runs over every checkbox.
    ''' </summary>
    Private Delegate Sub chkControl(chk As CheckBox)

    Private Sub frmIndex_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim helpFile = commonHelpPath("frmEmailEditorIndex.htm")
        If Not FileIO.FileSystem.FileExists(helpFile) Then
            With wbInfo
                .Navigate("about:blank")
                .Document?.Write("")
                .DocumentText = "Missing help file"
            End With
        Else
            helpText = FileIO.FileSystem.ReadAllText(helpFile)
            setMessage("Intro")
        End If

        ' Brings the checkbox and picture states in line with the files and options as they are on
        ' disk when the form opens.
        manageCheckBoxes(AddressOf setCheckBoxes)

    End Sub

    Private Sub setMessage(type As String)

        Dim msg As String = ""

        ' For type "Intro" the section starts after "<!-- Intro -->" and runs to the next "<!--
        ' end -->"; both searches ignore case.
        Dim begin = "<!-- " + type + " -->"
        Dim endMarker = "<!-- end -->"

        Dim lstart = helpText.IndexOf(begin, StringComparison.OrdinalIgnoreCase)
        If lstart = -1 Then
            msg = "Missing " + type + " section"
        Else
            ' Moves past the start marker so the marker itself is not part of the shown text.
            lstart += begin.Length
            ' Searching from lstart finds the end marker that belongs to this section, not one
            ' from an earlier section.
            Dim lEnd = helpText.IndexOf(endMarker, lstart, StringComparison.OrdinalIgnoreCase)
            If lEnd = -1 Then
                msg = "Missing end for " + type + " section"
            Else
                ' The length leaves out the one character just before the end marker: with lstart
                ' 100 and lEnd 150 it takes 49 characters, indices 100 to 148.
                msg = helpText.Substring(lstart, lEnd - lstart - 1)
            End If

            ' The stylesheet is read and the page is wrapped whenever the start marker exists, so
            ' even the missing-end message is styled.
            Dim stl = FileIO.FileSystem.ReadAllText(commonHelpPath("StyleSheet.css"))
            msg = "<html><head><style>" + stl + "</style></head><body><div id=""wrapper"">" + msg + "</div><body></html>"
        End If

        With wbInfo
            .Navigate("about:blank")
            .Document?.Write("")
            .DocumentText = msg
        End With

    End Sub

    Private Sub cmdReturn_Click(sender As Object, e As EventArgs) Handles cmdReturn.Click

        closeAllowClose = True
        Me.Close()

    End Sub

    Private Sub lnkInfo_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) _
  Handles lnkAcknowledgement.LinkClicked,
            lnkCertificate.LinkClicked,
            lnkAwardWinners.LinkClicked,
            lnkFooter.LinkClicked,
            lnkInvitation.LinkClicked,
            lnkLogo.LinkClicked,
            lnkMissingImages.LinkClicked,
            lnkNoPayment.LinkClicked,
            lnkReminder.LinkClicked,
            lnkResults_All.LinkClicked,
            lnkResults_Awards.LinkClicked,
            lnkResults_NoAcceptance.LinkClicked,
            lnkResults_NonAwards.LinkClicked,
            lnkSignature.LinkClicked,
            lnkSignOff.LinkClicked,
            lnkUnreadable.LinkClicked,
            lnkUnderpayment.LinkClicked,
            lnkWithdrawnFee.LinkClicked,
            lnkWithdrawnMissing.LinkClicked

        ' The section type is the link's name without "lnk": lnkResults_All gives "Results_All",
        ' so the help file needs a "<!-- Results_All -->" marker; sender is read late-bound.
        setMessage(sender.name.replace("lnk", ""))

    End Sub

    ''' <summary>
    ''' This link is named with "lnl", so removing "lnk" would not give its type, and the type is
    ''' passed directly.
    ''' </summary>
    Private Sub lnlMissingPrints_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnlMissingPrints.LinkClicked
        setMessage("MissingPrints")
    End Sub

    Private Sub cmdLogo_Click(sender As Object, e As EventArgs) Handles cmdLogo.Click

        getImage("Logo")

    End Sub
    Private Sub cmdSignature_Click(sender As Object, e As EventArgs) Handles cmdSignature.Click

        getImage("Signature")

    End Sub
    ''' <summary>
    ''' "Logo" updates the logo option and picture; any other value updates the signature.
    ''' </summary>
    Private Sub getImage(imgType As String)

        Dim fd As New OpenFileDialog With {
            .Title = "Select your " & imgType & " file which must be correctly sized.",
            .Filter = "jpg;gif;png|*.jpg;*.jpeg;*gif;*.png",
            .CheckFileExists = True
        }

        ' Any result other than Cancel is treated as a chosen file.
        If fd.ShowDialog() <> DialogResult.Cancel Then

            If imgType = "Logo" Then
                optEmailLogo = fd.FileName
                ' The previous image is disposed before it is replaced, which releases the file
                ' that Image.FromFile keeps open.
                If picLogo.Image IsNot Nothing Then picLogo.Image.Dispose()
                picLogo.Image = Image.FromFile(optEmailLogo)
                ' A newly chosen image gives the same Unchecked, enabled state that setCheckBoxes
                ' gives when the image file exists.
                chkLogo.CheckState = CheckState.Unchecked
                chkLogo.Enabled = True
            Else
                optEmailSignature = fd.FileName
                If picSignature.Image IsNot Nothing Then picSignature.Image.Dispose()
                picSignature.Image = Image.FromFile(optEmailSignature)
                chkSignature.CheckState = CheckState.Unchecked
                chkSignature.Enabled = True
            End If

            fd = Nothing

            ' Saves the new image path to the options file straight away.
            exportApplicationSpecific_Options(appFamilyFolder("Application-Specific_options.xml"))

        End If

    End Sub

    Private Sub cmdEditFooter_Click(sender As Object, e As EventArgs) Handles cmdFooter.Click,
                                                                              cmdSignoff.Click
        Dim frm As New frmEmailEditor
        With frm
            ' The button name without "cmd" is the message type, so cmdFooter gives "Footer" and
            ' cmdSignoff gives "Signoff"; these editors are opened with no subject field.
            .messageType = sender.name.replace("cmd", "")
            .showSubject = False
        End With

        showForm(frm, False)

    End Sub

    Private Sub cmdEditAny_Click(sender As Object, e As EventArgs) Handles cmdAcknowledgement.Click,
                                                                           cmdAwardWinners.Click,
                                                                           cmdCertificate.Click,
                                                                           cmdInvitation.Click,
                                                                           cmdMissingImages.Click,
                                                                           cmdMissingPrints.Click,
                                                                           cmdNoPayment.Click,
                                                                           cmdReminder.Click,
                                                                           cmdResults_All.Click,
                                                                           cmdResults_Awards.Click,
                                                                           cmdResults_NoAcceptance.Click,
                                                                           cmdResults_NonAwards.Click,
                                                                           cmdUnreadable.Click,
                                                                           cmdUnderPayment.Click,
                                                                           cmdWithdrawnFee.Click,
                                                                           cmdWithdrawnMissing.Click
        Dim frm As New frmEmailEditor
        frm.messageType = sender.name.replace("cmd", "")
        showForm(frm, True)

        ' Refreshed after showForm returns, because the editor may have created a text file that
        ' should now enable its checkbox.
        manageCheckBoxes(AddressOf setCheckBoxes)

    End Sub

    Private Sub cmdReset_Click(sender As Object, e As EventArgs) Handles cmdReset.Click

        manageCheckBoxes(AddressOf deleteUserText)

    End Sub

    ''' <summary>
    ''' Only direct children of the three containers are visited, so a checkbox nested deeper is
    ''' neither refreshed nor reset.
    ''' </summary>
    Private Sub manageCheckBoxes(op As chkControl)

        For Each ctl As Control In grpElements1.Controls
            If TypeOf ctl Is CheckBox Then
                op(CType(ctl, CheckBox))
            End If
        Next

        For Each ctl As Control In grpElements2.Controls
            If TypeOf ctl Is CheckBox Then
                op(CType(ctl, CheckBox))
            End If
        Next

        For Each ctl As Control In pnlLogo.Controls
            If TypeOf ctl Is CheckBox Then
                op(CType(ctl, CheckBox))
            End If
        Next

    End Sub

    Private Sub setCheckBoxes(chk As CheckBox)

        ' Starts each box as "no custom content"; the cases below enable it only when the matching
        ' file exists.
        chk.CheckState = CheckState.Indeterminate
        chk.Enabled = False

        Select Case chk.Name
            Case "chkLogo"
                If FileIO.FileSystem.FileExists(optEmailLogo) Then
                    chk.CheckState = CheckState.Unchecked
                    If picLogo.Image IsNot Nothing Then picLogo.Image.Dispose()
                    picLogo.Image = Image.FromFile(optEmailLogo)
                    chk.Enabled = True
                End If
            Case "chkSignature"
                If FileIO.FileSystem.FileExists(optEmailSignature) Then
                    If picSignature.Image IsNot Nothing Then picSignature.Image.Dispose()
                    picSignature.Image = Image.FromFile(optEmailSignature)
                    chk.CheckState = CheckState.Unchecked
                    chk.Enabled = True
                End If
            Case Else
                ' Custom text boxes depend only on the base .txt file; language variants do not
                ' affect the state.
                If FileIO.FileSystem.FileExists(getFileName(chk) + ".txt") Then
                    chk.CheckState = CheckState.Unchecked
                    chk.Enabled = True
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Only boxes the user has ticked are reset, so Unchecked boxes keep their files and
    ''' Indeterminate ones have nothing to remove.
    ''' </summary>
    Private Sub deleteUserText(chk As CheckBox)

        If chk.CheckState = CheckState.Checked Then
            Select Case chk.Name
                ' For images only the stored path and picture are cleared; the image file itself
                ' is not deleted.
                Case "chkLogo", "chkSignature"
                    If chk.Name = "chkLogo" Then
                        optEmailLogo = ""
                        picLogo.Image = Nothing
                    Else
                        optEmailSignature = ""
                        picSignature.Image = Nothing
                    End If
                    chk.CheckState = CheckState.Indeterminate
                    chk.Enabled = False
                    ' Writes the cleared path to the options file so the image stays removed the
                    ' next time the form loads.
                    exportApplicationSpecific_Options(appFamilyFolder("Application-Specific_options.xml"))
                Case Else
                    Dim base = getFileName(chk)
                    If FileIO.FileSystem.FileExists(base + ".txt") Then
                        ' Files go to the recycle bin, and only removing the base .txt file
                        ' changes the checkbox state.
                        FileIO.FileSystem.DeleteFile(base + ".txt", FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
                        chk.CheckState = CheckState.Indeterminate
                        chk.Enabled = False
                    End If
                    ' Language variants are removed even when the base file no longer exists.
                    If FileIO.FileSystem.FileExists(base + "_de.txt") Then FileIO.FileSystem.DeleteFile(base + "_de.txt", FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
                    If FileIO.FileSystem.FileExists(base + "_es.txt") Then FileIO.FileSystem.DeleteFile(base + "_es.txt", FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
                    If FileIO.FileSystem.FileExists(base + "_fr.txt") Then FileIO.FileSystem.DeleteFile(base + "_fr.txt", FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
                    If FileIO.FileSystem.FileExists(base + "_it.txt") Then FileIO.FileSystem.DeleteFile(base + "_it.txt", FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
            End Select
        End If

    End Sub

    Private Function getFileName(chk As CheckBox) As String

        ' Removes the "chk" prefix, so chkReminder maps to Email_Text\Reminder under
        ' currComp.directory; callers add ".txt" or a language suffix.
        Return IO.Path.Combine(currComp.directory, "Email_Text\" + chk.Name.Substring(3))

    End Function

End Class
