' Shows each entry of imageSet as a thumbnail frame in a scrolling panel where the user can
' reorder frames, mark entries for deletion, and change the thumbnail size and caption. Load
' restores the saved size and caption options while inProcess is set. Shown builds the frames
' through loadImages and then hooks the selection callbacks. Each later change goes through
' setPanel, which sorts lbElements and lays the frames out in rows. Apply deletes the marked
' entries, renumbers the remaining ones in their displayed order, re-sorts imageSet and saves the
' options, while Cancel sets abort so that an image load still running stops.
Option Compare Text

Public Class frmLightboxSorter
    ''' <summary>
    ''' Frame sizes are square sizes in pixels, and cGutter is the gap in pixels between frames and
    ''' at the panel's left edge.
    ''' </summary>
    Private Const cSmallFrameSize As Integer = 90
    Private Const cMediumFrameSize As Integer = 120
    Private Const cMediumLargeSize As Integer = 180
    Private Const cGutter As Integer = 5

    Private WithEvents lbElem As clsLightBoxElement
    Private recordsToDelete As Collection = New Collection
    Private frameSize As Integer = cSmallFrameSize
    Private imagesLoaded As Boolean = False
    ''' <summary>
    ''' Flips on every CheckedChanged event from either radio group, so that only every other event
    ''' does any work.
    ''' </summary>
    Private secondChange As Boolean = False
    ''' <summary>
    ''' Set by Cancel and checked by loadImages on each pass, so a Cancel click handled inside
    ''' DoEvents stops the load.
    ''' </summary>
    Private abort As Boolean = False
    ''' <summary>
    ''' While True, the radio handlers skip their redraw, so setting the buttons from saved options
    ''' does not redraw anything.
    ''' </summary>
    Private inProcess As Boolean = False
    Private lastElementClicked As clsLightBoxElement

    Private Sub frmLightbox_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Size = My.Computer.Screen.WorkingArea.Size
        ' Deletions marked in an earlier lightbox that was cancelled are not carried into this one.
        entriesForDeletion.Clear()
        ' Centres the progress panel over pnlBase; for example, a Left of 10, a width of 800 and a
        ' progress width of 300 give 10 + 250 = 260.
        pnlProgress.Left = pnlBase.Left + ((pnlBase.Width - pnlProgress.Width) / 2)
        lblClass.Text = currClass.Name
        inProcess = True
        ' An unrecognised saved value leaves the designer's checked button and the small frame
        ' size.
        Select Case optLightboxThumbsize.ToLower
            Case "small"
                btnThumbSmall.Checked = True
                frameSize = cSmallFrameSize
            Case "medium"
                btnThumbMedium.Checked = True
                frameSize = cMediumFrameSize
            Case "large"
                btnThumbLarge.Checked = True
                frameSize = cMediumLargeSize
        End Select
        Select Case optLightboxCaptions.ToLower
            Case "photographer"
                btnShowEntrant.Checked = True
            Case "club"
                btnShowClub.Checked = True
            Case "filename"
                btnShowFileName.Checked = True
        End Select
        inProcess = False
        setToolTips()
    End Sub

    Private Sub frmLightbox_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Try
            ' The form stays disabled while the images load, and Finally re-enables it even when
            ' abort causes an early exit.
            Enabled = False
            abort = False
            loadImages()
            ' After a Cancel during loading, the buttons stay disabled and the selection callbacks
            ' are not hooked.
            If abort Then Exit Sub
            cmdApply.Enabled = True
            cmdReset.Enabled = True
            ' The selection callbacks are hooked only once all elements exist.
            lbElemsSelected = AddressOf elemsSelected
            lbSelectionCleared = AddressOf selectionCleared
        Catch ex As Exception
            Throw
        Finally
            Enabled = True
        End Try
    End Sub

    Private Sub cmdApply_Click(sender As System.Object, e As System.EventArgs) Handles cmdApply.Click
        ' Only here are the entries collected by Delete actually removed; until Apply, they are
        ' only hidden from the lightbox.
        For Each entry As clsEntry In entriesForDeletion
            entry.delete(True, False)
        Next
        ' The list order left by setPanel's sort becomes the 1-based sequence, so the element at
        ' index 0 gets sequence number 1.
        For seq As Integer = 0 To lbElements.Count - 1
            lbElements(seq).setEntrySequence(seq + 1)
        Next
        ' Re-sorts imageSet by sequence number so that its order matches the new sequence.
        clsEntry.setSortKey(cskSeqNo)
        _imageSet.Sort()

        ' The chosen size and caption are saved only on Apply, never on Cancel.
        If btnThumbSmall.Checked Then optLightboxThumbsize = "small"
        If btnThumbMedium.Checked Then optLightboxThumbsize = "medium"
        If btnThumbLarge.Checked Then optLightboxThumbsize = "large"
        If btnShowEntrant.Checked Then optLightboxCaptions = "photographer"
        If btnShowClub.Checked Then optLightboxCaptions = "club"
        If btnShowFileName.Checked Then optLightboxCaptions = "filename"
        Close()
    End Sub

    Private Sub cmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click
        abort = True
        Close()
    End Sub

    Private Sub cmdReset_Click(sender As System.Object, e As System.EventArgs) Handles cmdReset.Click
        ' Each remaining element gets back its original number, and the refresh-only redraw
        ' re-sorts the frames and moves them back into place; deleted frames stay gone.
        resetSequence()
        setPanel(True, True)
        cmdReset.Enabled = False
    End Sub

    Private Sub resetSequence()
        For Each lbElement As clsLightBoxElement In lbElements
            lbElement.resetSeqNo()
        Next
    End Sub

    Private Sub elemsSelected()
        ' Delete is enabled only while at least one element is selected.
        cmdDelete.Enabled = lbSelectedElements.Count > 0
    End Sub

    Private Sub selectionCleared()
        setPanel(True, True)
        cmdDelete.Enabled = False
    End Sub

    Private Sub loadImages()
        enableform(False)
        lbElements.Clear()
        progressBar.Maximum = imageSet.Count
        progressBar.Value = 0
        lblProgress.Text = "Loading " & setPlural(imageSet.Count, "image", "", True, False)
        pnlProgress.Visible = True
        Refresh()
        For imageIndex As Integer = 0 To _imageSet.Count - 1
            ' DoEvents below lets a Cancel click run between images, and this check then ends the
            ' load.
            If abort Then Exit Sub
            Dim newElement As New clsLightBoxElement(Me, _imageSet(imageIndex), frameSize, Me.BackColor, Color.Gray, False)
            AddHandler newElement.lightboxElementMouseDown, AddressOf lbElementMouseDown
            AddHandler newElement.lightboxElementMouseUp, AddressOf lbElementMouseUp
            ' The starting sequence number is the entry's 1-based position in imageSet, which is
            ' what the sort in setPanel orders by unless it is changed later.
            newElement.lbSeqNo = imageIndex + 1
            lbElements.Add(newElement)
            progressBar.Value += 1
            Application.DoEvents()
        Next
        ' A full redraw (refresh False) clears the panel and shows every new frame.
        setPanel(True)
    End Sub

    Private Sub setPanel(Optional setProgressBar As Boolean = True, Optional refresh As Boolean = False)
        enableform(False)
        Dim xLocation As Integer
        Dim yLocation As Integer

        Dim yOff As Integer
        ' AutoScrollPosition reads back negative, so yOff holds the positive scroll offset, which
        ' is the form the setter expects when it is restored after layout.
        Dim panelScroll As Point = pnlBase.AutoScrollPosition
        yOff = -1 * panelScroll.Y

        ' In refresh mode the existing frame controls are kept and only moved; otherwise they are
        ' removed and shown again later.
        If Not refresh Then pnlBase.Controls.Clear()

        lbElements.Sort()

        xLocation = cGutter
        yLocation = 0

        If setProgressBar Then
            progressBar.Maximum = lbElements.Count
            progressBar.Value = 0
            pnlProgress.Visible = True
            lblProgress.Text = "Showing " & setPlural(lbElements.Count, "image", "", True, False)
        End If
        ' Hiding the panel while frames move avoids redrawing after each move.
        pnlBase.Visible = False
        Me.Cursor = Cursors.WaitCursor
        Me.Refresh()

        For Each lbElement As clsLightBoxElement In lbElements
            ' For example, with frameSize 90, a gutter of 5 and a panel width of 400, frames go at
            ' x = 5, 100, 195 and 290. The next x would be 385, and 385 + 95 > 400, so the row
            ' wraps and y grows by 95.
            lbElement.setLocation(xLocation, yLocation)
            xLocation += (frameSize + cGutter)
            If xLocation + frameSize + cGutter > pnlBase.Width Then
                xLocation = cGutter
                yLocation += (frameSize + cGutter)
            End If
            If Not refresh Then
                lbElement.resizeFrame(frameSize)
                lbElement.setCaption(btnShowEntrant.Checked, btnShowClub.Checked, btnShowFileName.Checked)
                lbElement.show()
            End If
            ' Keeps the form responsive while many frames are placed.
            Application.DoEvents()
            If setProgressBar Then progressBar.Value += 1
        Next
        pnlBase.AutoScrollPosition = New Point(0, yOff)
        pnlBase.Visible = True
        pnlProgress.Visible = False
        Me.Cursor = Cursors.Default
        enableform(True)
    End Sub

    Private Sub cmdDelete_Click(sender As System.Object, e As System.EventArgs) Handles cmdDelete.Click
        ' Each selected entry is queued once, its element is dropped from lbElements, and its
        ' frame is removed.
        For Each selectedElement2Delete As clsLightBoxElement In lbSelectedElements
            If Not entriesForDeletion.Contains(selectedElement2Delete.entry) Then
                entriesForDeletion.Add(selectedElement2Delete.entry)
            End If
            lbElements.Remove(selectedElement2Delete)
            selectedElement2Delete.remove()
        Next
        resetDeleteButton()
        ' Moves the remaining frames into the gap left by the removed ones.
        setPanel(True, True)
    End Sub

    Private Sub resetDeleteButton()
        cmdDelete.Enabled = False
        If Not lastElementClicked Is Nothing Then
            lastElementClicked.showUnselected()
        End If
        lastElementClicked = Nothing
    End Sub

    ''' <summary>
    ''' Handles the CheckedChanged event of the frame size radio buttons
    ''' </summary>
    Private Sub btnThumb_CheckedChanged(sender As Object, e As System.EventArgs) Handles btnThumbSmall.CheckedChanged, btnThumbMedium.CheckedChanged, btnThumbLarge.CheckedChanged
        secondChange = Not secondChange 'When one button is selected, another button is de-selected.  We ignore the second event
        If Not inProcess And Not secondChange Then
            ' Starts from the small size unless the medium or large button is checked.
            frameSize = cSmallFrameSize
            If btnThumbMedium.Checked Then frameSize = cMediumFrameSize
            If btnThumbLarge.Checked Then frameSize = cMediumLargeSize
            ' A new frame size resizes and redraws the elements still in the lightbox, in their current order.
            ' setPanel places each frame at its own size before resizing it, so the size is set first.
            For Each lbElement As clsLightBoxElement In lbElements
                lbElement.frameSize = frameSize
            Next
            ' A full redraw, so each frame is resized and its caption reset.
            setPanel(True)
        End If
    End Sub

    ''' <summary>
    ''' Handles the CheckedChanged event of the image caption radio buttons
    ''' </summary>
    Private Sub btnShow_CheckedChanged(sender As Object, e As System.EventArgs) Handles btnShowEntrant.CheckedChanged, btnShowClub.CheckedChanged, btnShowFileName.CheckedChanged
        secondChange = Not secondChange 'When one button is selected, another button is de-selected.  We ignore the second event
        If Not inProcess And Not secondChange Then
            For Each lbElement As clsLightBoxElement In lbElements
                ' Captions are changed in place without moving any frames.
                lbElement.setCaption(btnShowEntrant.Checked, btnShowClub.Checked, btnShowFileName.Checked)
            Next
        End If
    End Sub

    Private Sub setToolTips()
        With ToolTip
            .SetToolTip(pnlBase, "Drag and drop an image to change its sequence in the competition" & vbCr &
                                                   "Click the right mouse button to see the image full-screen")
            .SetToolTip(grpThumb, "Select the size of the images shown below")
            .SetToolTip(grpCaption, "Select the information to be shown as a caption on the images below")
            .SetToolTip(cmdCancel, "Return without changing the sequence or deleting any images")
            .SetToolTip(cmdReset, "Undo any changes you have made to the sequence." & vbCr &
                                                  "Note: deleted images are not shown - click Cancel to restore these")
            .SetToolTip(cmdDelete, "Remove an image from the lightbox. Deleted entries will be removed from the competition when you click Apply")
            .SetToolTip(cmdApply, "Set the entries in the sequence shown on the lightbox and remove any deleted entries from the competition")
        End With
    End Sub

    Private Sub lnkAboutThisPage_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAboutThisPage.LinkClicked
        showAbout("frmLightbox")
    End Sub

    ''' <summary>
    ''' Blocks the option groups and command buttons during a redraw; setPanel calls it with False
    ''' at the start and True at the end.
    ''' </summary>
    Private Sub enableform(tf As Boolean)
        grpThumb.Enabled = tf
        grpCaption.Enabled = tf
        cmdReset.Enabled = tf
        cmdDelete.Enabled = tf
        cmdApply.Enabled = tf
    End Sub

    Public Event lightBoxLoaded()
    ''' <summary>
    ''' The entry list that the lightbox orders, and that Apply sorts in place through its _imageSet
    ''' backing field.
    ''' </summary>
    Public Property imageSet As List(Of clsEntry)
End Class
