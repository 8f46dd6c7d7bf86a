Imports System.IO
Imports Xunit

''' <summary>
''' One test a job of the slide-show maker, through its own screens, on a folder of
''' images made in a sandbox. The tests share the program's module state, so they run one at a time.
''' </summary>
<Collection("PhotoCompShowMaker")>
Public Class ShowMakerJobs

    Private root, images As String

    ''' <summary>A sandbox with a folder of three images, a note and no recent competitions.</summary>
    Private Sub makeImageFolder()
        root = newSandbox()
        inProcess = False
        RecentCompList.Clear()
        currComp = Nothing
        images = Directory.CreateDirectory(Path.Combine(root, "holiday")).FullName
        For Each name In {"b_sunset_over_the_bay.jpg", "IMG_0042.jpg", "a_harbour_lights.jpg"}
            Using bmp As New Bitmap(64, 48)
                bmp.Save(Path.Combine(images, name), Imaging.ImageFormat.Jpeg)
            End Using
        Next
        ' A file that is not an image, without an extension, makes no entry.
        File.WriteAllText(Path.Combine(images, "README"), "holiday 2024")
    End Sub

    ''' <summary>The menu (with no competition to open), then the show made from the folder.</summary>
    Private Function makeShow() As frmAction
        Dim menu As New frmAction
        Using New DialogAnswers("Cancel", images & "|OK")
            showInProgram(menu)
            whenShown(Of frmMakeComp)(Sub(frm)
                                          frm.txtCompName.Text = "holiday pictures"
                                          frm.txtFirstName.Text = "Ann"
                                          frm.txtLastName.Text = "Able"
                                          frm.chkMakeTitles.Checked = True
                                          frm.cmdCreate.PerformClick()
                                      End Sub)
            menu.cmdMakeFromDir.PerformClick()
        End Using
        Return menu
    End Function

    <Fact>
    Public Sub TheLauncherShowsTheMenuWithTheRecentCompetitionOpen()
        makeImageFolder()
        Dim comp As clsCompetition = makeCompetition(Path.Combine(root, "comp"))
        RecentCompList.Add(New clsRecentComp(Nothing) With {.Path = comp.CompFilePath, .Name = comp.Name, .LastUsedDate = Now})
        exportProperties(RecentCompList, recentCompsFile)
        RecentCompList.Clear()
        currComp = Nothing
        Dim launcher As New frmPhotoCompShowMaker
        launcher.Show()
        pump()
        Dim menu As frmAction = Application.OpenForms.OfType(Of frmAction).Single()
        Assert.Equal("Test Salon", currComp.Name)
        Assert.Equal(comp.CompFilePath, CType(menu.cboComps.SelectedItem, clsRecentComp).Path)
        Assert.True(menu.cmdEditTitles.Enabled)
        Assert.True(menu.cmdSetSequence.Enabled)
        Assert.False(menu.lblDebug.Visible)
        CloseMainForm(True)
    End Sub

    <Fact>
    Public Sub CreateFromFolderMakesAShowWithAnEntryPerImageTitledFromItsName()
        makeImageFolder()
        Dim menu As frmAction = makeShow()
        Assert.True(menu.cmdSetSequence.Enabled)
        Assert.Equal("Holiday Pictures", CType(menu.cboComps.SelectedItem, clsRecentComp).Name)
        ' Choosing the folder again and cancelling at the overwrite prompt keeps the open show.
        Using New DialogAnswers(images & "|OK", "Cancel")
            menu.cmdMakeFromDir.PerformClick()
        End Using
        Assert.Equal("Holiday Pictures", currComp.Name)
        CloseMainForm(True)

        Assert.True(importCompetition(Path.Combine(images, "Images.pcss")))
        Assert.Equal("Holiday Pictures", currComp.Name)
        Dim owner As clsEntrant = currEntrantList.Single()
        Assert.Equal("Ann Able", owner.ShortName)
        Dim entries = owner.MediumList(0).ClassList(0).EntryList
        Assert.Equal({"a_harbour_lights.jpg", "b_sunset_over_the_bay.jpg", "IMG_0042.jpg"}, entries.Select(Function(e) e.ImageFileName))
        Assert.Equal({"A Harbour Lights", "B Sunset over the Bay", ""}, entries.Select(Function(e) e.Text))
        Assert.Equal({1, 2, 3}, entries.Select(Function(e) e.SeqNo))
    End Sub

    <Fact>
    Public Sub TheSequenceAndTitlesAreSetImagesRemovedAndFinishSavesThem()
        makeImageFolder()
        Dim menu As frmAction = makeShow()
        ' Sequence by dragging titles in a list: the last image moves to the top.
        whenShown(Of frmSeqMethod)(Sub(frm) frm.cmdList.PerformClick())
        whenShown(Of frmResequence)(Sub(frm)
                                        frm.lstItems.SelectedIndex = 2
                                        frm.cmdUp.PerformClick()
                                        frm.cmdUp.PerformClick()
                                        frm.cmdApply.PerformClick()
                                    End Sub)
        menu.cmdSetSequence.PerformClick()
        ' Edit: the second image (the sunset) goes, the first gets a title.
        menu.cmdEditTitles.PerformClick()
        pump()
        Dim edit As frmEdit = Application.OpenForms.OfType(Of frmEdit).Single()
        edit.dgvEdit.Rows.RemoveAt(2)
        edit.dgvEdit.Rows(0).Cells("colTitle").Value = "Harbour at Dusk"
        edit.cmdApply.PerformClick()
        pump()
        menu.cmdFinish.PerformClick()
        pump()

        Assert.True(importCompetition(Path.Combine(images, "Images.pcss")))
        Dim entries = currEntrantList.Single().MediumList(0).ClassList(0).EntryList
        Assert.Equal({"IMG_0042.jpg", "a_harbour_lights.jpg"}, entries.Select(Function(e) e.ImageFileName))
        Assert.Equal({"Harbour at Dusk", "A Harbour Lights"}, entries.Select(Function(e) e.Text))
        Assert.Equal({1, 2}, entries.Select(Function(e) e.SeqNo))
    End Sub

End Class
