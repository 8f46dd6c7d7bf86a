' Main action form: on display it fills the recent-competitions combo and disables title editing
' and sequencing until the competitionRead event reports a loaded competition. The buttons open
' the options form, build a competition file from an image folder, pick a sequencing method for
' the current class, or open the title editor. Finish saves entrant data and options, then closes
' the main form. Option Compare Text makes string comparisons case-insensitive, so the sequence
' method codes below also match "k", "d" and "l".
Option Compare Text
Public Class frmAction

    Private Sub frmAction_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown

        lblVersion.Text = getApplicationVersion()
        ' Attaching the handler here means every later competition read re-enables the two buttons
        ' and refreshes the debug label.
        AddHandler competitionRead, AddressOf competitionReadHandler
        ' Nothing to edit or sequence, and no debug mode to show, until a competition is read.
        lblDebug.Visible = optDebug
        enableForm(False)
        setRecentCompetitonsCombo(cboComps, lblStatus, ToolTip, True, Nothing)
        bypassSaveCurrent = True

        setToolTips()

    End Sub
    Private Sub competitionReadHandler()

        lblDebug.Visible = optDebug
        enableForm(True)

    End Sub
    Private Sub cmdFinish_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdFinish.Click

        ' Entrant data and options are written before the main form is closed.
        saveEntrantData(lblStatus, Nothing)
        exportPCSoptions(Nothing)
        CloseMainForm(True)

    End Sub

    Private Sub cmdPrefOptions_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdPrefOptions.Click

        showForm(New frmUpdateOptionsBase, True)
        ' The options form may have changed settings, so the combo and the debug label are
        ' refreshed after it closes.
        setRecentCompetitonsCombo(cboComps, lblStatus, ToolTip, False, Nothing)
        lblDebug.Visible = optDebug

    End Sub

    Private Sub cmdMakeFromDir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdMakeFromDir.Click

        Dim dir As String

        ' An empty folder path ends the handler without doing anything.
        dir = getFolder("Select the folder containing the images", False, "")
        If dir <> "" Then
            Dim compFile As String = IO.Path.Combine(dir, "Images.pcss")
            If FileIO.FileSystem.FileExists(compFile) Then
                ' Only Cancel stops here; OK carries on and the existing Images.pcss is replaced.
                Select Case MsgBox("A file called ""Images.pcss"" alrady exists in this folder - overwrite it?", MsgBoxStyle.OkCancel, appTitle)
                    Case MsgBoxResult.Cancel
                        Exit Sub
                End Select
            End If
            ' frmMakeComp works on this new currComp, whose file path is already set to
            ' Images.pcss in the chosen folder.
            currComp = New clsCompetition(Nothing)
            currComp.CompFilePath = compFile
            showForm(New frmMakeComp, True)
            ' If currComp comes back as Nothing, it is not added to the recent list and the
            ' buttons stay as they were.
            If currComp IsNot Nothing Then addToRecentCompList(currComp) : enableForm(True)
        End If

    End Sub

    Private Sub cmdSetSequence_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSetSequence.Click

        Dim seqMethod As Object, frmSeq As frmSeqMethod

        ' The first class of the first medium of the first entrant is always used; an empty list
        ' at any level raises an exception here.
        currMedium = currEntrantList(0).MediumList(0)
        currClass = currMedium.ClassList(0)
        frmSeq = New frmSeqMethod
        showForm(frmSeq, True)
        seqMethod = frmSeq.method
        ' Any value other than K, D or L, such as no choice at all, leaves the sequence unchanged.
        Select Case seqMethod
            Case "K"
                Dim frm As New frmSetEntrySequence
                frm.entries = currClass.EntryList
                frm.lblTitle.Text = currClass.Name & " " & currMedium.Name
                showForm(frm, True)
            Case "D"
                Dim frm As New frmResequence
                frm.lblCaption.Text = "Set the Entry order"
                frm.setFromEntryList(currClass.EntryList, currMedium.isPDI)
                ' The main form is hidden while the dialog is open, and the new order is copied
                ' back into the entry list only after it closes.
                mainForm.Visible = False
                frm.ShowDialog()
                mainForm.Visible = True
                frm.getFromEntryList(currClass.EntryList)
            Case "L"
                Dim frm As New frmLightboxSorter With {
                    .imageSet = currClass.EntryList
                }
                frm.ShowDialog()
        End Select

    End Sub

    Private Sub cmdEditTitles_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdEditTitles.Click

        showForm(New frmEdit, False)

    End Sub

    Private Sub setToolTips()

        With ToolTip
            .SetToolTip(lblPrefOptions, "Lets you change how " & My.Application.Info.Title & " works.")
            .SetToolTip(lblMakeFromDir, "Creates a ""competition"" containing all the image files in a folder." & vbCr &
                                        "The images can then be shown using PhotoCompManager.")
            .SetToolTip(lblSetSequence, "Sets the sequence in which the images will be shown.")
            .SetToolTip(lblEditTitles, "Allows you to edit titles or delete entries from a competition made with ""Create from folder""" & vbCr &
                                       "If the competiton is not shown in the drowdown list above, select ""Browse for competition file"" and locate the .pcss file.")
        End With

    End Sub

    ''' <summary>
    ''' Both link labels open the About box.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked, lnkShowAbout.LinkClicked
        showAbout("")
    End Sub

    ''' <summary>
    ''' Only these two buttons depend on a competition being loaded.
    ''' </summary>
    Private Sub enableForm(tf As Boolean)

        cmdEditTitles.Enabled = tf
        cmdSetSequence.Enabled = tf

    End Sub
End Class
