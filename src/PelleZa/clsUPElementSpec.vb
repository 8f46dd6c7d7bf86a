' Keeps one certificate element (text, picture, box or rectangle, horizontal or vertical line) in
' step with its on-screen form on canvasForm, and draws it for output. The outer Panel is a
' marquee frame and holds one inner control (Label, PictureBox or Panel) that shows the content.
' The property overrides write to the base spec and then update the display, but only once a panel
' exists. Mouse handlers start 1 ms timers that drag or resize every element in
' certSelectedElements and write the result back to the base in millimetres. draw, drawText and
' drawBox render from PosMM and SizeMM scaled into a target Graphics. Option Compare Text makes
' every Type and TextAlign string test case-insensitive.
Option Compare Text
Imports System.IO
Imports System.Math
Public Class clsUPElementSpec
	Inherits clsUPElementSpecBase
	Implements IComparable(Of clsUPElementSpec)
	'=====================================================================UPElementSpec class
	' This class contains the certificate element specifications and methods

	Private _formElem As Panel = Nothing	' form element
	''' <summary>
	''' Replaced by the font setter, or filled from FontSpec by xmlPropertyValue during load;
	''' outFont does not use it.
	''' </summary>
	Private _font As New Font("Helvetica", 12)		' font for displaying/printing content

	Public Property formElem As Panel		' Windows Form element
		Get
			Return _formElem
		End Get
		Set
			_formElem = Value
		End Set
	End Property
	Private _entry As clsEntry = Nothing 
	Public Property entry As clsEntry
		Get
			Return _entry
		End Get
		Set
			_entry = Value
		End Set
	End Property
	''' <summary>Control for rendering the element (label or picturebox)</summary>
	Public ReadOnly Property innerElem As Control
		Get
			' The first child of the panel, added by newTextBox, newPicture, newBox or newLine;
			' this needs makeFormElement to have run, so it cannot be read while _formElem is
			' Nothing.
			Return _formElem.Controls(0)
		End Get
	End Property
	''' <summary>PictureBox, if the innerElem is a picture</summary>
	Public ReadOnly Property picImage As PictureBox
		Get
			' The cast only succeeds for Type "P" elements, whose inner control is a PictureBox.
			Return CType(_formElem.Controls(0), PictureBox)
		End Get
	End Property
	''' <summary>Middle point of the formElem</summary>
	Public ReadOnly Property center As Point
		Get
			' Pixel centre; the Double halves are rounded back to Integer, e.g. Location (10,20)
			' and size 101x50 give (60,45), since 60.5 rounds to even.
			Return New Point(_formElem.Location.X + _formElem.Width / 2, _formElem.Location.Y + _formElem.Height / 2)
		End Get
	End Property
	Private _inAlignment As Boolean = False
	''' <summary>
	''' While true, a mouse-down on this element is ignored and a mouse-up makes it the reference
	''' for alignmentElements, which sets the flag back to False on every selected element.
	''' </summary>
	Public WriteOnly Property inAlignment As Boolean
		Set(value As Boolean)
			_inAlignment = value
		End Set
	End Property
	Private _isSelected As Boolean = False
	''' <summary>
	''' Set only by showSelected and showUnselected, so it follows membership in
	''' certSelectedElements; marqueeElemPaint uses it to pick the pen.
	''' </summary>
	Public ReadOnly Property isSelected As Boolean
		Get
			Return _isSelected
		End Get
	End Property
	''' <summary>Set formElem position</summary>
	Public Overrides Property PosMM As Point
		Get
			Return MyBase.PosMM
		End Get
		Set			' should only be used by load process
			' Moves only the panel and leaves MyBase.PosMM alone, so the getter keeps returning
			' the stored value; setPos and centreOn are what write it.
			If _formElem IsNot Nothing Then _formElem.Location = convertUnit(Value, "mm", "px")
		End Set
	End Property
	''' <summary>Set font colour</summary>
	Public Overrides Property FontColour As String
		Get
			Return MyBase.FontColour
		End Get
		Set(value As String)
			MyBase.FontColour = value
			' Pushes the new colour to the inner control at once; with no panel this does nothing.
			setDisplayFontColour()
		End Set
	End Property
	''' <summary>Get/set content</summary>
	Public Overrides Property Content As String
		Get
			Return MyBase.Content
		End Get
		Set(value As String)
			MyBase.Content = value
			If _formElem IsNot Nothing Then
				' The display shows the value getEntryValue resolves for this element, not the raw
				' Content string.
				innerElem.Text = getEntryValue(Me, Nothing)
			End If
		End Set
	End Property
	''' <summary>Set fixed text</summary>
	Public Overrides Property Text As String
		Get
			Return MyBase.Text
		End Get
		Set(value As String)
			MyBase.Text = value
			If _formElem IsNot Nothing Then
				innerElem.Text = MyBase.Text
				' Refits the panel to the new text, which also rewrites MyBase.SizeMM.
				sizeToText()
			End If
		End Set
	End Property
	''' <summary>Set element size</summary>
	Public Overrides Property SizeMM As Size
		Get
			' The getter may shrink the stored size to fit the canvas before returning it;
			' CheckSize reads _formElem whenever canvasForm is set.
			CheckSize()
			Return MyBase.SizeMM
		End Get
		Set
			' Only the outer panel is resized; MyBase.SizeMM and the inner control keep their
			' values.
			If _formElem IsNot Nothing Then _formElem.Size = convertUnit(Value, "mm", "px")
		End Set
	End Property
	''' <summary>get the sizeMM in CanvasUnits</summary>
	Public ReadOnly Property sizeCU As Size
		Get
			Return convertUnit(SizeMM, "mm", canvasUnits)
		End Get
	End Property
	Private _imageLoaded As Boolean = False
	''' <summary>
	''' False makes the next showPicture rebuild picBmap from the file or a caption placeholder;
	''' True makes it only rescale the cached bitmap.
	''' </summary>
	Public WriteOnly Property imageLoaded As Boolean
		Set(value As Boolean)
			_imageLoaded = value
		End Set
	End Property
	''' <summary>Set Picture, show image and adjust size to Image dimensions</summary>
	Public Overrides Property Picture As String
		Get
			Return MyBase.Picture
		End Get
		Set(value As String)
			MyBase.Picture = value
			' As with the other overrides, only a shown element is redrawn (the base constructor
			' sets the initial value before there is a panel).
			If _formElem IsNot Nothing Then
				_imageLoaded = False
				showPicture()
				' The stored size becomes the bitmap's pixel size converted to mm, so a loaded
				' image sets the element's size.
				MyBase.SizeMM = convertUnit(picBmap.Size, "px", "mm")
			End If
		End Set
	End Property
	''' <summary>
	''' Goes through innerElem so the inner control gets the font, then sizeToText refits the frame;
	''' nothing happens before the panel exists.
	''' </summary>
	Public Sub setDisplayFont(font As Font)
		If _formElem IsNot Nothing Then
			innerElem.Font = font
			sizeToText()
		End If
	End Sub
	Public Sub setDisplayFontColour()
		' IIf evaluates both branches, so currCellSpec must be set even when the element's own
		' colour is used.
		If _formElem IsNot Nothing Then innerElem.ForeColor = colourFromName(IIf(UseDefaultFontColour, currCellSpec.DefaultFontColour, FontColour))
	End Sub
	''' <summary>
	''' Set font for display and export
	''' </summary>
	'''<remarks>Setting the display font with .Font does not seem to trigger proper font setting,
	''' when the content is a barcode.  Changing the font name or size seems to have no effect.
	''' But the problem is overcome by using setDisplayFont, which uses .innerElem.Font.  Whys??
	''' </remarks>
	Public Property font As Font		' font for displaying/printing content
		Get
			Return _font
		End Get
		Set
			_font = Value
			' FontSpec is updated before the display so that export and outFont see the same font
			' as the screen.
			FontSpec = serialiseFont(_font)
			setDisplayFont(Value)
		End Set
	End Property

	Public Sub New(Optional parent As Object = Nothing)
		MyBase.New(parent)
		' Both timers tick every millisecond and are only started by the mouse-down handlers; the
		' handlers are attached once, here.
		timMove.Interval = 1
		AddHandler timMove.Tick, AddressOf timMoveTick
		timResize.Interval = 1
		AddHandler timResize.Tick, AddressOf timResizeTick
	End Sub
	Public Function SortKey() As Object
		Return ID
	End Function

	Public Overrides Function ToString() As String
		' The sort key is returned through an implicit conversion to String.
		Return SortKey()
	End Function
	Public Function CompareTo(other As clsUPElementSpec) As Integer Implements IComparable(Of clsUPElementSpec).CompareTo
		If SortKey() = other.SortKey() Then Return 0
		' The keys are compared late-bound as Objects: equal keys give 0, otherwise -1 when the
		' other key is larger and 1 when it is smaller.
		Return IIf(other.SortKey() > SortKey(), -1, 1)
	End Function
	Public Overrides Function xmlPropertyValue(tag As String, ByRef value As String) As Object
		If tag = "FontSpec" Then
			' On load a FontSpec value is also turned into _font; every tag's value is returned
			' unchanged.
			deSerialiseFont(value, _font)
			Return value
		End If
		Return value
	End Function
	Friend Overrides Function xmlExportObject(tag As String, obj As Object) As Object
		' On export FontSpec is serialised again from _font, so the saved text matches the live
		' font object.
		If tag = "FontSpec" Then Return serialiseFont(_font)
		Return obj
	End Function

	Private WithEvents timMove As New Timer			' used for mouse trackmove
	Private WithEvents timResize As New Timer		' used for marquee resizing
	Private prevSeqNo As Integer = 0
	Private wasSelected As Boolean = False			' save selected state at mouse down, so can test at mouse up
	Private startCursorPos As Point					' cursor position at start of drag
	Private lastCursorPos As Point					' last cursor position
	''' <summary>
	''' Shared by timMoveTick and timResizeTick on this instance, so a tick that arrives while
	''' another is still running is skipped.
	''' </summary>
	Private busy As Boolean = False					' flag to block re-entry in SyncLock
	''' <summary>
	''' ral, rar, rat and rab are set at marquee mouse-down when the click is within 5 px of that
	''' edge; a corner click sets two of them.
	''' </summary>
	Private ral As Boolean = False					' resize left
	Private rar As Boolean = False					' resize right
	Private rat As Boolean = False					' resize at top
	Private rab As Boolean = False					' resize at bottom
	Private posTL As Point
	Friend Sub show(Optional useDefaults As Boolean = False)
		' The panel is built lazily on first show and added to the canvas only once; setAlignment
		' then applies any centring flags.
		If _formElem Is Nothing Then makeFormElement(useDefaults)
		If Not canvasForm.Controls.Contains(_formElem) Then canvasForm.Controls.Add(_formElem)
		setAlignment()
		_formElem.Show()
	End Sub
	Friend Sub remove()
		If _formElem IsNot Nothing Then
			' After this the reference is cleared through the formElem setter, so a later show
			' builds a new panel; currElem, not necessarily Me, is taken out of the cell's list.
			If canvasForm.Controls.Contains(_formElem) Then canvasForm.Controls.Remove(_formElem)
			If currCellSpec.UPElementSpecList.Contains(currElem) Then currCellSpec.UPElementSpecList.Remove(currElem)
			formElem = Nothing
		End If
	End Sub
	Friend Sub makeFormElement(usedefaults As Boolean)		' create UPElementSpec
		' The panel's Tag points back to this spec, as each inner control's does, so event
		' handlers can reach it from the sender.
		_formElem = New Panel
		With _formElem
			.tag = Me
			.ForeColor = colourFromName(currCellSpec.MarqueeColour)
			.BackColor = Color.Transparent
			.BorderStyle = BorderStyle.None
			' Type must be one of T, P, B, R, H or V; any other value adds no inner control, and
			' the innerElem block below then fails.
			Select Case Type
				Case "T"
					newTextBox(usedefaults)
				Case "P"
					newPicture(usedefaults)
				Case "B", "R"
					newBox(usedefaults)
				Case "H", "V"
					newLine(usedefaults)
			End Select
			With innerElem
				AddHandler .MouseDown, AddressOf elemMouseDownHandler
				AddHandler .MouseUp, AddressOf elemMouseUpHandler
				AddHandler .Paint, AddressOf marqueeElemPaint
				' The inner control sits one border width inside the panel, and setInnerElemSize
				' makes the panel larger by marqueeBorderIncr, leaving a frame for the marquee and
				' the resize grips.
				.Location = New Point(marqueeBorderWidth, marqueeBorderWidth)	' innerElem location is marquee border width from marqueeElem location
				setInnerElemSize()
			End With
			.Location = convertUnit(PosMM, "mm", "px")
			' The outer panel's own handlers only get clicks that land in that frame, which is why
			' they do resizing rather than moving.
			AddHandler .MouseDown, AddressOf marqueeMouseDownHandler
			AddHandler .MouseUp, AddressOf marqueeMouseUpHandler
		End With
	End Sub
	Friend Sub redraw()
		_formElem.Refresh()
	End Sub
	Friend Sub setPicture(fn As String)
		' Keeps the old centre so the element can be re-centred on it after the new image changes
		' its size, e.g. centre (200,150) and a 120x80 px panel put the top-left at (140,110).
		Dim oldCentre As New Point(center)
		MyBase.Picture = fn
		picBmap = Bitmap.FromFile(MyBase.Picture, True)
		MyBase.SizeMM = convertUnit(picBmap.Size, "px", "mm")
		setInnerElemSize()
		CheckSize()
		' Marked loaded before showPicture, so it rescales the bitmap loaded here instead of
		' reading the file again.
		_imageLoaded = True
		showPicture()
		setPosCentered(oldCentre)
	End Sub
	Friend Sub showPicture()
		Dim caption As String = ""
		If Not _imageLoaded Then
			Dim fn As String = getEntryValue(Me, Nothing)
			' The caption is only drawn when no bitmap can be loaded.
			caption = "Browse for " & fn
			'------------------------------------------------Make picBmap
			picBmap = Nothing
			' Only names with an extension are tried; an existing file is loaded, and a missing
			' one gives a message and uses the file name without extension as the caption.
			If Not Path.GetExtension(fn) = "" Then
				If FileIO.FileSystem.FileExists(fn) Then
					picBmap = Bitmap.FromFile(fn, True)
					picImage.Size = convertUnit(MyBase.SizeMM, "mm", "px")
					CheckSize()
				ElseIf Not Path.GetExtension(fn) = "" Then
					MsgBox("The image file" & vbCrLf & Picture & vbCrLf & "does not exist")
					caption = Path.GetFileNameWithoutExtension(Picture)
				End If
			End If
			If picBmap Is Nothing Then
				' The placeholder bitmap is the element's current size in pixels, so the frame
				' does not jump when no image is found.
				picBmap = New Bitmap(CInt(convertUnit(MyBase.SizeMM.Width, "mm", "px", "X")), CInt(convertUnit(MyBase.SizeMM.Height, "mm", "px", "X")))
				picImage.Size = convertUnit(MyBase.SizeMM, "mm", "px")
				Dim grBox As Graphics = Graphics.FromImage(picBmap)
				Dim captionFont As Font
				Dim brush As New SolidBrush(colourFromName(FontColour))
				Dim format As New StringFormat
				format.Alignment = StringAlignment.Center
				format.LineAlignment = StringAlignment.Center
				'autoscale the font to fit the textlength in the picbox
				Dim sz As Integer = 16
				' Shrinks the bold Arial caption one point at a time from 16 until it is narrower
				' than the picture box, stopping at 8; e.g. a caption still too wide at 9pt is
				' drawn at 8pt anyway.
				Do
					captionFont = New Font("Arial", sz, FontStyle.Bold)
					If grBox.MeasureString(caption, captionFont, New SizeF(picImage.Width, picImage.Height), format).Width < picImage.Width OrElse sz = 8 Then Exit Do
					sz -= 1
				Loop
				grBox.DrawString(caption, captionFont, brush, New Rectangle(0, 0, picImage.Width, picImage.Height), format)
				grBox.Dispose()
			End If
			setInnerElemSize()
			_imageLoaded = True
		End If
		' The old image is disposed only after the new scaled copy is assigned, so the control
		' never holds a disposed image.
		Dim oldImage As Image = picImage.Image
		picImage.Image = resizeBmap(picBmap, picImage.Size)
		If oldImage IsNot Nothing Then oldImage.Dispose()
	End Sub
	Private Sub elemMouseDownHandler(sender As Object, e As MouseEventArgs)		'----------------------------element MouseDown
		If _inAlignment Then Exit Sub
		lastCertElementClicked = Me
		' With Shift held the current selection is kept and this element is added to it; otherwise
		' the selection is cleared first.
		If sender.ModifierKeys And Keys.Shift Then
		Else
			deselectAll()				' start with a clean slate
		End If
		If e.Button = MouseButtons.Right Then
			' right-click, show selected
			If Not certSelectedElements.Contains(Me) Then showSelected()
			' A right-click selects the element if needed and opens its properties without
			' starting a drag.
			showPropertyForm(Me)
			Exit Sub
		End If
		' The state is recorded before selecting, so mouse-up can tell a click on an already
		' selected element (toggle off) from a new selection.
		wasSelected = certSelectedElements.Contains(Me)
		If Not certSelectedElements.Contains(Me) Then showSelected()
		startCursorPos = canvasForm.PointToClient(Cursor.Position)
		lastCursorPos = startCursorPos
		timMove.Start()
	End Sub
	Private Sub elemMouseUpHandler(sender As Object, e As MouseEventArgs)		'------------------------------------------ MouseUp
		If _inAlignment Then alignmentElements() : Exit Sub
		timMove.Stop()
		' Any movement clears CentreV and CentreH on all selected elements, because a dragged
		' position would otherwise be overridden by centring.
		If Not canvasForm.PointToClient(Cursor.Position) = startCursorPos Then
			' clicked and moved mouse.  wasSelected is irrelevant
			For Each elem In certSelectedElements
				elem.CentreV = False
				elem.CentreH = False
				If propertiesForm IsNot Nothing Then propertiesForm.reshow(Me)
			Next
		ElseIf wasSelected Then
			showUnselected()		' toggle selected state
		End If
	End Sub
	Friend Sub timMoveTick(sender As Object, e As System.EventArgs)
		If Not busy Then
			busy = True
			Dim pos As Point = canvasForm.PointToClient(Cursor.Position)
			For Each elem As clsUPElementSpec In certSelectedElements
				' Each tick moves every selected panel by the cursor change since the last tick;
				' setPos clamps it to the canvas and updates PosMM. E.g. last (100,100) and now
				' (104,97) shift each panel by (+4,-3).
				elem.setPos(elem.formElem.Location + pos - lastCursorPos)
				If propertiesForm IsNot Nothing Then propertiesForm.reshow(elem)
			Next
			lastCursorPos = pos
			busy = False
		End If
	End Sub
	Private Sub marqueeMouseDownHandler(sender As Object, e As MouseEventArgs)		'MouseDown
		' Text elements cannot be resized through the frame, since their size follows their text
		' through sizeToText.
		If Not Type = "T" Then
			If e.Button = MouseButtons.Right Then
				showPropertyForm(Me)
			Else
				Dim pos As Point = _formElem.PointToClient(Cursor.Position)
				If Not _inAlignment Then
					' The grips are 5 px bands: for a 60 px wide panel a click at X=57 sets rar,
					' since 57 ≥ 55.
					ral = pos.X < 5
					rar = pos.X >= _formElem.Width - 5
					rat = pos.Y < 5
					rab = pos.Y >= _formElem.Height - 5
					wasSelected = certSelectedElements.Contains(Me)
					If sender.ModifierKeys And Keys.Shift Then

					Else
						deselectAll()			' start with a clean slate
					End If
					If Not certSelectedElements.Contains(Me) Then showSelected()
					For Each elem In certSelectedElements
						' Selected panels are brought forward so the ones being resized are drawn
						' above the others.
						elem.formElem.BringToFront()
					Next
					startCursorPos = canvasForm.PointToClient(Cursor.Position)
					lastCursorPos = startCursorPos
					timResize.Start()
				End If
			End If
		End If
	End Sub
	Private Sub marqueeMouseUpHandler(sender As Object, e As MouseEventArgs)		'MouseUp
		If Not _inAlignment Then
			timResize.Stop()
			If canvasForm.PointToClient(Cursor.Position) <> startCursorPos Then
				'------------------------------------------------- resized
				setPos(_formElem.Location)
				' The committed size is the inner control's pixel size converted to mm, which
				' excludes the marquee frame.
				MyBase.SizeMM = convertUnit(_formElem.Controls(0).Size, "px", "mm")
				setAlignment()
				If propertiesForm IsNot Nothing Then propertiesForm.reshow(Me)
			End If
		End If
	End Sub
	Friend Sub timResizeTick(sender As Object, e As System.EventArgs)
		If Not busy Then
			busy = True
			' The cursor change since the last tick, in canvas pixels.
			Dim pos As Point = canvasForm.PointToClient(Cursor.Position) - lastCursorPos
			canvasForm.SuspendLayout()
			' Ctrl doubles the size change and moves the opposite edge as well, so the element
			' grows or shrinks about its centre.
			Dim withCtrl As Boolean = Control.ModifierKeys And Keys.Control
			For Each elem As clsUPElementSpec In certSelectedElements
				'--------------------------------------------------------------resize
				With elem.formElem
					' The aspect ratio is taken before this tick's change so Alt or LockAR can
					' restore it.
					Dim ar As Single = .Width / .Height	' aspect ratio
					' A vertical line never changes width and a horizontal line never changes
					' height from a drag.
					If (ral Or rar) AndAlso Not elem.Type = "V" Then .Width += pos.X * IIf(ral, -1, 1) * IIf(withCtrl, 2, 1)
					If (rat Or rab) AndAlso Not elem.Type = "H" Then .Height += pos.Y * IIf(rat, -1, 1) * IIf(withCtrl, 2, 1)
					If ral Then .Left += pos.X
					If rar And withCtrl Then .Left -= pos.X
					If rat Then .Top += pos.Y
					If rab And withCtrl Then .Top -= pos.Y
					' A floor of cPicFrame px keeps both dimensions positive and the grips
					' reachable.
					If .Width < cPicFrame Then .Width = cPicFrame				' make sure size > 0
					If .Height < cPicFrame Then .Height = cPicFrame
					' And binds tighter than Or, so this is (Alt held) Or LockAR. With the left
					' grip height follows width; otherwise width follows height, e.g. 100x50
					' dragged 10 px down becomes 120x60.
					If Control.ModifierKeys And Keys.Alt Or elem.LockAR Then	' keep aspect ratio
						If ral Then
							.Height = CInt(Fix(.Width / ar))
						Else
							.Width = CInt(Fix(.Height * ar))
						End If
					End If
					' The inner control keeps the border inset, and pictures are re-rendered at
					' the new size on every tick.
					.Controls(0).Size = .Size - marqueeBorderIncr
				End With
				If elem.Type = "P" Then elem.showPicture()
			Next
			canvasForm.ResumeLayout()
			lastCursorPos += pos
			busy = False
		End If
	End Sub
	Friend Sub setTextAlignment(oldTextLength As Integer)
		' The change in character count is used as a pixel shift: text going from 10 to 16
		' characters moves a Centre-aligned element left 3 px and a Right-aligned one 6 px.
		Dim widthChg As Integer = Ceiling(innerElem.Text.Length - oldTextLength)
		If TextAlign = "Centre" Then _formElem.Left -= widthChg / 2
		If TextAlign = "Right" Then _formElem.Left -= widthChg
		setPos(_formElem.Location)
	End Sub
	Private Sub alignmentElements()
		If menuForm IsNot Nothing Then
			' Me is the reference and the other selected elements move relative to it. When
			' several boxes are ticked, the later tests win on the same axis, e.g. Right over
			' Centre over Left.
			For Each elem In certSelectedElements
				Dim newpos As Point = elem.formElem.Location
				If elem IsNot Me Then
					With menuForm
						If .chkAlignLeft.Checked Then newpos.X = _formElem.Location.X
						' E.g. a reference at X=100 and 80 wide (centre 140) puts a 40-wide
						' element at X=120.
						If .chkAlignCentre.Checked Then newpos.X = center.X - elem.formElem.Width / 2
						If .chkAlignRight.Checked Then newpos.X = _formElem.Location.X + _formElem.Width - elem.formElem.Width
						If .chkAlignTop.Checked Then newpos.Y = _formElem.Location.Y
						If .chkAlignMiddle.Checked Then newpos.Y = center.Y - elem.formElem.Height / 2
						If .chkAlignBottom.Checked Then newpos.Y = _formElem.Location.Y + _formElem.Height - elem.formElem.Height
					End With
					elem.formElem.Location = newpos
					elem.setPos(newpos)
				End If
				elem.inAlignment = False
			Next
		End If
		' This is called even when menuForm is Nothing, so the canvas always leaves alignment
		' mode.
		canvasForm.EndAlignElements()
	End Sub
	Private Sub marqueeElemPaint(sender As Object, e As PaintEventArgs)			'---------------draw marquee rectangle
		Dim gfx As Graphics = _formElem.CreateGraphics()
		' Attached to the inner control's Paint, but the marquee is drawn on the outer panel with
		' the selected pen or the null pen.
		gfx.DrawRectangle(IIf(_isSelected, marqueeLinePen, marqueeNullPen), 0, 0, _formElem.Size.Width, _formElem.Size.Height)
		If sender.tag IsNot Nothing Then
			gfx.Dispose()
			gfx = innerElem.CreateGraphics()
			' Boxes of type B get FillColour and lines get LineColour painted over the whole inner
			' control; other types keep their own rendering.
			Select Case CType(sender.tag, clsUPElementSpec).Type
				Case "B"
					Using fillBrush As New SolidBrush(colourFromName(FillColour))
						gfx.FillRectangle(fillBrush, 0, 0, sender.Width, sender.Height)
					End Using
				Case "H", "V"
					Using lineBrush As New SolidBrush(colourFromName(LineColour))
						gfx.FillRectangle(lineBrush, 0, 0, sender.Width, sender.Height)
					End Using
			End Select
		End If
		gfx.Dispose()
	End Sub
	Friend Sub showSelected()								'----------------------------------------showSelected
		' No duplicate check here; both handlers test Contains before calling.
		certSelectedElements.Add(Me)
		_isSelected = True
		_formElem.Invalidate(True)
		If menuForm IsNot Nothing Then menuForm.showHideAlignment()
		If propertiesForm IsNot Nothing Then propertiesForm.reshow(Me)
	End Sub
	Friend Sub showUnselected()											'------------------------------------------showUnselected
		If certSelectedElements.Contains(Me) Then certSelectedElements.Remove(Me)
		_isSelected = False
		' Deselected R elements go behind the others so rectangles act as backgrounds.
		If Type = "R" Then _formElem.SendToBack()
		_formElem.Invalidate(True)
		If menuForm IsNot Nothing Then menuForm.showHideAlignment()
		If propertiesForm IsNot Nothing Then propertiesForm.reshow(Me)
	End Sub
	Friend Sub setEntrySequence(i As Integer)								'--------------------------------------setEntrySequence
		' Needs an entry to have been assigned.
		_entry.SeqNo = i
	End Sub

	Friend Sub setPosCentered(anchor As Point)
		Dim pos As New Point(anchor.X - _formElem.Width / 2, anchor.Y - _formElem.Height / 2)
		setPos(pos)
	End Sub
	''' <summary>
	''' Both overloads take the position ByRef, so a clamped point also changes the caller's
	''' variable.
	''' </summary>
	Friend Sub setPos(ByRef x As Integer, y As Integer)						'------------------------------------------setPos(x,y)
		setPos(New Point(x, y))
	End Sub
	Friend Sub setPos(ByRef loc As Point)									'-------------------------------------------- setPos(point)
		If _formElem IsNot Nothing Then
			If loc.X < 0 Then loc.X = 0
			' Keeps the panel inside the canvas, e.g. an 800 px wide canvas, a 100 px panel and
			' X=750 give X=700.
			If loc.X > canvasForm.ClientRectangle.Width - formElem.ClientRectangle.Width Then loc.X = canvasForm.ClientRectangle.Width - formElem.Width
			If loc.Y < 0 Then loc.Y = 0
			If loc.Y > canvasForm.ClientRectangle.Height - formElem.Height Then loc.Y = canvasForm.ClientRectangle.Height - formElem.Height
			If _formElem.Location <> loc Then _formElem.Location = loc
		End If
		' PosMM is written even when there is no panel, so the stored position still follows the
		' argument.
		MyBase.PosMM = convertUnit(loc, "px", "mm")
	End Sub
	Friend Sub setWidth(w As Integer)			'--------------------------------------------------------set width
		' Width and height are in mm and only change the stored size and re-centre; the
		' setElemSize methods then push the size to the controls.
		MyBase.SizeMM = New Size(w, MyBase.SizeMM.Height)
		setAlignment()
	End Sub
	Friend Sub setHeight(h As Integer)		'------------------------------------------------------------set height
		MyBase.SizeMM = New Size(MyBase.SizeMM.Width, h)
		setAlignment()
	End Sub
	Friend Sub setElemSizeW(sz As Integer)	'------------------------------------------------------------resize width
		setWidth(sz)
		setInnerElemSize()
		redraw()
	End Sub
	Friend Sub setElemSizeH(sz As Integer)	'----------------------------------------------------------resize height
		setHeight(sz)
		setInnerElemSize()
		redraw()
	End Sub
	Friend Sub setLineWidth(sz As Integer)		'------------------------------------------------------------setLineWidth
		' A vertical line's thickness is its width and a horizontal line's thickness is its
		' height.
		If Type = "V" Then
			setWidth(sz)
		Else
			setHeight(sz)
		End If
		setInnerElemSize()
		redraw()
	End Sub
	Private Sub setInnerElemSize()
		' The inner control gets the printed size and the panel adds the marquee frame on top of
		' it.
		innerElem.Size = convertUnit(MyBase.SizeMM, "mm", "px")			' set size for printing
		_formElem.Size = innerElem.Size + marqueeBorderIncr			' set size for display
	End Sub
	Private Sub setAlignment()
		' A 0 passed for an axis means that axis is left alone, since centreOn only moves axes
		' whose target is positive.
		If CentreV Or CentreH Then centreOn(IIf(CentreH, canvasForm.ClientRectangle.Width / 2, 0), IIf(CentreV, canvasForm.ClientRectangle.Height / 2, 0))
	End Sub
	Friend Sub centreOn(x As Integer, y As Integer)			'------------------------------------------------------------centreOn
		With _formElem
			Dim loc As Point = .Location
			' E.g. x=400 on a 100 px wide panel gives loc.X=350; no clamping is done here.
			If x > 0 Then loc.X = x - .Width / 2
			If y > 0 Then loc.Y = y - .Height / 2
			.Location = loc
			MyBase.PosMM = convertUnit(loc, "px", "mm")
		End With
	End Sub
	Private Sub CheckSize()					' for image files, check aspect ratio is preserved and size is no larger than canvas size
		If canvasForm IsNot Nothing Then
			Dim wRect As Rectangle = canvasForm.ClientRectangle
			' Only an element larger than the canvas in either dimension is scaled down, keeping
			' its aspect ratio.
			If _formElem.Width > wRect.Width Or _formElem.Height > wRect.Height Then
				Dim ar As Single = _formElem.Width / _formElem.Height
				Dim szw As New Size
				' A shape wider in ratio than the canvas fills the canvas width less two borders
				' and takes height from the ratio, e.g. 1000x500 on 800x600 (2 > 1.33) is fitted
				' by width.
				If ar > wRect.Width / wRect.Height Then
					szw.Width = convertUnit(wRect.Width - marqueeBorderWidth * 2, "px", "mm", "X")
					szw.Height = szw.Width / ar
				Else
					szw.Height = convertUnit(wRect.Height - marqueeBorderWidth * 2, "px", "mm", "X")
					szw.Width = szw.Height * ar
				End If
				MyBase.SizeMM = szw
				setInnerElemSize()
			End If
		End If
	End Sub
	Private Sub newTextBox(usedefaults As Boolean)			'-------------------------------------------set up text elem context
		With _formElem
			Dim elem As New Label
			With elem
				.tag = Me
				.AutoSize = False
				.BackColor = Color.Transparent
				.BorderStyle = BorderStyle.None
				' New elements take the cell's default font and colour and placeholder text;
				' loaded ones use their own spec and the resolved entry value.
				If usedefaults Then
					deSerialiseFont(currCellSpec.DefaultFont, .Font)
					.ForeColor = colourFromName(currCellSpec.DefaultFontColour)
					.Text = "~New text~"
				Else
					deSerialiseFont(FontSpec, .Font)
					.ForeColor = colourFromName(FontColour)
					.Text = getEntryValue(Me, Nothing)		' content or entrySpec?
				End If
				.TextAlign = ContentAlignment.MiddleCenter
			End With
			.Controls.Add(elem)
			sizeToText()
		End With
	End Sub
	Friend Sub sizeToText()
		' Removing LF and splitting on CR makes both CRLF and CR line breaks.
		Dim strings() As String = innerElem.Text.Replace(vbLf, "").Split(vbCr)
		Dim gfx As Graphics = innerElem.CreateGraphics
		Dim nh As Integer = 0
		Dim nw As Integer = 0
		For Each ss In strings
			Dim sz As SizeF = gfx.MeasureString(ss, innerElem.Font, canvasForm.Width)
			' Width is the widest line plus 4 px and each line adds 1.2 times its height, e.g.
			' lines of 80x20 and 120x20 give 124x48; lines wrap at the canvas width.
			If sz.Width > nw Then nw = sz.Width + 4
			nh += sz.Height * 1.2
		Next
		gfx.Dispose()
		MyBase.SizeMM = convertUnit(New Size(nw, nh), "px", "mm")
		setInnerElemSize()
	End Sub
	''' <summary>
	''' The cached source bitmap, scaled into picImage by resizeBmap on each showPicture.
	''' </summary>
	Private picBmap As Bitmap = Nothing
	Private Const cPicFrame As Integer = 10
	Friend Sub newPicture(usedefaults As Boolean)	'-------------------------------------------set up picture elem context
		With _formElem
			Dim elem As New PictureBox
			elem.tag = Me
			With elem
				If usedefaults Then
					' The default fill contrasts with the cell's default background and the font
					' colour with the fill; MyBase.FontColour skips the override, which would need
					' an inner control that does not exist yet.
					FillColour = IIf(currCellSpec.DefaultBackColour = "Black", "White", "Black")
					MyBase.FontColour = IIf(FillColour = "Black", "White", "Black")
					' A blank 150x100 bitmap gives a new picture its starting size.
					picBmap = New Bitmap(150, 100)
					MyBase.SizeMM = convertUnit(picBmap.Size, "px", "mm")
				End If
				.BackColor = colourFromName(FillColour)
				.BorderStyle = IIf(Border, BorderStyle.FixedSingle, BorderStyle.None)
			End With
			.Controls.Add(elem)
			_imageLoaded = False
			showPicture()
		End With
	End Sub
	Private Sub newBox(usedefaults As Boolean)	'----------------------------------------------------------set up box elem context
		With _formElem
			Dim elem As New Panel
			elem.tag = Me
			With elem
				If usedefaults Then FillColour = IIf(currCellSpec.DefaultBackColour = "Black", "White", "Black")
				.BackColor = colourFromName(FillColour)
				.BorderStyle = IIf(Border, BorderStyle.FixedSingle, BorderStyle.None)
			End With
			.Controls.Add(elem)
		End With
	End Sub
	Private Sub newLine(usedefaults As Boolean)	'----------------------------------------------------------set up line elem context
		With _formElem
			Dim elem As New Panel
			elem.tag = Me
			With elem
				If usedefaults Then
					FillColour = IIf(currCellSpec.DefaultBackColour = "Black", "White", "Black")
					' A default line is 40 mm long and LineWidth thick, lying along the axis its
					' type gives.
					MyBase.SizeMM = IIf(Type = "H", New Size(40, LineWidth), New Size(LineWidth, 40))
				End If
				.BackColor = colourFromName(LineColour)
			End With
			.Controls.Add(elem)
		End With
	End Sub

	'=======================================================================================DRAWING code for cell
	Friend Sub draw(gfx As Graphics, cell As Rectangle, scale As Single)
		' scale is factor to convert UPElement size in mm to printer size.  =0.201 for pages, 1 for cells
		If Type = "T" Then		' text
			' Text elements are drawn as strings and every other type as a rectangle or image.
			drawText(gfx, cell, scale)
		Else
			drawBox(gfx, cell, scale)
		End If
	End Sub
	Private Sub drawText(gfx As Graphics, cell As Rectangle, scale As Single)		'---------------------------------------------------draw text element
		Dim textFont As Font = outFont(scale)
		Dim outbrush As Brush = outTextBrush()
		Dim lineSz As SizeF = gfx.MeasureString(getEntryValue(Me, Nothing), textFont)
		Dim txtSz As SizeF = gfx.MeasureString(getEntryValue(Me, Nothing), textFont)
		Dim x As Integer = cell.X + PosMM.X * scale
		Dim y As Integer = cell.Y + PosMM.Y * scale
		' Centring uses the middle of the cell canvas in scaled units, e.g. cell.X 0, CanvasWidth
		' 200, scale 1 and text 50 wide give x=75.
		If CentreV Then y = cell.Y + currCellSpec.CanvasHeight * scale / 2 - txtSz.Height / 2
		If CentreH Then
			x = cell.X + currCellSpec.CanvasWidth * scale / 2 - txtSz.Width / 2
		ElseIf TextAlign = "Centre" Then
			x += (lineSz.Width - txtSz.Width) / 2
		ElseIf TextAlign = "Right" Then
			x += (lineSz.Width - txtSz.Width)
		End If
		gfx.DrawString(getEntryValue(Me, Nothing), textFont, outbrush, x, y)
	End Sub
	Private Function outFont(scale As Single) As Font
		Dim fspec As String = FontSpec
		' FontSpec is read as name|size|flags, where the first flag character Y means bold and the
		' second Y italic; an empty spec or UseDefaultFont uses the cell default.
		If fspec = "" Or UseDefaultFont Then fspec = currCellSpec.DefaultFont
		Dim fontParts() As String = fspec.Split("|")
		Dim style As New FontStyle
		If fontParts(2).Substring(0, 1) = "Y" Then style = style Or FontStyle.Bold
		If fontParts(2).Substring(1, 1) = "Y" Then style = style Or FontStyle.Italic
		' The point size is scaled, e.g. "Arial|10|YN" at scale 0.5 gives bold Arial, with 10 ×
		' 0.5 = 5 passed through parseSng.
		Return New Font(fontParts(0), parseSng(CDbl(fontParts(1)) * scale), style)
	End Function
	Private Function outTextBrush() As Brush
		Dim fcol As String = FontColour
		If fcol = "" Or UseDefaultFontColour Then fcol = currCellSpec.DefaultFontColour
		Return New SolidBrush(colourFromName(fcol))
	End Function
	Private Sub drawBox(gfx As Graphics, cell As Rectangle, scale As Single)	'------------------------------------------------draw box/line/picture
		' Position and size in mm are multiplied by scale and offset by the cell's origin.
		Dim rect As Rectangle = New Rectangle(cell.X + PosMM.X * scale, cell.Y + PosMM.Y * scale, MyBase.SizeMM.Width * scale, MyBase.SizeMM.Height * scale)
		If Type = "P" Then
			Dim fn As String = getEntryValue(Me, Nothing)
			If Path.GetExtension(fn) = "" OrElse Not FileIO.FileSystem.FileExists(fn) Then
				' Cancel sets abort and stops; OK skips only this picture.
				If MsgBox("The image file" & vbCrLf & Picture & vbCrLf & "does not exist", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then
					abort = True : Exit Sub
				End If
				Exit Sub
			End If
			' The image file is opened again on each draw and disposed straight after.
			Using bmap As Image = Image.FromFile(fn, True)
				gfx.DrawImage(bmap, rect)
			End Using
		Else
			gfx.FillRectangle(New SolidBrush(colourFromName(FillColour)), rect)
		End If
		If Border Then
			' The border is a thin black line on the same rectangle.
			gfx.DrawRectangle(New Pen(Color.Black, 0.25), rect)
		End If
	End Sub
End Class
