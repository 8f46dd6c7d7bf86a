' Displays one image filling a chosen screen, with an optional caption bar above it, and closes on
' any key release or a mouse click. Callers set the write-only properties before the form loads.
' Load then calls showImage, which builds the caption, sizes the picture control below it and
' shows either the file or a missing-image placeholder. When an entry is set, it supplies both the
' path and the caption, replacing any ImagePath or Caption given.
Option Compare Text
Option Explicit On

Public Class frmShowImageFullScreen
    Private _Entry As clsEntry = Nothing
    Private _ImagePath As String = ""
    '
    Private _showID As Boolean = False
    Private _showTitle As Boolean = False
    Private _showEntrant As Boolean = False
    Private _caption As String = ""
    Private mouseCount As Integer = 1   'Count of the MouseUp evens - 1 to ignore first.
    '
    Private _screen As Screen = Nothing
    '
    Public WriteOnly Property entry As clsEntry
        Set(value As clsEntry)
            _Entry = value
        End Set
    End Property
    Public WriteOnly Property ImagePath As String
        Set(value As String)
            _ImagePath = value
        End Set
    End Property
    Public WriteOnly Property showID As Boolean
        Set(value As Boolean)
            _showID = value
        End Set
    End Property
    Public WriteOnly Property showTitle As Boolean
        Set(value As Boolean)
            _showTitle = value
        End Set
    End Property
    Public WriteOnly Property showEntrant As Boolean
        Set(value As Boolean)
            _showEntrant = value
        End Set
    End Property
    Public WriteOnly Property Caption As String
        Set(value As String)
            _caption = value
        End Set
    End Property
    Public WriteOnly Property ignoreFirstMouseClick As Boolean
        Set(value As Boolean)
            ' Starting at 0 makes the first MouseUp only advance the counter, so the click that
            ' opened the form does not also close it; starting at 1 closes on the first click.
            mouseCount = CInt(IIf(value, 0, 1))
        End Set
    End Property
    Public Sub New(Optional screen As System.Windows.Forms.Screen = Nothing)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If screen Is Nothing Then
            ' Without a screen argument, the form uses the first entry in AllScreens.
            _screen = System.Windows.Forms.Screen.AllScreens(0)
        Else
            _screen = screen
        End If
    End Sub

    Private Sub frmShowImageFullScreen_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        showImage()
    End Sub
    Friend Sub showImage()

        lblTitle.Text = _caption
        If _Entry IsNot Nothing Then    'Overrides _caption
            lblTitle.Text = ""
            _ImagePath = _Entry.imageFilePath
            If _showID Then
                lblTitle.Text &= "ID=" & CStr(_Entry.ID) & " "
            End If
            If _showTitle Then
                lblTitle.Text &= _Entry.Text
            End If
            If _showTitle And _showEntrant Then
                lblTitle.Text &= " by "
            End If
            If _showEntrant Then
                lblTitle.Text &= _Entry.entrant.FullName
                If currComp.IsInterclub Then
                    ' The " of " separator is added only when the ID, title or entrant name has
                    ' already put text into the caption.
                    lblTitle.Text &= CStr(IIf(lblTitle.Text = "", "", " of ")) & _Entry.entrant.ClubName
                End If
            End If
        End If
        If _ImagePath = "" Then
            ' With no path there is nothing to show, so the form closes itself during showImage.
            Close()
            Exit Sub
        End If
        '
        Me.Bounds = _screen.Bounds
        '
        If lblTitle.Text = "" Then
            lblTitle.Visible = False
            CMimage.Top = 0
            CMimage.Height = Height
        Else
            CMimage.Top = lblTitle.Height
            CMimage.Height = Height - lblTitle.Height
        End If
        '
        If FileIO.FileSystem.FileExists(_ImagePath) Then
            CMimage.Show(_ImagePath, True)
        Else
            If _Entry IsNot Nothing Then
                ' A missing file with no entry leaves the picture control empty, while an entry
                ' gets showMissingImage's placeholder.
                showMissingImage(CMimage, _Entry)
            End If
        End If
    End Sub

    Private Sub frmShowImageFullScreen_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Close()
    End Sub
    Private Sub frmShowImageFullScreen_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles CMimage.MouseUp
        If mouseCount = 0 Then
            mouseCount += 1
        Else
            Me.Close()
        End If
    End Sub

End Class
