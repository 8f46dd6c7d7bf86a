' Shows one competition entry as a draggable tile on the parent form's "pnlBase" panel: a GroupBox
' frame with a caption and a cmImage picture inside it. The caption is built from the entry and
' from the show flags or global options, and selection is shown by swapping the frame's fore and
' back colours. A mouse-down on the frame or the image starts a timer that moves the frame with
' the cursor and scrolls the panel near its edges; the mouse-up either snaps the tile back or
' raises an event with the drop point. Tiles sort by lbSeqNo, and after construction show() and
' setLocation() place the tile on the panel.
Option Compare Text
Option Strict Off
Option Explicit On

Imports cmImage
Public Class clsLightBoxElement
    Implements IComparable


    ''' <summary>
    ''' Serves as the width margin between frame and image, and as the multiplier that turns an
    ''' entry's SeqNo into lbSeqNo (SeqNo 3 gives 30).
    ''' </summary>
    Private Const cPicFrame As Integer = 10

    Private _ParentForm As Object
    Private _Framesize As Integer = 0

    Private _frameColour As Color
    Private _textColour As Color

    Friend Event lightboxDeselectAll()
    Friend Event lightboxElementMouseDown(elem As clsLightBoxElement, shiftKey As Boolean, controlKey As Boolean)
    Friend Event lightboxElementMouseUp(MousePos As Point)
    Friend Event lightboxShowDetail(elem As clsLightBoxElement)
    Friend Event lightboxElementDeselected(elem As clsLightBoxElement)

    Private WithEvents timMove As Timer = New Timer()
    Private cmImage As New cmImage.CMimage
    Private prevSeqNo As Integer = 0


    Private mouseX As Integer, mouseY As Integer
    Private fromRect As Rectangle

    Private _entry As clsEntry
    Private _lbSeqNo As Integer
    Private _award As clsAward
    Private _Frame As New GroupBox


    Private _showTitle As Boolean = True
    Private _showName As Boolean = False
    Private _showID As Boolean = False
    Private _showScore As Boolean

    Public Property entry() As clsEntry
        Get
            entry = _entry
        End Get
        Set(ByVal value As clsEntry)
            _entry = value
        End Set
    End Property

    Public Property lbSeqNo() As Integer
        Get
            lbSeqNo = _lbSeqNo
        End Get
        Set(ByVal value As Integer)
            _lbSeqNo = value
        End Set
    End Property


    Public Property award() As clsAward
        Get
            award = _award
        End Get
        Set(ByVal value As clsAward)
            _award = value
        End Set
    End Property

    ReadOnly Property frame() As System.Windows.Forms.GroupBox
        Get
            frame = _Frame
        End Get
    End Property

    Public WriteOnly Property frameSize As Integer
        Set(value As Integer)
            _Framesize = value
            ' Width leaves 10 pixels and height 29, which makes room for the caption above the
            ' image at top 24; a frame size of 200 gives a 190 x 171 image.
            cmImage.Size = New Size(_Framesize - cPicFrame, _Framesize - 20 - 9)
        End Set
    End Property

    Public WriteOnly Property showTitle As Boolean
        Set(value As Boolean)
            _showTitle = value
        End Set
    End Property

    Public WriteOnly Property showName As Boolean
        Set(value As Boolean)
            _showName = value
        End Set
    End Property

    Public WriteOnly Property showID As Boolean
        Set(value As Boolean)
            _showID = value
        End Set
    End Property

    Public WriteOnly Property showScore As Boolean
        Set(value As Boolean)
            _showScore = value
        End Set
    End Property

    ''' <summary>
    ''' True once showSelected has put the frame colour in ForeColor, false after showUnselected,
    ''' unless the two colours are equal, in which case it is always true.
    ''' </summary>
    Public ReadOnly Property isSelected()
        Get
            isSelected = _Frame.ForeColor = _frameColour
        End Get
    End Property

    ''' <summary>
    ''' Late-bound: obj must expose a LBSeqNo member, which VB matches to lbSeqNo without regard to
    ''' case.
    ''' </summary>
    Public Function CompareTo(ByVal obj As Object) As Integer Implements System.IComparable.CompareTo
        If _lbSeqNo < obj.LBSeqNo Then
            CompareTo = -1
        ElseIf _lbSeqNo > obj.LBSeqNo Then
            CompareTo = 1
        Else
            CompareTo = 0
        End If
    End Function

    Public Overrides Function ToString() As String
        ToString = _lbSeqNo
    End Function

    Public Sub New(ByVal pParentForm As Object, ByRef pEntry As clsEntry, ByVal pFramesize As Integer,
                   ByVal pFrameColour As Color, ByVal pTextColour As Color, Optional pShowID As Boolean = False)

        _entry = pEntry
        frameSize = pFramesize
        _frameColour = pFrameColour
        _textColour = pTextColour
        ' prevSeqNo keeps this starting value so that resetSeqNo can undo later changes made
        ' through the lbSeqNo property.
        _lbSeqNo = _entry.SeqNo * cPicFrame
        prevSeqNo = _lbSeqNo
        _ParentForm = pParentForm
        _showID = pShowID

        With _Frame
            ' The deselected event raised here reaches no handler, because no caller can subscribe
            ' before the constructor returns.
            showUnselected()
            .Font = New Font("Microsoft Sans Serif", 12)
            .Controls.Add(cmImage)
            .AllowDrop = True
            AddHandler .MouseDown, AddressOf mouseDownHandler
            AddHandler .MouseUp, AddressOf mouseUpHandler
        End With

        With cmImage
            .BorderStyle = BorderStyle.None
            .InitialImage = Nothing
            .Location = New Point(5, 24)
            .AllowDrop = True
            AddHandler .MouseDown, AddressOf mouseDownHandler
            AddHandler .MouseUp, AddressOf mouseUpHandler
            ' The parent form must have a control named "pnlBase"; the image background copies its
            ' colour.
            .BackColor = _ParentForm.controls("pnlBase").BackColor
            .ResizeIfLarger = True
            .ResizeIfSmaller = True
            ' Relies on frameSize having already sized the image above.
            showImage()
        End With

        ' A 1 ms interval makes the timer tick as often as the Windows Forms timer allows, which
        ' keeps the drag smooth.
        timMove.Interval = 1
        AddHandler timMove.Tick, AddressOf timMoveTick

    End Sub

    Sub show()
        _ParentForm.controls("pnlBase").Controls.Add(_Frame)
    End Sub

    Sub remove()
        _ParentForm.controls("pnlBase").Controls.Remove(_Frame)
    End Sub

    Sub setLocation(ByVal frameLeft As Integer, ByVal frameTop As Integer)
        _Frame.SetBounds(frameLeft, frameTop, _Framesize, _Framesize)
    End Sub

    ''' <summary>
    ''' Builds the caption in a fixed order: score, then an assignment-mode prefix, then ID, entrant
    ''' name and title. In RANK mode an entry ranked 2 reads like "&lt;score&gt; [2] &lt;title&gt;".
    ''' </summary>
    Public Sub setCaption()

        With _entry

            _Frame.Text = ""

            If optLBAssign = LBASSIGNMENT.RANK Or (_showScore _
                                         AndAlso .score > 0) Then
                _Frame.Text = .formattedScore(True) & " "
            End If

            Select Case optLBAssign
                Case LBASSIGNMENT.AWARD
                    If Not .award Is Nothing Then
                        With _Frame
                            .Text = .Text & _entry.award.decodeName(_entry.compClass) & ": "
                        End With
                    End If
                Case LBASSIGNMENT.HELD
                    If .flagState Then
                        With _Frame
                            .Text = .Text & "Held: "
                        End With
                    End If
                Case LBASSIGNMENT.RANK
                    ' A rank of Integer.MaxValue is treated as unranked and gets no bracket.
                    If .rank() < Integer.MaxValue Then
                        With _Frame
                            .Text = .Text & "[" & _entry.rank() & "] "
                        End With
                    End If
                Case LBASSIGNMENT.ACCEPT
                    If .IsAccepted Then
                        With _Frame
                            .Text = .Text & "Accepted: "
                        End With
                    End If
            End Select
            If _showID Then
                With _Frame
                    .Text = .Text & "ID=" & _entry.ID & " "
                End With
            End If
            If _showName Then
                With _Frame
                    .Text = .Text & _entry.entrant.FullName & " "
                End With
            End If
            If _showTitle Then
                With _Frame
                    .Text = .Text & _entry.Text
                End With
            End If

        End With
    End Sub

    ''' <summary>
    ''' Joins the chosen parts and adds a separator only when text already exists, so club alone
    ''' gives the bare club name, while entrant plus club gives "Name of Club".
    ''' </summary>
    Friend Sub setCaption(ByVal showEntrant As Boolean, ByVal showClub As Boolean, ByVal showFileName As Boolean)
        With _entry
            _Frame.Text = ""
            If showEntrant Then
                _Frame.Text = _Frame.Text & IIf(_Frame.Text = "", "", " ") & .entrant.ShortName
            End If
            If showClub Then
                _Frame.Text = _Frame.Text & IIf(_Frame.Text = "", "", " of ") & .entrant.ClubName
            End If
            If showFileName Then
                _Frame.Text = _Frame.Text & IIf(_Frame.Text = "", "", " ") & .ImageFileName
            End If
        End With
    End Sub

    ''' <summary>
    ''' Takes the frame off the panel and hands the entry back to the caller.
    ''' </summary>
    Friend Function removeEntry() As clsEntry

        _ParentForm.controls("pnlBase").Controls.Remove(_Frame)
        removeEntry = _entry

    End Function

    Friend Sub resetSeqNo()

        _lbSeqNo = prevSeqNo
    End Sub

    'Selection
    Friend Sub showUnselected()

        _Frame.ForeColor = _textColour
        _Frame.BackColor = _frameColour
        RaiseEvent lightboxElementDeselected(Me)

    End Sub

    Friend Sub showSelected()

        _Frame.ForeColor = _frameColour
        _Frame.BackColor = _textColour

    End Sub

    ''' <summary>
    ''' Changes the entry's own SeqNo only; lbSeqNo and prevSeqNo keep their values.
    ''' </summary>
    Friend Sub setEntrySequence(ByVal i As Integer)
        _entry.SeqNo = i
    End Sub

    ''' <summary>
    ''' Only the image is resized and reloaded; the frame's bounds change at the next setLocation
    ''' call.
    ''' </summary>
    Friend Sub resizeFrame(ByVal pFramesize As Integer)

        frameSize = pFramesize
        showImage()

    End Sub

    Private Sub showImage()
        ' When the file is absent, a placeholder is drawn instead.
        If FileIO.FileSystem.FileExists(_entry.imageFilePath()) Then
            cmImage.Show(_entry.imageFilePath())
        Else
            showMissingImage(cmImage, _entry)
        End If
    End Sub


    Private Sub mouseDownHandler(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        ' Raised first for any mouse button.
        RaiseEvent lightboxShowDetail(Me)
        If e.Button = MouseButtons.Right Then


            ' A right-click opens the entry full screen as a modal dialog. The parent stays hidden
            ' while it is open unless optLBNoControl is set, and afterwards every tile is asked to
            ' deselect.
            Dim f As New frmShowImageFullScreen(imageScreen)
            If optLBFSblack Then
                f.CMimage.BackColor = Color.Black
                f.lblTitle.BackColor = Color.Black

            End If

            f.entry = _entry
            f.ignoreFirstMouseClick = True
            If Not optLBNoControl Then
                _ParentForm.Visible = False
            End If
            f.ShowDialog()
            RaiseEvent lightboxDeselectAll()
            _ParentForm.Visible = True
            f.Dispose()
            f = Nothing
        Else
            ' Records the grab offset inside the frame. A click on the picture box is shifted by
            ' the image's location, so (10,10) on the image at (5,24) becomes (15,34).
            mouseX = e.X
            mouseY = e.Y
            If TypeOf sender Is System.Windows.Forms.PictureBox Then
                mouseX += cmImage.Left
                mouseY += cmImage.Top
            End If
            _Frame.BringToFront()
            fromRect = _Frame.Bounds
            ' ModifierKeys is masked with each key, and a nonzero result converts to True.
            RaiseEvent lightboxElementMouseDown(Me, sender.ModifierKeys And Keys.Shift, sender.ModifierKeys And Keys.Control)
            timMove.Start()
        End If
    End Sub

    ''' <summary>
    ''' Stops the drag and compares the cursor, in panel client coordinates, with the frame's bounds
    ''' from before the drag.
    ''' </summary>
    Private Sub mouseUpHandler(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        timMove.Stop()
        Dim r As Point = _ParentForm.controls("pnlBase").PointToClient(Cursor.Position)
        If fromRect.Contains(r) Then
            ' A drop back inside the starting area snaps the tile exactly to its old place.
            _Frame.Bounds = fromRect
        Else
            ' Any other drop is left to the listener, which gets the point in panel coordinates.
            RaiseEvent lightboxElementMouseUp(r)
        End If


    End Sub

    ''' <summary>
    ''' Keeps the frame under the cursor at the same grab offset on every tick.
    ''' </summary>
    Friend Sub timMoveTick(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim MousePos As Point = _ParentForm.controls("pnlBase").PointToClient(Cursor.Position)
        Dim dir As Integer = 0

        _Frame.Left = MousePos.X - mouseX
        _Frame.Top = MousePos.Y - mouseY
        If MousePos.X > 0 Then

            ' Within 5 pixels of the top or bottom edge, the panel is scrolled by 4 pixels in that
            ' direction.
            If MousePos.Y < 5 Then
                dir = -4
            End If
            If MousePos.Y > _ParentForm.controls("pnlBase").ClientSize.Height - 5 Then
                dir = 4
            End If
            If dir Then
                ' The AutoScrollPosition getter returns negative values and the setter expects
                ' positive ones, hence the sign flip: scrolled 100 down and moving up gives (0,
                ' 96).
                _ParentForm.controls("pnlBase").AutoScrollPosition = New Point(0, _ParentForm.controls("pnlBase").AutoScrollPosition.Y * -1 + dir)
            End If
        End If


    End Sub

End Class
