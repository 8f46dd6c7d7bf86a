Option Compare Text

Imports System.Runtime.InteropServices

Module modFormControl
    Friend Const cEditorPDIFrameHeight As Integer = 120
    Friend Const cEditorNonPDIFrameHeight As Integer = 100
    Friend Const cEditorFrameMargin As Integer = 4
    Friend firstForm As Form    'this is the background form that is shown when there are no child forms.
    Friend WithEvents mainForm As Form
    Friend WithEvents currentForm As Form
    Friend helpForm As frmHelp = Nothing
    Friend welcomeForm As Form = Nothing
    Friend mainformHeightLimit As Integer = 0   '0 = no limit

    Private mainFormClosing As Boolean = False
    Private formStack As Stack = New Stack
    Private formToComplete As Stack = New Stack
    Private mainformBorder As Size

    Private mainformCentrePoint As Point = New Point
    Private closeIterationAction As Boolean = False
    Private closeIteration As Boolean = False
    Friend inProcess As Boolean = False

    Public closeAllowClose As Boolean = False

    Private titleString As String = ""

    'close button to main form
    <DllImport("user32", SetLastError:=True, CharSet:=CharSet.Ansi)>
    Private Function RemoveMenu(ByVal hMenu As IntPtr, ByVal nPosition As Integer, ByVal wFlags As Integer) As IntPtr
    End Function
    <DllImport("user32", SetLastError:=True, CharSet:=CharSet.Ansi)>
    Private Function GetSystemMenu(ByVal hWnd As IntPtr, ByVal bRevert As Boolean) As IntPtr
    End Function
    <DllImport("user32", SetLastError:=True, CharSet:=CharSet.Ansi)>
    Private Function GetMenuItemCount(ByVal hMenu As IntPtr) As Integer
    End Function
    <DllImport("user32", SetLastError:=True, CharSet:=CharSet.Ansi)>
    Private Function DrawMenuBar(ByVal hwnd As IntPtr) As Boolean
    End Function

    Friend Sub showFirstForm(main As Form, first As Form, Optional welcome As Form = Nothing, Optional wizPage As Form = Nothing)

        mainForm = main
        mainForm.IsMdiContainer = True  'mainForm is going to be the multidoc container

        firstForm = first
        welcomeForm = welcome

        mainForm.Text = appTitle

        getMainformGeometry()

        If firstForm IsNot Nothing Then AddHandler firstForm.FormClosing, AddressOf firstFormCloseHandler
        If welcomeForm IsNot Nothing Then
            showForm(welcomeForm)
        Else
            If firstForm IsNot Nothing Then showForm(firstForm)
        End If

    End Sub

    Friend Function showForm(frm As Form, Optional wait As Boolean = False) As DialogResult
        'display the form frm as a document in the multidoc container mainform
        Dim res As DialogResult = DialogResult.None

        ' The previous form is hidden, not closed, so childFormClosed can show it again.
        If currentForm IsNot Nothing Then
            formStack.Push(currentForm)
            currentForm.Hide()
        End If

        currentForm = frm
        currentForm.MdiParent = mainForm
        currentForm.FormBorderStyle = FormBorderStyle.None

        showCurrentForm()

        If wait Then
            waitForFormComplete(frm)
            res = frm.DialogResult
        End If

        Return res

    End Function

    Friend Sub showCurrentForm()

        Dim prevForm As Form = currentForm

        resizeToForm(currentForm)

        If optDebug Then
            'show titles for debugging
            'only concerned with setting the title when this form is opened, not when switching to it
            Dim lastIdx As Integer
            Dim shortName As String

            ' Debug title is a colon path of names. For example, "First:Export:Detail" on
            ' reopening Export cuts to "First" (lastIdx 6, the colon dropped) and becomes
            ' "First:Export".
            shortName = prevForm.Name.Replace("frm", "")
            lastIdx = titleString.LastIndexOf(shortName)
            If lastIdx > 0 Then titleString = titleString.Substring(0, lastIdx - 1).Trim

            If currentForm Is firstForm Then
                titleString = shortName
            Else
                titleString &= ":" & shortName
            End If
            ' A name of just "frm" leaves shortName empty and a trailing colon.
            If titleString.EndsWith(":") Then titleString = titleString.Substring(0, titleString.Length - 1)
            mainForm.Text = titleString

        End If

        ' Docking comes after resizeToForm, which reads frm.Width/Height. Fill would replace them
        ' with the main window's client size.
        prevForm.Dock = DockStyle.Fill
        prevForm.Show()

        centreForm()

        prevForm = Nothing

    End Sub

    Public Sub CloseMainForm(Optional tf As Boolean = True)

        ' Set before Close so firstFormCloseHandler sees it. Invoke is used when called off the UI
        ' thread.
        closeAllowClose = tf
        If mainForm.InvokeRequired Then
            Dim d As New MethodInvoker(AddressOf mainForm.Close)
            mainForm.Invoke(d)
        Else
            mainForm.Close()
        End If
    End Sub

    ''' <summary>
    ''' A user close of the main window is turned into closing the current child with Cancel. That
    ''' steps back one screen instead of ending the app. Only firstForm closing sets mainFormClosing
    ''' and lets the window go.
    ''' </summary>
    Private Sub mainForm_Dismissed(sender As Object, e As FormClosingEventArgs) Handles mainForm.FormClosing
        If e.CloseReason = CloseReason.WindowsShutDown Then
            WindowsShutdown()
        ElseIf e.CloseReason = CloseReason.UserClosing And Not mainFormClosing _
                    And currentForm IsNot Nothing And Not e.Cancel Then
            currentForm.DialogResult = DialogResult.Cancel
            currentForm.Close()
            e.Cancel = True

        End If

    End Sub

    ''' <summary>
    ''' The prompt can be reached twice for one close: once when firstForm itself closes, and again
    ''' when mainForm closes its MDI children. closeIteration makes the second call reuse the first
    ''' answer instead of asking again.
    ''' </summary>
    Friend Sub firstFormCloseHandler(sender As Object, e As FormClosingEventArgs)
        'show warning

        If Not (closeAllowClose And mustComplete = False) Then

            If closeIteration Then
                e.Cancel = closeIterationAction
                ' A refusal clears the flag so the next close asks afresh. An acceptance removes
                ' the handler so later closes pass.
                If closeIterationAction Then
                    closeIteration = False
                Else
                    RemoveHandler firstForm.FormClosing, AddressOf firstFormCloseHandler
                End If
            Else
                If mustComplete Then
                    MsgBox(My.Application.Info.Title & " is saving data - please close the window again", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                    e.Cancel = True
                Else
                    If Not closeAllowClose Then e.Cancel = MsgBox("This will close the application without saving the data", MsgBoxStyle.OkCancel, My.Application.Info.Title) = MsgBoxResult.Cancel

                End If
                closeIteration = True
            End If

            ' Remembered for the repeat call described above.
            closeIterationAction = e.Cancel
        End If

    End Sub

    Private Sub childFormClosed(sender As Object, e As FormClosedEventArgs) Handles currentForm.FormClosed
        ' Set once firstForm closes. The MDI children then close along with mainForm and must not
        ' pop the back-stack.
        If inProcess Then Exit Sub

        If sender Is welcomeForm Then
            ' OK leaves the welcome screen as the background with nothing to go back to. Any other
            ' result moves on to firstForm.
            If welcomeForm.dialogresult = DialogResult.OK Then
                'the welcome form screen remains as the mainform background
                formStack.Clear()
            Else
                showForm(firstForm)
            End If
        ElseIf sender Is firstForm Then
            inProcess = True
            If Not mainFormClosing Then
                mainFormClosing = True
                ' Closed once firstForm has finished closing, so that Mono does not give focus to
                ' a child of a main window that has already gone.
                mainForm.BeginInvoke(New MethodInvoker(AddressOf mainForm.Close))
            End If

        Else
            If formToComplete.Count > 0 Then
                ' Pop only when the closing form is the one being waited on, so an outer
                ' waitForFormComplete keeps waiting.
                If currentForm Is formToComplete.Peek Then formToComplete.Pop()
            End If
            ' Returns to the form that showForm hid. This needs a prior push; Stack.Pop on an
            ' empty stack throws.
            currentForm = formStack.Pop
            showCurrentForm()
            If helpForm IsNot Nothing Then helpForm.Close()
        End If
    End Sub

    Friend Sub waitForFormComplete(waitForm As Form)
        ' A form that closed itself while it was being shown (Mono raises Shown inside Show) is
        ' already complete.
        If waitForm.IsDisposed Then Exit Sub
        formToComplete.Push(waitForm)
        ' DoEvents keeps the UI running while this call blocks. childFormClosed pops waitForm when
        ' it closes, which ends the loop. A nested wait runs inside DoEvents and pops its own form
        ' first, so the top is waitForm again when control returns here.
        Do Until formToComplete.Count = 0 OrElse formToComplete.Peek IsNot waitForm
            ' Under Mono, Application.Exit (after the error report) disposes the forms without
            ' FormClosed, and the quit it posts is taken by DoEvents, so the program ends here.
            If waitForm.IsDisposed Then End
            Application.DoEvents()
        Loop
    End Sub

    Friend Sub disableDismissButton()
        'Note the close button on the form (top right) is really a half off-screen menu!

        Dim sysmenu As IntPtr
        Dim menucount As Integer

        sysmenu = GetSystemMenu(mainForm.Handle, False)
        menucount = GetMenuItemCount(sysmenu)
        ' &H400 makes the position an index. The last item is removed first so index menucount - 2
        ' still refers to the entry before it. Removing the Close item also disables the title bar
        ' X.
        RemoveMenu(sysmenu, menucount - 1, &H400& Or &H2&)
        RemoveMenu(sysmenu, menucount - 2, &H400& Or &H2&)
        ' The title bar is redrawn so the change shows at once.
        DrawMenuBar(mainForm.Handle)
    End Sub

    Private Sub getMainformGeometry()

        ' "/" yields a Double that is rounded into the Integer. For example, Left 100, Width 800
        ' and work area Left 0 give X = 500.
        mainformCentrePoint.X = mainForm.Left + mainForm.Width / 2 - currentScreen.WorkingArea.Left 'center wrt screen edge
        mainformCentrePoint.Y = mainForm.Top + mainForm.Height / 2 - currentScreen.WorkingArea.Top 'center wrt screen edge
        ' Non-client size plus 4 px slack. For example, Width 816 with client 800 gives 20.
        mainformBorder = New Size(mainForm.Width - mainForm.ClientRectangle.Width + 4, mainForm.Height - mainForm.ClientRectangle.Height + 4)

    End Sub

    Private Sub mainform_Move(sender As Object, e As EventArgs) Handles mainForm.Move

        ' Skipped while this module is resizing, and when maximised or minimised, so only the
        ' normal-window position is kept.
        If Not inProcess And mainForm.WindowState = FormWindowState.Normal Then
            getMainformGeometry()
        End If

    End Sub

    Friend Sub centreForm(Optional scr As Screen = Nothing, Optional h As Boolean = True, Optional v As Boolean = True)
        'centre the mainform on its screen
        With mainForm
            If scr Is Nothing Then scr = currentScreen()
            If h Then .Left = (scr.WorkingArea.Width - .Width) / 2 + scr.WorkingArea.Left
            If v Then .Top = (scr.WorkingArea.Height - .Height) / 2 + scr.WorkingArea.Top
        End With

    End Sub

    Friend Function currentScreen() As Screen

        ' Only the left edge is tested. A window whose left edge is off every screen falls back to
        ' the primary screen.
        For Each scr As Screen In Screen.AllScreens
            With scr.WorkingArea
                If mainForm.Left >= .Left And mainForm.Left < (.Left + .Width) Then Return scr
            End With
        Next

        Return Screen.PrimaryScreen

    End Function

    Public Sub resizeToForm(width As Integer, height As Integer, Optional reset As Boolean = False)
        'resize the main form to accomodate a
        resizeForm(currentForm, width, height, reset)
    End Sub

    Public Sub resizeToForm(frm As Form, Optional reset As Boolean = False)

        resizeForm(frm, frm.Width, frm.Height, reset)

    End Sub

    Private Sub resizeForm(frm As Form, width As Integer, height As Integer, Optional reset As Boolean = False)

        getMainformGeometry()

        With frm

            If reset Then .MinimumSize = New Size(0, 0)

            'If the form has a minimum size and it is the current form or the welcome form, then resize the main form to match
            If (.MinimumSize.Width = 0 And .MinimumSize.Height = 0) _
                    Or (frm Is firstForm) _
                    Then
                mainForm.MinimumSize = New Size(width + mainformBorder.Width, height + mainformBorder.Height)
                mainForm.MaximumSize = mainForm.MinimumSize
                mainForm.SizeGripStyle = SizeGripStyle.Hide
            Else
                Dim minWidth As Integer = IIf(.MinimumSize.Width > 0, .MinimumSize.Width, .Width)
                Dim minHeight As Integer = IIf(.MinimumSize.Height > 0, .MinimumSize.Height, .Height)

                ' The maximum is cleared first: Mono also clears the minimum when the maximum is set to
                ' (0, 0) after it.
                mainForm.MaximumSize = New Size(0, 0)  'allow mainform to be resized
                mainForm.MinimumSize = New Size(minWidth + mainformBorder.Width, minHeight + mainformBorder.Height)
                mainForm.SizeGripStyle = SizeGripStyle.Show
            End If

            mainForm.Size = New Size(width + mainformBorder.Width, height + mainformBorder.Height)

            ' Maximise only for forms with both minimum sizes and an empty Tag, so forms tagged by
            ' resizeToList cannot maximise.
            mainForm.MaximizeBox = .MinimumSize.Width > 0 And .MinimumSize.Height > 0 And .Tag = ""

        End With

        If helpForm IsNot Nothing Then helpForm.fitToScreen()

    End Sub

    Friend Sub resizeDGV(dgv As DataGridView)

        Dim h As Integer = getDGVHeight(dgv)
        With dgv
            ' Capped to the space below the grid inside its parent, less 5 px.
            If h > .Parent.Height - .Top - 5 Then h = .Parent.Height - .Top - 5
            .Height = h
        End With
    End Sub

    Friend Sub resizeToList(frm As Form, Optional minFrmHeight As Integer = 0)
        'change MainForm height by the same amount as the first list
        'to avoid scrollbars in a list that is not the last displayed list, re-anchor
        'preceding controls from bottom to top
        Dim lst As Object
        Dim screenLimits As Screen
        Dim overallHeight As Integer
        Dim workingAreaHeight As Integer
        Dim chgIncludingScrollbar As Boolean
        Dim prevCtlAnchors As Queue = New Queue


        getMainformGeometry()

        'if no frm, resize to the currentform
        'if currentform or welcomeform, then resize the main form
        If frm Is currentForm Then
            screenLimits = currentScreen()
        Else
            screenLimits = Screen.FromControl(frm)
        End If

        lst = findList(frm)

        If lst IsNot Nothing Then

            With lst
                'get the change in height of the list box

                'reset the frm minimum size to avoid problems prior to setting the listbox height
                frm.MinimumSize = New Size(frm.MinimumSize.Width, 0)

                'Check the list size 1st and adjust for scroll bar if necessary
                'Min height adds scrollbar height

                Dim prevAnchor As Integer = .Anchor
                ' Top anchoring keeps the list's top fixed while its height changes.
                .Anchor = AnchorStyles.Top 'override the designer to ensure the control top is not changed

                Dim nHeight As Integer = 0

                If TypeOf lst Is DataGridView Then
                    nHeight = getDGVHeight(lst)
                Else
                    nHeight = getListHeight(lst)
                End If

                If nHeight < .minimumSize.height Then nHeight = .minimumSize.height
                ' For example, 10 rows needing 184 px in a 120 px list give +64. Every ancestor up
                ' to the form grows by the same amount.
                Dim changeHeight As Integer = nHeight - .Height

                'raise all the other controls, and anchor them temporarily for this excercise
                'Ignore list controls used for information (will be disabled)
                Dim ctlPrev As Windows.Forms.Control = lst.parent
                ' Anchors are queued in the walk order and restored by the same walk below. The
                ' loop stops only at a Form, so the list must sit inside one.
                Do Until TypeOf (ctlPrev) Is Form
                    prevCtlAnchors.Enqueue(ctlPrev.Anchor)
                    ctlPrev.Anchor = AnchorStyles.Top
                    ctlPrev.Height += changeHeight
                    ctlPrev = ctlPrev.Parent
                Loop

                overallHeight = frm.Height + changeHeight
                workingAreaHeight = screenLimits.WorkingArea.Height _
                                        - IIf(frm Is currentForm, mainformBorder.Height, 0)

                chgIncludingScrollbar = False

                ' If it won't fit the screen, the list takes whatever height is left after the
                ' rest of the form, less 2 px, and scrolls.
                If overallHeight > workingAreaHeight Then
                    chgIncludingScrollbar = True
                    .Height = workingAreaHeight - (frm.Height - .Height) - 2
                    overallHeight = workingAreaHeight

                Else
                    .Height = nHeight
                End If

                'put a minimum constraint on the height of the form, and scale back the height of the list control appropriately
                frm.MinimumSize = New Size(frm.MinimumSize.Width, IIf(overallHeight > minFrmHeight, overallHeight - IIf(chgIncludingScrollbar, 20, 0), minFrmHeight))

                If overallHeight < minFrmHeight Then overallHeight = minFrmHeight

                'If the list shouldn't be scrollable set the size of both the list and the minimum form size
                'And set the current form to fill the mainform
                If frm Is currentForm Then
                    ' Undocked so frm keeps its own width while the main window is resized around
                    ' it. reset clears its MinimumSize.
                    frm.Dock = DockStyle.None
                    resizeToForm(frm.Width, overallHeight, True)
                    frm.Dock = DockStyle.Fill
                    centreForm(, False)
                Else
                    If chgIncludingScrollbar Then frm.Width += 15
                    frm.Height = overallHeight
                    frm.Top = screenLimits.WorkingArea.Top + (screenLimits.WorkingArea.Height - frm.Height) / 2
                    frm.Left = screenLimits.WorkingArea.Left + (screenLimits.WorkingArea.Width - frm.Width) / 2
                End If

                ' First letter N locks width, second N locks height. mainForm_ResizeEnd reads
                ' these flags.
                frm.Tag = IIf(chgIncludingScrollbar, "NN", "YN")

                'Reset the controls to their original anchors and position

                ctlPrev = lst.parent
                Do Until TypeOf (ctlPrev) Is Form
                    ctlPrev.Anchor = prevCtlAnchors.Dequeue
                    ctlPrev = ctlPrev.Parent
                Loop

                .Anchor = prevAnchor

            End With

        End If

    End Sub

    Private Function findList(ctl As Control) As Control

        'Return the first control named lstXXX or lsvXXX found whose controls are visible
        If TypeOf ctl Is ListBox Or TypeOf ctl Is ListView Or TypeOf ctl Is DataGridView Then
            Return ctl

        Else
            'Find any controls in the parent that also take up the full height
            For Each ctlitem As Control In ctl.Controls
                If ctl.Controls.Count > 0 Then
                    Dim tmpCtl As Control = findList(ctlitem)
                    If tmpCtl IsNot Nothing Then
                        If tmpCtl.Visible Then Return tmpCtl
                    End If
                End If
            Next

            Return Nothing 'no lists found

        End If

    End Function

    Private Function getListHeight(lstCtl As Object) As Integer
        'multiply the item height by the number of items, with acknowledgement to listviews
        Dim lstItemHeight As Single = 0

        If TypeOf lstCtl Is ListView Then
            ' ListView has no ItemHeight, so 18 px per item is assumed. Other lists are read
            ' late-bound.
            lstItemHeight = 18
        Else
            lstItemHeight = lstCtl.ItemHeight
        End If

        Dim nHeight As Integer = lstCtl.items.count * lstItemHeight

        If TypeOf lstCtl Is ListView Then
            If CType(lstCtl, ListView).View = View.Details Then
                ' Extra pixels for the Details header, more when a horizontal scrollbar is
                ' expected.
                nHeight += IIf(lsvHasHScrollbar(lstCtl), 42, 26)
            Else
                nHeight += IIf(lsvHasHScrollbar(lstCtl), 20, 5)
            End If
        Else
            nHeight += 4   'list borders
        End If

        Return nHeight

    End Function

    Friend Function getDGVHeight(dgvCtl As DataGridView) As Integer

        'multiply the item height by the number of items, with acknowledgement to listviews
        getDGVHeight = IIf(dgvCtl.ColumnHeadersVisible, dgvCtl.ColumnHeadersHeight, 0)
        For Each r As DataGridViewRow In dgvCtl.Rows
            getDGVHeight += r.Height
        Next
        ' Allowance for the horizontal scrollbar, then 2 px of border.
        If dgvHasHScrollbar(dgvCtl) Then getDGVHeight += 26
        getDGVHeight += 2

    End Function

    Private Function lsvHasHScrollbar(lsv As ListView) As Boolean
        With lsv
            Dim totalwidth As Integer = 0
            For j As Integer = 0 To .Columns.Count - 1
                totalwidth += .Columns(j).Width
            Next
            ' One extra pixel per column is counted against the width plus 2 px slack. For
            ' example, columns 100 + 150 on a 250-wide view give 252 > 252, false.
            Return totalwidth + .Columns.Count > .Width + 2
        End With
    End Function

    Private Function dgvHasHScrollbar(dgv As DataGridView)
        Dim totalwidth As Integer = 0
        For Each col As DataGridViewColumn In dgv.Columns

            If col.Visible Then totalwidth += col.Width
        Next

        Return totalwidth > dgv.Width + 2
    End Function

#Region " mainform Resize "

    ''' <summary>
    ''' Handles Resize. Setting Width/Height here raises Resize again, and inProcess stops that
    ''' re-entry.
    ''' </summary>
    Private Sub mainForm_ResizeEnd(sender As Object, e As EventArgs) Handles mainForm.Resize
        With mainForm
            If Not inProcess And (.WindowState = FormWindowState.Normal) Then
                inProcess = True

                If currentForm.Tag IsNot Nothing Then    'resize the childform to the minimum width and height settings
                    If currentForm.Tag.length > 0 AndAlso currentForm.Tag.startsWith("N") AndAlso .Width > .MinimumSize.Width Then .Width = .MinimumSize.Width
                    If currentForm.Tag.length = 2 AndAlso currentForm.Tag.endsWith("N") AndAlso .Height > .MinimumSize.Height Then .Height = .MinimumSize.Height

                End If
                ' One-shot height set by callers, cleared once applied. 0 means none.
                If mainformHeightLimit > 0 Then
                    .Height = mainformHeightLimit
                    mainformHeightLimit = 0
                End If
                inProcess = False

            End If

        End With
    End Sub

#End Region

End Module
