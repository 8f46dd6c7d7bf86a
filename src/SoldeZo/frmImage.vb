' Shows a sequence of images full-screen on the projector screen, stepping through the shared
' imageList by index on key and mouse input, or on a timer in continuous mode. frmImage_Shown
' sizes the picture control and the optional title-line form, then calls showNext. showNext moves
' the index, wraps or closes at the ends, and calls showImage. showImage sets the shared
' currEntry, shows the image or a missing-image placeholder, shows the title, and rearms the
' auto-advance timer. The busy flag makes showNext ignore requests while an image is being shown.
Option Explicit On
Imports System.IO

Public Class frmImage
    ''' <summary>
    ''' Starts at -1 so the first showNext(True) lands on index 0.
    ''' </summary>
    Private ndx As Integer = -1
    Friend WithEvents titleForm As frmTitleLine
    ''' <summary>
    ''' Set for the whole of showImage, so input processed by its DoEvents loop cannot start another
    ''' showImage.
    ''' </summary>
    Private busy As Boolean = False
    Private pause As Boolean = False
    Friend Event newSlide(headerType As String)

    Private Sub frmImage_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        displayImageForm = Me
        With displayImageForm
            ' The image area is the projector resolution clipped to the screen and centred, e.g. a
            ' 1920-wide screen with a 1400-wide projector gives x = 260.
            .Bounds = modPresenter.imageScreen.Bounds
            ' Width and height of image region 
            Dim iWidth As Integer = currComp.ProjectorResolutionX
            ' Don't draw wider than desktop
            If iWidth > .Width Then iWidth = .Width
            Dim iHeight As Integer = currComp.ProjectorResolutionY
            If iHeight > .Height Then iHeight = .Height
            ' Set starting position of image
            Dim x As Integer = (.Width - iWidth) / 2
            If (x < 0) Then x = 0
            Dim y As Integer = (.Height - iHeight) / 2
            If (y < 0) Then x = 0

            With CMimage

                .ResizeIfLarger = optPDIresizeLargeImage
                .ResizeIfSmaller = optPDIresizeSmallImage
                .useICM = optPDIcolourManage
                .Bounds = New Rectangle(x, y, iWidth, iHeight)
                If hasTitleLine Then
                    titleForm = New frmTitleLine(Me)
                    AddHandler titleForm.KeyUp, AddressOf frmImage_KeyUp
                    AddHandler titleForm.MouseUp, AddressOf cmImage_MouseUp
                    titleForm.Show()
                    ' If the image still fits below the title, it is pushed down by the title
                    ' height; otherwise it starts under the title and is shortened to end at the
                    ' form's bottom.
                    If .Height + titleForm.Height < displayImageForm.Height Then
                        Me.CMimage.Top += titleForm.Height
                    Else
                        Me.CMimage.Top = titleForm.Height
                        Me.CMimage.Height = .Height - Me.CMimage.Top
                    End If
                End If
            End With

        End With
        If continuous Then
            ' delay is in seconds; the timer interval is in milliseconds.
            Me.timAutoAdvance.Interval = delay * 1000
        End If
        showNext(True)

    End Sub

    Private Sub frmImage_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Stopping and detaching the timer keeps a late tick from advancing while the form closes;
        ' the title form is its own window, so it is closed separately.
        RemoveHandler timAutoAdvance.Tick, AddressOf timAutoAdvance_Tick
        timAutoAdvance.Enabled = False
        If hasTitleLine AndAlso titleForm IsNot Nothing Then
            titleForm.Close()
        End If

    End Sub

    Private Sub cmImage_MouseUp(sender As Object, e As MouseEventArgs) Handles CMimage.MouseUp
        ' Left button goes forward and any other button goes back; clicks are ignored in a
        ' continuous show.
        If Not continuous Then showNext(e.Button = MouseButtons.Left)
    End Sub

    Friend Sub toggleHold()
        ' Pausing detaches the tick handler so the timer cannot advance. Resuming stops the timer,
        ' steps forward at once and reattaches the handler; showImage then re-enables the timer.
        pause = Not pause
        If pause Then
            Me.picPause.Visible = True
            RemoveHandler timAutoAdvance.Tick, AddressOf timAutoAdvance_Tick
        Else
            Me.timAutoAdvance.Enabled = False
            showNext(True)
            AddHandler timAutoAdvance.Tick, AddressOf timAutoAdvance_Tick
        End If
    End Sub

    Private Sub frmImage_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        ' Handle manual show of image if not doing slideshow OR if paused in a slideshow
        If Not continuous Or pause Then
            If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Back Or e.KeyCode = Keys.Down Then
                showNext(False)
            End If
            If e.KeyCode = Keys.Right Or e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Up Then
                showNext(True)
            End If
        End If
        ' Handle pause during a show
        If continuous And e.KeyCode = Keys.Space Then
            toggleHold()
        End If
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Friend Sub showNext(fwd As Boolean)
        If Me.busy Then Exit Sub
        ndx += IIf(fwd, 1, -1)
        ' Stepping past the last image wraps to 0 when showLoop is set and closes the form
        ' otherwise; stepping back from 0 always wraps to the last image.
        If ndx = imageList.Count Then
            If showLoop Then
                ndx = 0
            Else
                Me.Close()
                Exit Sub
            End If
        ElseIf ndx < 0 Then
            ndx = imageList.Count - 1
        End If
        showImage()
        Me.picPause.Visible = pause
        ' currEntry was just set by showImage; Nothing marks a header slide, whose file name
        ' without extension goes to listeners.
        If currEntry Is Nothing Then
            RaiseEvent newSlide(Path.GetFileNameWithoutExtension(imageList(ndx).headerFile))
        Else
            RaiseEvent newSlide("")
        End If
    End Sub


    Private Sub showImage()
        ' Display a new image on the image form
        If hasTitleLine AndAlso Not titleForm.IsDisposed Then titleForm.killTitleLine()
        Me.Cursor = New Cursor(My.Resources.noCursor.Handle)
        CMimage.Cursor = Me.Cursor
        Dim minTime As Date = Now
        Me.busy = True
        CMimage.Visible = False
        currEntry = imageList(ndx).er
        If currEntry Is Nothing Then
            CMimage.Show(getHeaderFilePath(imageList(ndx).headerFile), True)
        Else
            If FileIO.FileSystem.FileExists(imageList(ndx).er.imageFilePath) Then
                CMimage.Show(imageList(ndx).er.imageFilePath, True)
            Else
                showMissingImage(CMimage, imageList(ndx).er)
            End If
            ' Only the next item is preloaded, and only when it is an entry.
            If ndx + 1 < imageList.Count AndAlso imageList(ndx + 1).er IsNot Nothing Then CMimage.Preload = imageList(ndx + 1).er.imageFilePath
        End If
        ' 5,000,000 ticks is half a second; DoEvents keeps the form responsive during the wait.
        Do While Now < minTime + New TimeSpan(5000000) ' Ensure that title does not appear too quickly, and give some time for image file preloading to start
            Application.DoEvents()
        Loop
        CMimage.Visible = True
        If hasTitleLine AndAlso currEntry IsNot Nothing AndAlso Not titleForm.IsDisposed Then titleForm.showTitleLine()
        Me.busy = False
        ' The timer is rearmed except on the last image of a non-looping show; each tick disables
        ' it before advancing, so every image gets one interval.
        If continuous And ((Not ndx = imageList.Count - 1) Or showLoop) Then
            Me.timAutoAdvance.Enabled = True
        End If
    End Sub

    Private Sub timAutoAdvance_Tick(sender As Object, e As EventArgs) Handles timAutoAdvance.Tick
        timAutoAdvance.Enabled = False
        showNext(True)
    End Sub
End Class
