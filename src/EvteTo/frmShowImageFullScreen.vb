' Shows one image on a whole screen, with an optional caption bar above it. The caller sets the
' write-only properties and shows the form, and Load calls showImage. If an entry is set, its
' image path and a caption built from the ID, title, entrant and club flags replace any ImagePath
' or Caption given. With no path the form closes at once. Any key, or a mouse click on the image,
' closes it.
Option Compare Text

Imports System.Windows.Forms

Public Class frmShowImageFullScreen

    Dim _Entry As clsEntry = Nothing
    Dim _ImagePath As String = ""
    Dim _showID As Boolean = False
    Dim _showTitle As Boolean = False
    Dim _showEntrant As Boolean = False
    Dim _caption As String = ""
    Dim mouseCount As Integer = 1
    Dim _screen As Screen = Nothing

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

    ''' <summary>
    ''' True sets the counter to 0, so the MouseUp handler swallows exactly one click before a later
    ''' click closes the form.
    ''' </summary>
    Public WriteOnly Property ignoreFirstMouseClick As Boolean
        Set(value As Boolean)
            mouseCount = IIf(value, 0, 1)
        End Set
    End Property

    ''' <summary>
    ''' With no screen given, the form fills the first screen in AllScreens.
    ''' </summary>
    Public Sub New(Optional screen As Screen = Nothing)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If screen Is Nothing Then
            _screen = System.Windows.Forms.Screen.AllScreens(0)
        Else
            _screen = screen
        End If
    End Sub

    Private Sub frmShowImageFullScreen_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        showImage()

    End Sub

    Friend Sub showImage()

        lblTitle.Text = _caption

        'if an entry was passed then this is a image slideshow
        If _Entry IsNot Nothing Then
            ' An entry's caption is built only from the show flags, so a Caption set earlier is
            ' discarded.
            lblTitle.Text = ""              'erase any caption

            _ImagePath = _Entry.imageFilePath

            'build the label title
            If _showID Then lblTitle.Text &= "ID=" & _Entry.ID & " "
            If _showTitle Then lblTitle.Text &= _Entry.Text
            If _showTitle And _showEntrant Then lblTitle.Text &= " by "
            If _showEntrant Then
                lblTitle.Text &= _Entry.entrant.FullName
                ' The " of " joiner is skipped when nothing precedes the club. With showID alone
                ' this gives "ID=5 name of club".
                If currComp.IsInterclub Then lblTitle.Text &= IIf(lblTitle.Text = "", "", " of ") & _Entry.entrant.ClubName
            End If
        End If

        ' Closing when there is no path means an entry with an empty imageFilePath shows nothing
        ' at all.
        If _ImagePath = "" Then
            Me.Close()
            Exit Sub
        End If

        Me.Bounds = _screen.Bounds

        'now show the image file
        If lblTitle.Text = "" Then
            lblTitle.Visible = False
            CMimage.Top = 0
            CMimage.Height = Me.Height
        Else
            CMimage.Top = lblTitle.Height
            CMimage.Height = Me.Height - lblTitle.Height
        End If

        If FileIO.FileSystem.FileExists(_ImagePath) Then
            CMimage.Show(_ImagePath, True)
        Else
            ' A missing file only gets a placeholder for entries; a plain ImagePath that doesn't
            ' exist leaves the image area empty.
            If _Entry IsNot Nothing Then showMissingImage(CMimage, _Entry)
        End If


    End Sub

    Private Sub frmShowImageFullScreen_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        Me.Close()
    End Sub

    Private Sub frmShowImageFullScreen_MouseUp(sender As Object, e As MouseEventArgs) Handles CMimage.MouseUp

        If mouseCount = 0 Then     'need to ignore the first mouse click to avoid logging the start which closes this form
            mouseCount += 1
        Else
            Me.Close()
        End If
    End Sub

End Class
