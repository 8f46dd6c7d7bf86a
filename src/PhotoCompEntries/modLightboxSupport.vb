Option Strict On
Imports System.Drawing
Imports System.Windows.Forms

''' <summary>
''' Selection state shared by all lightbox thumbnails. Display order comes from lbSeqNo, not list
''' position, and lbSelectedElements should never hold an element twice.
''' </summary>
Module modLightboxSupport
    ''' <summary>
    ''' What a lightbox click assigns (optLBAssign); the caption shows the matching mark.
    ''' </summary>
    Friend Enum LBASSIGNMENT
        AWARD = 0
        SCORE = 1
        HELD = 2
        RANK = 3
        ACCEPT = 4
    End Enum
    Public Delegate Sub lbSelectionClearedDelegate()
    Public Delegate Sub lbElemsSelectedDelegate(elem As clsLightBoxElement)
    Public Delegate Sub lbElemsDeSelectedDelegate(elem As clsLightBoxElement)
    Friend lastLBelementClicked As clsLightBoxElement
    Friend lbElements As New List(Of clsLightBoxElement)
    Friend lbSelectedElements As New List(Of clsLightBoxElement)
    Friend lbElemsSelected As lbElemsSelectedDelegate = Nothing
    Friend lbElemsDeSelected As lbElemsDeSelectedDelegate = Nothing
    Friend lbSelectionCleared As lbSelectionClearedDelegate = Nothing

    Friend usingWeb As Boolean = False
    Friend Sub lbElementMouseDown(elem As clsLightBoxElement, shiftKey As Boolean, controlKey As Boolean)
        ' True when the click lands on an element that is already selected but is not the anchor.
        ' Such a click clears the selection instead of adding to it.
        Dim deselAll As Boolean = lbSelectedElements.Contains(elem) AndAlso Not elem Is lastLBelementClicked
        If shiftKey Then
            If deselAll Then
                For Each lbe In lbSelectedElements
                    lbe.showUnselected()
                Next
                ' The first selected element becomes the new range anchor before the list is
                ' emptied.
                lastLBelementClicked = lbSelectedElements(0)
                lbSelectedElements.Clear()
                deselAll = False
            End If
            ' With no anchor the range starts at the first element. This indexes lbElements, so at
            ' least one element must exist.
            If lastLBelementClicked Is Nothing Then lastLBelementClicked = lbElements(0)
            'now extend the selection between these two events.
            Dim lower As clsLightBoxElement = lastLBelementClicked
            Dim higher As clsLightBoxElement = elem
            If lower.lbSeqNo > higher.lbSeqNo Then
                higher = lastLBelementClicked
                lower = elem
            End If
            For Each lbe In lbElements
                ' Elements that are already selected are skipped, so the range adds no duplicates.
                If lbe.lbSeqNo >= lower.lbSeqNo And lbe.lbSeqNo <= higher.lbSeqNo And Not lbSelectedElements.Contains(lbe) Then
                    setElem(lbe, deselAll)
                End If
            Next
        ElseIf controlKey Then
            setElem(elem, lbSelectedElements.Contains(elem))
        ElseIf lbSelectedElements.Count = 1 Then
            'If one is already selected
            setElem(lbSelectedElements(0), True) 'deselect the already selected one

            ' Clicking the anchor again leaves it deselected, so a plain click toggles a single
            ' selection.
            If Not elem Is lastLBelementClicked Then 'unless the new one is clicked again in which case we toggle it
                setElem(elem, False)
            End If
            deselAll = False
        Else
            For Each lbe In lbSelectedElements
                lbe.showUnselected()
            Next
            lbSelectedElements.Clear()
            setElem(elem, False)
        End If
        ' A clearing click leaves no anchor, so the callback below may receive Nothing.
        lastLBelementClicked = CType(IIf(deselAll, Nothing, elem), clsLightBoxElement)
        If lbElemsSelected IsNot Nothing Then
            lbElemsSelected(lastLBelementClicked)
        End If
    End Sub

    Private Sub setElem(lbe As clsLightBoxElement, deselect As Boolean)
        If deselect Then
            lbSelectedElements.Remove(lbe)
            lbe.showUnselected()
            Return
        End If
        lbSelectedElements.Add(lbe)
        lbe.showSelected()
    End Sub

    Friend Sub lbElementMouseUp(mousePos As Point)
        'only if a selection has been made with ctrl or shift click
        If lbSelectedElements.Count > 0 Then
            Dim insertPoint As Integer = -1
            'find first element to the right and down
            For i = 0 To lbElements.Count - 1
                'dont look at first click element
                If Not lbElements(i) Is lastLBelementClicked Then
                    Dim grp As GroupBox = lbElements(i).frame
                    ' Picks the first element in list order whose frame holds the drop point or
                    ' starts below it. This relies on lbElements running in display order and on
                    ' mousePos using the frames' coordinates.
                    If grp.Bounds.Contains(mousePos) Or grp.Top > mousePos.Y Then
                        insertPoint = i
                        Exit For
                    End If
                    grp = Nothing
                End If
            Next
            ' With no insert point the group goes after the last list element's lbSeqNo, which
            ' relies on that element holding the highest number.
            Dim seqNo As Integer = 0
            If insertPoint > -1 Then
                ' Example: two elements are selected and dropped on the one with lbSeqNo 5. It and
                ' every later element move up by 2, and the dropped pair take 5 and 6. Numbers are
                ' not repacked, so gaps can remain.
                seqNo = lbElements(insertPoint).lbSeqNo
                For i = insertPoint To lbElements.Count - 1
                    'now move all later sequence nos along
                    lbElements(i).lbSeqNo += lbSelectedElements.Count
                Next
            Else
                'draging at end of list past last image
                seqNo = lbElements(lbElements.Count - 1).lbSeqNo + 1
            End If

            'Now apply new seq nos into released group
            For Each lbe In lbSelectedElements
                ' Dropped elements are numbered in the order they were selected, not their former
                ' order.
                lbe.lbSeqNo = seqNo
                seqNo += 1
            Next

        End If
        'and deselect all
        lbDeselectAll()
    End Sub

    ''' <summary>
    ''' Also runs after every drop, and notifies lbSelectionCleared.
    ''' </summary>
    Friend Sub lbDeselectAll()
        For Each lbe In lbSelectedElements
            lbe.showUnselected()
        Next
        lbSelectedElements.Clear()
        If lbSelectionCleared IsNot Nothing Then
            lbSelectionCleared()
        End If
    End Sub
End Module
