' A PictureBox that loads an image file, turns it by an orientation value read from the file's
' properties, scales it to fit the control according to ResizeIfLarger and ResizeIfSmaller, and
' shows it centred. The file-based Show overloads go through showImage, which gets a bitmap via
' getBitmap, transformImage and resizeBmap and hands it to showBmp. After a file is shown, the
' name set through Preload is loaded on a BackgroundWorker into shared fields, and a later Show of
' that same name waits for the worker and takes its bitmap instead of reading the file. With
' EnableCrop on, a drag draws a marquee and a right-click crops to it and raises Cropped. Option
' Compare Text makes the file-name comparisons case-insensitive.
Option Compare Text

Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports System.IO
Imports Microsoft.VisualBasic
Imports System.ComponentModel

''' <summary>
''' The designer toolbox icon comes from the bitmap resource embedded under this name.
''' </summary>
<ToolboxBitmap(GetType(CMimage), "cmImage.cmPicBoxIcon.bmp")> _
Public Class CMimage
    Inherits PictureBox

    Private _ResizeLarge As Boolean = True
    Private _ResizeSmall As Boolean = True
    Private _UseICM As Boolean = True
    Private _ImageFile As String = ""
    Private _FilePathTextBox As TextBox
    ''' <summary>
    ''' Name queued for background loading; showImage clears it when it hands the name to the
    ''' worker, so it must be set again before each Show that should preload.
    ''' </summary>
    Private _Preload As String
    Private _CropFill As Boolean = True
    Private _MarqueeColour As Color = Color.Red
    ''' <summary>
    ''' Carries the marquee in control coordinates and this control's width, so a listener can call
    ''' CropImage(cropRect, baseWidth) on another control and have the rectangle scaled to its
    ''' width.
    ''' </summary>
    Event Cropped(ByVal cropRect As Rectangle, ByVal baseWidth As Integer)
    ''' <summary>
    ''' Name the worker is loading or has loaded; empty when nothing is held.
    ''' </summary>
    Private preloadImage As String = ""
    ''' <summary>
    ''' Written by the worker thread and read by showImage only after the worker is no longer busy.
    ''' </summary>
    Private preloadedBmap As Bitmap = Nothing

    <Description("Resize if image is larger than the picturebox"), _
     Category("cmPicBox"), _
     Browsable(True), _
     DefaultValue(True)> _
    Public Property ResizeIfLarger() As Boolean
        Get
            Return _ResizeLarge
        End Get
        Set(ByVal value As Boolean)
            _ResizeLarge = value
        End Set
    End Property

    <Description("Resize if image is smaller than the picturebox"), _
     Category("cmPicBox"), _
     Browsable(True), _
     DefaultValue(True)> _
    Public Property ResizeIfSmaller() As Boolean
        Get
            Return _ResizeSmall
        End Get
        Set(ByVal value As Boolean)
            _ResizeSmall = value
        End Set
    End Property

    <Description("Use colour management"), _
     Category("cmPicBox"), _
     Browsable(True), _
     DefaultValue(True)> _
    Public Property useICM() As Boolean
        Get
            Return _UseICM
        End Get
        Set(ByVal value As Boolean)
            _UseICM = value
        End Set
    End Property

    <Description("Path to the image file"), _
     Category("cmPicBox"), _
     Browsable(True), _
     DefaultValue("")> _
    Public Property imageFile() As String
        Get
            Return _ImageFile
        End Get
        Set(ByVal value As String)
            _ImageFile = value
        End Set
    End Property

    <Description("Text box to hold image file path when image is dropped"), _
    Category("cmPicBox"), _
    Browsable(True), _
    DefaultValue("")> _
    Public Property FilePathTextBox() As TextBox
        Get
            Return _FilePathTextBox
        End Get
        Set(ByVal value As TextBox)
            _FilePathTextBox = value
        End Set
    End Property

    <Description("Path to the image file to load in background"), _
     Category("cmPicBox"), _
     Browsable(True), _
     DefaultValue("")> _
    Public WriteOnly Property Preload() As String
        Set(ByVal value As String)
            _Preload = value
        End Set
    End Property

    <Description("Allow drawing of a crop rectangle and cropping with a right-click"), _
     Category("cmPicBox"), _
     Browsable(True), _
     DefaultValue("False")> _
    Public WriteOnly Property EnableCrop() As Boolean
        Set(ByVal value As Boolean)
            If value Then
                AddHandler Me.MouseDown, AddressOf Crop_MouseDown 'drag rect starts
                AddHandler Me.MouseMove, AddressOf Crop_MouseMove 'drag rect
                AddHandler Me.MouseUp, AddressOf Crop_MouseUp 'drag rect ends
            Else
                RemoveHandler Me.MouseDown, AddressOf Crop_MouseDown 'drag rect starts
                RemoveHandler Me.MouseMove, AddressOf Crop_MouseMove 'drag rect
                RemoveHandler Me.MouseUp, AddressOf Crop_MouseUp 'drag rect ends
            End If
        End Set
    End Property

    <Description("Resize the cropped image to fill the picturebox"), _
     Category("cmPicBox"), _
     Browsable(True), _
     DefaultValue("True")> _
   Public WriteOnly Property CropFill() As Boolean
        Set(ByVal value As Boolean)
            _CropFill = value
        End Set
    End Property


    <Description("Colour of the cropping marquee"), _
     Category("cmPicBox"), _
     Browsable(True), _
     DefaultValue("True")> _
   Public WriteOnly Property MarqueeColour() As Color
        Set(ByVal value As Color)
            ' The width set here is overridden while cropping: 1 during a drag and 2 once a
            ' selection is kept.
            marqueePen = New Pen(value, 2)
            marqueePen.DashStyle = Drawing2D.DashStyle.Dash
            _MarqueeColour = value
        End Set
    End Property

    ''' <summary>
    ''' DoWork runs on a worker thread and fills preloadedBmap from preloadImage.
    ''' </summary>
    Private WithEvents bgwPreload As New BackgroundWorker


    Sub New()
        MyBase.New()
        Me.AllowDrop = True

        ' The pen is built here because the MarqueeColour setter may never be called, and the crop
        ' handlers draw with it.
        marqueePen = New Pen(_MarqueeColour, 2)
        marqueePen.DashStyle = Drawing2D.DashStyle.Dash
    End Sub

#Region "Show image without setting control values"
    Public Function Show() As Boolean
        Return showImage()
    End Function

    Public Function Show(ByVal resize As Boolean) As Boolean
        ' Both flags stay set after this call, so later Show and reshowImage calls keep this
        ' resize choice.
        _ResizeLarge = resize : _ResizeSmall = resize
        Return showImage()
    End Function

    Public Function Show(ByVal imagefile As String) As Boolean
        _ImageFile = imagefile
        Return showImage()
    End Function

    Public Function Show(ByVal imagefile As String, ByVal resize As Boolean) As Boolean
        _ImageFile = imagefile
        _ResizeLarge = resize : _ResizeSmall = resize
        Return showImage()
    End Function

    Public Function Show(ByVal bmap As Bitmap, ByVal resize As Boolean) As Boolean
        _ImageFile = imageFile
        _ResizeLarge = resize : _ResizeSmall = resize
        ' getBitmap clones the bitmap before transformImage disposes its input, so the caller
        ' keeps ownership of bmap.
        Image = getBitmap(bmap, Me.Size)
        Return True
    End Function
#End Region

    Private Function showImage() As Boolean
        Dim bmapLoad As Bitmap = Nothing

        ' Checked first, so the preload branch below can only match a non-empty name even when
        ' preloadImage is empty.
        If _ImageFile = "" Then 'empty so clear and we're done
            showBmp(bmapLoad)
            Return True
        End If

        'show the image
        If _ImageFile = preloadImage Then
            'if the file is the preloaded image, show that
            While (bgwPreload.IsBusy) : Application.DoEvents() : End While
            ' The worker has finished here; the bitmap is Nothing if the preloaded file was
            ' missing or could not be read.
            If preloadedBmap IsNot Nothing Then
                bmapLoad = preloadedBmap
            End If
            ' Both are cleared so the preloaded bitmap is handed over once; showing the same file
            ' again reads it from disk.
            preloadImage = ""
            preloadedBmap = Nothing
        Else
            'get new image from file
            bmapLoad = getBitmap(_ImageFile, Me.Size)
        End If
        showBmp(bmapLoad)

        'Load the next image to display in the background
        If bgwPreload.IsBusy = False And _Preload <> preloadImage Then
            ' For example, with Preload set to b.jpg, Show("a.jpg") displays a.jpg and starts
            ' loading b.jpg, and the next Show("b.jpg") waits for that load and uses its result.
            preloadImage = _Preload : _Preload = ""
            bgwPreload.RunWorkerAsync()
        End If

        ' False when the file was missing or unreadable; the control is then left blank.
        Return (Not (bmapLoad Is Nothing))
    End Function

    Public Sub showBmp(ByRef bmp As Bitmap)
        ' Detaching the paint handler stops an old crop marquee being drawn over the new image.
        RemoveHandler Me.Paint, AddressOf Image_Paint 'remove dragrect
        Image = bmp
    End Sub

    Public Sub reshowImage()
        ' Reads the current file from disk again at the control's present size, for example after
        ' the control is resized; the preload is not used.
        Image = getBitmap(_ImageFile, Me.Size)
    End Sub

    Friend Function getBitmap(ByVal imgfile As String, ByVal newBMsize As SizeF) As Bitmap
        Dim srcImage As Image = Nothing, bmapLoad As Bitmap
        Dim pStream As FileStream = Nothing
        Dim orient As Integer = 0

        ' A missing file, like any load failure in the Try below, yields Nothing rather than an
        ' exception.
        If Not FileIO.FileSystem.FileExists(imgfile) Then
            Return Nothing
        End If

        Try
            pStream = New FileStream(imgfile, FileMode.Open, FileAccess.Read)
            ' The stream is closed in Finally, so the pixels are copied into a new Bitmap first; a
            ' GDI+ image made from a stream needs that stream to stay open.
            srcImage = Image.FromStream(pStream, _UseICM, True)
            For Each propertyItem As System.Drawing.Imaging.PropertyItem In srcImage.PropertyItems
                If propertyItem.Id = 274 Then
                    ' Only the first byte of the first matching property is used as orient, which
                    ' transformImage maps to a rotation.
                    orient = propertyItem.Value(0)
                    Exit For
                End If
            Next propertyItem
            bmapLoad = New Bitmap(srcImage)
            srcImage.Dispose()
        Catch
            Return Nothing
        Finally
            If pStream IsNot Nothing Then pStream.Close() : pStream.Dispose()
        End Try

        Return transformImage(bmapLoad, newBMsize, orient)
    End Function

    Friend Function getBitmap(ByVal bmap As Bitmap, ByVal newBMsize As SizeF) As Bitmap
        Dim bmapLoad As Bitmap

        bmapLoad = bmap.Clone
        ' Orient 0 matches no case in transformImage, so a passed-in bitmap is never rotated.
        Return transformImage(bmapLoad, newBMsize, 0)
    End Function

    Private Function transformImage(ByVal imgbmap As Bitmap, ByVal newBMsize As SizeF, ByVal orient As Integer) As Bitmap
        Dim bmapLoad As Bitmap

        ' Centring is forced on every transform; CropImage's offset arithmetic relies on the image
        ' being drawn centred.
        MyBase.SizeMode = PictureBoxSizeMode.CenterImage

        ' Rotation runs before fitting, so the fit is worked out on the displayed width and
        ' height. A 3000x4000 photo tagged 6 is turned to landscape and then fitted.
        Select Case orient 'auto-rotate jpeg based on exif data
            ' Orient values other than 3, 6 and 8, including 0, leave the bitmap as it is.
            Case 3
                imgbmap.RotateFlip(RotateFlipType.RotateNoneFlipXY)   '180
            Case 6
                imgbmap.RotateFlip(RotateFlipType.Rotate90FlipNone)   '90
            Case 8
                imgbmap.RotateFlip(RotateFlipType.Rotate270FlipNone)  '270
        End Select

        'resize the bmap to fit the picturebox size
        Dim tooBig As Boolean = imgbmap.Width > Me.Width Or imgbmap.Height > Me.Height
        ' Too small needs both sides smaller, too big needs either side larger. In a 400x300
        ' control, 300x200 is too small, 350x350 is too big, and 400x250 is neither and is shown
        ' unscaled.
        Dim tooSmall As Boolean = imgbmap.Width < Me.Width And imgbmap.Height < Me.Height
        ' An empty target size (both zero) skips scaling.
        If (newBMsize.IsEmpty = False) _
        AndAlso ((tooBig And _ResizeLarge) Or (tooSmall And _ResizeSmall)) Then
            bmapLoad = resizeBmap(imgbmap, newBMsize) 'make bigger or smaller
        Else
            bmapLoad = New Bitmap(imgbmap)
        End If
        ' The input is always disposed, so callers must pass a bitmap they no longer need; the
        ' copy in the Else branch keeps the result separate from it.
        imgbmap.Dispose()

        Return bmapLoad
    End Function

    'change the size of the bitmap
    Friend Function resizeBmap(ByVal oldBmap As Bitmap, ByVal targetSize As SizeF) As Bitmap
        Dim newBMsize As Size = setImageSize(oldBmap, targetSize)
        Dim newBMap As New Bitmap(newBMsize.Width, newBMsize.Height)
        ' Keeps the source's DPI when it reports one, so the scaled copy keeps the same resolution
        ' metadata.
        If oldBmap.HorizontalResolution > 0 Then newBMap.SetResolution(oldBmap.HorizontalResolution, oldBmap.VerticalResolution)
        Dim graph As Graphics = Graphics.FromImage(newBMap)

        graph.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        graph.DrawImage(oldBmap, 0, 0, newBMsize.Width, newBMsize.Height)
        graph.Dispose()
        Return newBMap
    End Function

    'calculate the new image size
    Friend Function setImageSize(ByVal bitmap As Bitmap, ByVal imgSize As SizeF) As Size
        Dim newSize As Size
        ' Fits the box while keeping proportions: 3000x2000 (ratio 1.5) into 400x300 (1.333) fills
        ' the width, giving 400x267; 2000x3000 fills the height, giving 200x300. An equal ratio
        ' takes the Else branch.
        If aspectRatio(bitmap) > imgSize.Width / imgSize.Height Then
            newSize.Width = imgSize.Width
            newSize.Height = newSize.Width / aspectRatio(bitmap)
        Else
            newSize.Height = imgSize.Height
            newSize.Width = newSize.Height * aspectRatio(bitmap)
        End If
        Return newSize
    End Function

    'check image's aspect ratio
    Friend Function getAspectRatio(ByVal imagefile As String) As Single
        Dim bfile As Bitmap
        ' Returns 0 when the file cannot be opened as a bitmap, so callers can treat 0 as failure.
        Try : bfile = New Bitmap(imagefile) : Catch ex As Exception : Return 0 : End Try
        Dim ratio As Single = aspectRatio(bfile)
        bfile.Dispose()
        Return ratio
    End Function

    Friend Function aspectRatio(ByVal bitmap As Bitmap) As Single
        Return bitmap.Width / bitmap.Height
    End Function

    'CROPPING
    Private inCrop As Boolean = False
    ''' <summary>
    ''' Anchor corner of the drag; cropMouseLast holds the previous drag point so the old outline
    ''' can be invalidated.
    ''' </summary>
    Private cropMouseStart As New Point
    Private cropMouseLast As New Point
    ''' <summary>
    ''' Selection in control client coordinates; an empty rectangle means no selection, which crop
    ''' and Image_Paint test.
    ''' </summary>
    Private cropMarquee As Rectangle
    Private marqueePen As Pen

    'mouse down
    Private Sub Crop_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        ' A right-click applies the current selection instead of starting a new drag; any other
        ' button starts one.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            crop()
            Exit Sub
        End If

        inCrop = True
        cropMarquee = Nothing
        cropMouseStart = e.Location
        ' Removing before adding keeps a single Paint subscription however many drags are started.
        RemoveHandler Me.Paint, AddressOf Image_Paint
        AddHandler Me.Paint, AddressOf Image_Paint
        marqueePen.Width = 1
    End Sub

    Public Sub crop()
        If Not cropMarquee.IsEmpty Then
            ' Inflated by 2 so the erased area covers the 2-pixel pen.
            Invalidate(getRectangle(cropMouseStart, cropMouseLast, 2))
            CropImage(cropMarquee)
            ' Raised after the crop and before the marquee is cleared, so listeners receive the
            ' rectangle that was applied.
            RaiseEvent Cropped(cropMarquee, Me.Width)
            cropMarquee = Nothing
            inCrop = False
            RemoveHandler Me.Paint, AddressOf Image_Paint
        End If
    End Sub

    'mouse move
    Private Sub Crop_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
        If inCrop = False Then Exit Sub
        ' Invalidate plus Refresh repaints at once, erasing the previous outline before the new
        ' one is drawn straight onto the control; that direct drawing does not survive a later
        ' repaint.
        Invalidate(getRectangle(cropMouseStart, cropMouseLast, 2))
        Refresh()
        Dim formGraph As Graphics = CreateGraphics()
        cropMouseLast = e.Location
        formGraph.DrawRectangle(marqueePen, getRectangle(cropMouseStart, cropMouseLast))
        formGraph.Dispose()
    End Sub

    'mouse up
    Private Sub Crop_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
        If inCrop = False Then Exit Sub
        inCrop = False

        Dim formGraph As Graphics
        cropMarquee = getRectangle(cropMouseStart, e.Location)
        ' A selection must exceed 10 pixels in both directions; an 8x40 drag is erased and
        ' discarded.
        If cropMarquee.Width > 10 And cropMarquee.Height > 10 Then
            ' The kept selection is drawn thicker, and Image_Paint redraws it on later paints
            ' because cropMarquee is now set.
            marqueePen.Width = 2
            formGraph = CreateGraphics()
            formGraph.DrawRectangle(marqueePen, cropMarquee)
            formGraph.Dispose()
        Else
            Invalidate(getRectangle(cropMouseStart, cropMouseLast, 2))
            cropMarquee = Nothing
        End If
    End Sub

    Private Sub Image_Paint(ByVal sender As Object, ByVal e As PaintEventArgs)
        If Not cropMarquee.IsEmpty Then
            e.Graphics.DrawRectangle(marqueePen, cropMarquee)
        End If
    End Sub

    Public Sub CropImage(ByVal cropRect As Rectangle, Optional ByVal basewidth As Integer = 0)
        If Image Is Nothing Then
            Exit Sub
        End If

        Dim widthScalar As Single
        If basewidth = 0 Then
            widthScalar = 1
        Else
            ' Only the width ratio is used, for both axes: a rectangle from a 400-wide control
            ' applied to an 800-wide one is doubled.
            widthScalar = Me.Width / basewidth
        End If

        ' Removes the centring offset. In a 400x300 control showing a 400x266 image the offset is
        ' 17, so a marquee top of 50 becomes source row 33.
        Dim srcLeft As Integer = cropRect.Left * widthScalar - (Me.Width - Image.Size.Width) / 2
        Dim srcTop As Integer = cropRect.Top * widthScalar - (Me.Height - Image.Size.Height) / 2
        Dim srcWidth As Integer = cropRect.Width * widthScalar
        Dim srcHeight As Integer = cropRect.Height * widthScalar
        Dim cropRectNew As New Rectangle(srcLeft, srcTop, srcWidth, srcHeight)
        Dim cropRectImg As New Rectangle(0, 0, srcWidth, srcHeight)
        Dim bmapLoad As New Bitmap(cropRectImg.Width, cropRectImg.Height)

        If Image.HorizontalResolution > 0 Then bmapLoad.SetResolution(Image.HorizontalResolution, Image.VerticalResolution)
        Dim graph As Graphics = Graphics.FromImage(bmapLoad)
        graph.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        ' Source and destination rectangles have the same size, so the selected pixels are copied
        ' 1:1 into the new bitmap.
        graph.DrawImage(Image, cropRectImg, cropRectNew, GraphicsUnit.Pixel)
        graph.Dispose()

        If _CropFill Then
            ' resizeBmap ignores the resize flags; a 100x50 crop in a 400x300 control always
            ' becomes 400x200.
            Image = resizeBmap(bmapLoad, Me.Size)
            bmapLoad.Dispose()
        Else
            Image = bmapLoad
        End If

    End Sub

    Private Function getRectangle(ByVal Point1 As Point, ByVal Point2 As Point, Optional ByVal Inflate As Integer = 0) As Rectangle
        Dim left As Integer, top As Integer, right As Integer, bottom As Integer
        Dim newRect As Rectangle
        If Point1.X < Point2.X Then
            left = Point1.X : right = Point2.X
        Else
            left = Point2.X : right = Point1.X
        End If
        If Point1.Y < Point2.Y Then
            top = Point1.Y : bottom = Point2.Y
        Else
            top = Point2.Y : bottom = Point1.Y
        End If
        ' Forces at least one pixel in each direction so a click without movement still gives a
        ' rectangle with area.
        If left = right Then right += 1
        If top = bottom Then bottom += 1
        newRect = Rectangle.FromLTRB(left, top, right, bottom)
        ' Grows every side: corners (10,10) and (50,40) with Inflate 2 become a 44x34 rectangle at
        ' (8,8).
        newRect.Inflate(Inflate, Inflate)
        Return newRect
    End Function

    <Browsable(False)> _
    Public Shadows Property SizeMode()
        Get
            ' Reads the base value; the setter discards any value, so only transformImage sets the
            ' mode and it stays CenterImage.
            Return MyBase.SizeMode
        End Get
        Set(ByVal value)
        End Set
    End Property

    'preload image system
    Private Sub bgwPreload_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwPreload.DoWork
        ' Uses the control size at preload time, so the result is fitted to the size when the
        ' preload ran, not when it is shown.
        If preloadImage <> "" Then preloadedBmap = getBitmap(preloadImage, Me.Size) 'preload the image
    End Sub

End Class
