' Builds Windows Forms editing frames for competition entries and moves data between those frames
' and clsEntry objects. Frames sit either in a nested TabControl of medium pages and class pages
' (makeEntryEditorTabs) or in a single panel for a flat entry list (makeEntryEditorEntryFrames);
' one of these must run first, because it fills frameList, which every populate, clear, gather and
' handler-wiring routine walks. Populating stores each entry in its frame's Tag and copies its
' values into the controls; gathering reads the controls back into the entry. Change handlers are
' detached with setHandlers(True) while code fills controls and reattached afterwards. Controls
' are found again by the names the makePanel functions give them, so names and lookups must stay
' in step.
Option Compare Text

Imports System.Collections.Generic
Imports System.IO
Imports System.Windows.Forms
Imports cmImage

Public Class clsEntryEditorFrameMaker

	''' <summary>
	''' Margin in pixels used by the layout helpers, as the left offset of each frame and as the
	''' first frame's top.
	''' </summary>
	Private Const gutter As Int32 = 5
	''' <summary>
	''' Height of each row panel inside a frame; it also sizes the image box, which is rowcount *
	''' panelHeight + 2 pixels square.
	''' </summary>
	Private Const panelHeight As Int32 = 27

	''' <summary>
	''' Shared, so writing it through showEntryStatus or makeEntryEditorEntryFrames affects every
	''' instance; it is read when the Status button is built and in gatherEntries.
	''' </summary>
	Private Shared _showEntryStatus As Boolean = False

	Private tooltip As New ToolTip
	''' <summary>
	''' Every frame built by the last make call, across all class pages in tab mode; it is cleared
	''' and refilled on each make call.
	''' </summary>
	Private frameList As New List(Of System.Windows.Forms.Panel)

	Private _userChangeDelegate As showUserChangedEntry = Nothing
	Private _showEntrant As showEntrant = Nothing

	''' <summary>
	''' Set only by makeEntryEditorTabs and typed Object, so calls such as .controls and
	''' .Selectedtab on it are resolved at run time; it stays Nothing in flat-list mode.
	''' </summary>
	Private _ownerTabPage As Object = Nothing
	Private _allowNewImages As Boolean = True
	Private _showEntrantPanel As Boolean = False
	''' <summary>
	''' Bottom edge of the last frame that createFrames placed, i.e. the height of the stacked
	''' frames plus the top gutter.
	''' </summary>
	Private _entriesHeight As Integer

	''' <summary>
	''' Cleared by gatherEntry when the user ignores a missing image, so later frames in the same
	''' gather are not asked again; gatherEntries sets it back to True when it finishes.
	''' </summary>
	Private imageCheck As Boolean = True

	Public Shared WriteOnly Property showEntryStatus As Boolean
		Set(value As Boolean)
			_showEntryStatus = value
		End Set
	End Property

	Public ReadOnly Property entriesHeight As Integer
		Get
			Return _entriesHeight
		End Get
	End Property

	Friend Delegate Sub changeEntrantEventHandler(ByVal fPath As String)
	''' <summary>
	''' Raised by decodeSFN with the chosen file path when the user answers No to the decoded-name
	''' dialog.
	''' </summary>
	Friend Event changeEntrant As changeEntrantEventHandler

	Friend Delegate Sub associationChangedEventHandler()
	''' <summary>
	''' Raised when an entry loses its image and when newImage links a file taken from the
	''' competition image folder.
	''' </summary>
	Friend Event associationChanged As associationChangedEventHandler

	Friend Delegate Sub showUserChangedEntry(ByVal er As clsEntry)
	Friend Delegate Sub showEntrant(ByVal ent As clsEntrant)

	''' <summary>
	''' Rebuilds the medium and class tabs for the current competition and one blank frame per
	''' allowed entry on each class page; no entry data is filled in here.
	''' </summary>
	Friend Sub makeEntryEditorTabs(ByVal ownerTabPage As TabControl, Optional ByVal userChangeDelegate As showUserChangedEntry = Nothing, Optional allowNewImages As Boolean = True, Optional showEntrantPanel As Boolean = False)

		ownerTabPage.SuspendLayout()

		_userChangeDelegate = userChangeDelegate
		_allowNewImages = allowNewImages
		_showEntrantPanel = showEntrantPanel
		_ownerTabPage = ownerTabPage

		' Earlier medium pages are removed by name and any other pages are kept; ndx advances only
		' when nothing was removed, because RemoveAt shifts the later pages down one place.
		Dim ndx As Int32 = 0
		Do While ndx < ownerTabPage.TabPages.Count
			If ownerTabPage.TabPages(ndx).Name = "tabMedium" Then
				Dim oldPage As TabPage = ownerTabPage.TabPages(ndx)
				ownerTabPage.TabPages.RemoveAt(ndx)
				oldPage.Dispose()
			Else
				ndx += 1
			End If
		Loop

		' The old frames were disposed together with their pages, so the list is emptied before
		' createFrames adds the new ones.
		frameList.Clear()

		' Each medium page's Tag holds its clsMedium and each class page's Tag its clsClass;
		' populateTabFrames, showTabsHaveEntries and showClassTab later match these by Name.
		For Each med As clsMedium In currComp.MediumList

			Dim pgMedium As New TabPage
			ownerTabPage.TabPages.Add(pgMedium)
			With pgMedium
				.SuspendLayout()
				.Name = "tabMedium"
				.Tag = med
				' Captions start bracketed, meaning no entries; showTabsHaveEntries drops the
				' brackets once a page holds a valid entry.
				.Text = "[" & med.Name & "]"
				tooltip.SetToolTip(pgMedium, "[..] indicates that this photographer currently has no entries in this medium")
				Dim classTabCtrl As New TabControl
				classTabCtrl.Name = "tabClasses"
				classTabCtrl.SetBounds(0, 0, ownerTabPage.DisplayRectangle.Width, ownerTabPage.DisplayRectangle.Height)
				classTabCtrl.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Bottom Or AnchorStyles.Right
				pgMedium.Controls.Add(classTabCtrl)
				' Switching class page updates currClass and currMedium through
				' medPage_SelectedIndexChanged.
				AddHandler classTabCtrl.SelectedIndexChanged, AddressOf medPage_SelectedIndexChanged

				For Each cls As clsClass In med.ClassList
					Dim pgclass As New TabPage
					classTabCtrl.TabPages.Add(pgclass)
					With pgclass
						.SuspendLayout()
						.Name = "tabClasses"
						.SetBounds(0, 0, classTabCtrl.DisplayRectangle.Width, classTabCtrl.DisplayRectangle.Height)
						.Tag = cls
						.AutoScroll = True
						.Text = "[" & cls.Name & "]"
						.BackColor = System.Drawing.Color.White

						tooltip.SetToolTip(pgclass, "[..] indicates that this photographer currently has no entries in this class")
						Call createFrames(pgclass, cls)
						.ResumeLayout()
					End With
				Next
				.ResumeLayout()
			End With

		Next

		ownerTabPage.ResumeLayout()
		' Handlers are attached only after every frame exists, and the frames are still empty, so
		' no change handler fires during the build.
		setHandlers(False)

	End Sub

	''' <summary>
	''' Flat-list mode: one frame per entry in entryList, each laid out for that entry's class; the
	''' frames are not filled here, and their handlers are first attached when
	''' populateEntryEditorFrames ends with setHandlers(False).
	''' </summary>
	Friend Sub makeEntryEditorEntryFrames(ByVal owner As System.Windows.Forms.Panel,
																				ByVal entryList As List(Of clsEntry),
	 																			ByVal showEntrantDelegate As showEntrant,
																				Optional ByVal userChangeDelegate As showUserChangedEntry = Nothing,
																				Optional ByVal imageFolder As String = "",
																				Optional ByVal showBrowseImage As Boolean = False,
																				Optional ByVal showEntrantPanel As Boolean = True,
																				Optional showEntryStatus As Boolean = True)

		_showEntrant = showEntrantDelegate
		_userChangeDelegate = userChangeDelegate
		_showEntrantPanel = showEntrantPanel
		' This writes the shared field, so the Status button setting also reaches frames that
		' other instances build afterwards.
		_showEntryStatus = showEntryStatus
		frameList.Clear()
		Call createFrames(owner, entrylist:=entryList)

	End Sub

	''' <summary>
	''' fTop and seq are passed ByRef into makeFrame, which moves fTop down past each frame and
	''' increments seq, so frames stack and are numbered from 1. In class mode cls must be given and
	''' entryList left Nothing.
	''' </summary>
	Private Sub createFrames(ByVal owner As System.Windows.Forms.Panel, Optional ByVal cls As clsClass = Nothing, Optional ByVal entryList As List(Of clsEntry) = Nothing)

		Dim fTop As Int32 = gutter
		Dim seq As Int32 = 1
		Dim panelList As New List(Of System.Windows.Forms.Panel)
		If entryList Is Nothing Then
			' In class mode the frame count is the class's MaxEntries capped at 50; for example
			' MaxEntries 4 gives frames numbered 1 to 4.
			For ndx = 1 To Math.Min(cls.MaxEntries, 50)
				panelList.Add(makeFrame(owner, fTop, cls, seq))
			Next
		Else
			For ndx = 0 To entryList.Count - 1
				panelList.Add(makeFrame(owner, fTop, entryList(ndx).compClass, seq))
			Next

		End If
		' Frames from every class page collect in one list, so later handler wiring and clearing
		' reach all pages.
		frameList.AddRange(panelList)

		Dim tabIndex As Int32 = 1
		For Each f As Panel In panelList

			' fTop is already the bottom of the last frame, so either every frame moves 10 pixels
			' right or none does: they move only when the whole stack is shorter than the owner.
			If fTop < owner.Height Then
				f.Left += 10
			End If
			' Tab order follows the displayed entry number.
			f.TabIndex = tabIndex
			tabIndex += 1

		Next

		_entriesHeight = fTop
	End Sub

	''' <summary>
	''' Builds one frame: pnlIDs on the left, pnlData to its right holding the row panels, and a
	''' CMimage at the right edge. Only rows relevant to the class are shown, and setPanel stacks
	''' them; the frame height follows the visible rows, with a floor of 73. fTop moves down by the
	''' frame height less one so neighbouring borders overlap, and seq is incremented for the next
	''' frame.
	''' </summary>
	Private Function makeFrame(ByVal owner As Panel, ByRef fTop As Int32, ByVal cls As clsClass, ByRef seq As Int32) As Panel

		' This is used for both the simple tab and the full tab page

		Dim fRec As New Panel
		fRec.SuspendLayout()
		owner.Controls.Add(fRec)
		' Width is the owner width less 30; for an owner 600 wide the frame is 570.
		fRec.Width = owner.Width - 10 - 20		' Allow for scrollbar
		Dim pnlIDs As Panel = makePanelIDs(fRec, seq)
		Dim pnlData As New Panel
		pnlData.Name = "pnlData"
		pnlData.Width = fRec.Width - pnlIDs.Width + 1		'			The border overlaps the selboxframe
		fRec.Controls.Add(pnlData)

		Dim imagesize As Int32 = 0
		' The image box is square and sized to the rows beside it: three base rows, plus one when
		' the entrant row shows and one when the class has qualifier text. With both, 5 * 27 + 2 =
		' 137 pixels, taken from pnlData's width. Portfolios and media without images keep an
		' image size of 0.
		If cls.medium.hasImages And Not cls.isPortfolio Then
			Dim rowcount As Int32 = 3
			If _showEntrantPanel Then
				rowcount += 1
			End If
			If cls.QualifierText <> "" Then
				rowcount += 1
			End If
			imagesize = rowcount * panelHeight + 2
			pnlData.Width -= imagesize
		End If

		Dim pnlEntrant As Panel = makePanelEntrant(pnlData, cls)
		Dim pnlTitleDescription As Panel = makePanelTitleDescription(pnlData, cls)
		Dim pnlHavePrint As Panel = makePanelHavePrint(pnlData, cls)
		Dim pnlQualifier As Panel = makePanelQualifier(pnlData, cls)
		Dim pnlCommands As Panel = makePanelCommands(pnlData, cls)
		Dim pnlImageFile As Panel = makePanelImageFile(pnlData, cls)

		' The CMimage is linked to the frame's single TextBox, txtImageFile, found in the
		' image-file row.
		Dim fImage As New cmImage.CMimage
		With fImage
			.Name = "cmImage"
			.Size = New System.Drawing.Size(imagesize, imagesize)
			.BorderStyle = BorderStyle.FixedSingle
			.Visible = True
			' Offset -4 gives Left = fRec.Width - imagesize - 5 + 4, so the box sits 1 pixel from
			' the frame's right edge.
			rightAlign(fImage, fRec, -4)
			fRec.Controls.Add(fImage)
			' Visibility depends on the medium alone, so a portfolio frame in an image medium
			' still shows the box, at width 0.
			.Visible = cls.medium.hasImages
			Dim objControl As Control
			For Each objControl In pnlImageFile.Controls
				If TypeOf objControl Is TextBox Then
					.FilePathTextBox = objControl
				End If
			Next
		End With

		' Row order is entrant, image file, title/description, have-print, qualifier, commands;
		' each setPanel call returns the height it used, or 0 for a hidden row.
		Dim top As Int32 = 0

		top += setPanel(pnlEntrant, top, _showEntrantPanel)
		top += setPanel(pnlImageFile, top, cls.medium.hasImages And Not cls.isPortfolio)
		top += setPanel(pnlTitleDescription, top, True)
		top += setPanel(pnlHavePrint, top, cls.medium.IsPrint Or cls.medium.IsBoth)
		top += setPanel(pnlQualifier, top, cls.QualifierText <> "")
		top += setPanel(pnlCommands, top, True)

		With pnlData
			.Location = New Point(pnlIDs.Width - 1, 0)
			' The 73-pixel floor keeps room for the two-line ID panel, whose ID labels are
			' anchored to its bottom.
			.Height = Math.Max(top + 2, 73)
			.BorderStyle = BorderStyle.FixedSingle
		End With

		pnlIDs.Location = New Point(gutter, 0)
		pnlIDs.Height = pnlData.Height
		' The image box takes the data panel's height while its width stays imagesize.
		fImage.Height = pnlData.Height
		fRec.Height = pnlData.Height
		fRec.Location = New Point(gutter, fTop)
		' Subtracting 1 overlaps the single-pixel borders of adjacent frames.
		fTop += (fRec.Height - 1)
		fImage.BringToFront()

		seq += 1

		fRec.ResumeLayout()
		Return fRec

	End Function

	''' <summary>
	''' Shows or hides a row; a shown row is moved to top and its child controls are vertically
	''' aligned by type (text boxes and checkboxes at 4, labels at 7, buttons at 2, nested panels at
	''' 0). Returns the height used so the caller can add it to its running top.
	''' </summary>
	Private Function setPanel(pnl As Panel, ByVal top As Int32, visible As Boolean) As Integer

		pnl.Visible = visible
		If visible Then
			pnl.Location = New Point(0, top)

			Dim ctl As Control
			For Each ctl In pnl.Controls
				If TypeOf ctl Is TextBox Or TypeOf ctl Is CheckBox Then
					ctl.Top = 4
				ElseIf TypeOf ctl Is Label Then
					ctl.Top = 7
				ElseIf TypeOf ctl Is Button Then
					ctl.Top = 2
				ElseIf TypeOf ctl Is Panel Then
					ctl.Top = 0
				End If

			Next
			Return pnl.Height
		Else
			Return 0
		End If

	End Function
	''' <summary>
	''' The panel starts 100 high; makeFrame later sets its height to the data panel's, and the
	''' bottom-anchored ID labels move with that edge. The sequence label shows seq, while lblIDLit
	''' and lblID stay empty until populateFrame finds a positive entry ID.
	''' </summary>
	Private Function makePanelIDs(ByVal owner As Panel, ByVal seq As Int32) As Panel

		' This panel is identical in both the simple tab page and the fuoll tab page.  Unlike the others, it occupies two lines

		Dim pnlIDs As New Panel
		owner.Controls.Add(pnlIDs)
		With pnlIDs

			.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
			.Bounds = New System.Drawing.Rectangle(0, 0, 47, 100)
			.Name = "pnlIDs"
			.TabIndex = 0

			Dim lblSeqLit As New Label
			With lblSeqLit
				.Location = New System.Drawing.Point(0, 0)
				.Name = "lblSeqLit"
				.Size = New System.Drawing.Size(47, 16)
				.TabIndex = 0
				.Text = "Entry"
				.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
			End With

			Dim lblSeq As New Label
			With lblSeq
				.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				.Location = New System.Drawing.Point(0, 16)
				.Name = "lblSeq"
				.Size = New System.Drawing.Size(47, 25)
				.TabIndex = 1
				.Text = CStr(seq)
				.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
			End With

			.Controls.Add(lblSeqLit)
			.Controls.Add(lblSeq)

			Dim lblIDLit As New Label
			With lblIDLit
				' Anchored to bottom, left and right so the label follows the panel's bottom edge
				' when makeFrame resizes it.
				.Anchor = Ctype((AnchorStyles.Bottom Or AnchorStyles.Left) Or Ctype(AnchorStyles.Right, AnchorStyles), AnchorStyles)
				.Location = New System.Drawing.Point(0, 65)
				.Name = "lblIDLit"
				.Size = New System.Drawing.Size(47, 14)
				.TabIndex = 2
				.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
			End With

			Dim lblID As New Label
			With lblID
				.Anchor = Ctype((AnchorStyles.Bottom Or AnchorStyles.Left) Or Ctype(AnchorStyles.Right, AnchorStyles), AnchorStyles)
				.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				.Location = New System.Drawing.Point(0, 79)
				.Name = "lblID"
				.Size = New System.Drawing.Size(47, 19)
				.TabIndex = 3
				.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
			End With

			.Controls.Add(lblIDLit)
			.Controls.Add(lblID)

		End With

		Return pnlIDs

	End Function
	''' <summary>
	''' The bold caption is filled in by populateFrame with class, medium and entrant name; the
	''' Entrant button is right-aligned in the row, and its Click is wired by setHandlers.
	''' </summary>
	Private Function makePanelEntrant(ByVal frame As Panel, ByVal compclass As clsClass) As Panel

		Dim pnlEntrant As New Panel
		frame.Controls.Add(pnlEntrant)
		With pnlEntrant
			.Name = "pnlEntrant"
			.Size = New System.Drawing.Size(frame.Width, panelHeight)
			.TabIndex = 4

			Dim lblTitle As New Label
			With lblTitle
				.AutoSize = True
				.Location = New System.Drawing.Point(5, 7)
				.Name = "lblTitle"
				.Size = New System.Drawing.Size(52, 13)
				' A new bold font is derived from the label's current font.
				.Font = New System.Drawing.Font(.Font, FontStyle.Bold)
				.TabIndex = 5
				tooltip.SetToolTip(lblTitle, setCompOrEx(
										 "The class and medium of this entry, and the entrant's name"))
			End With

			Dim cmdEntrant As New Button
			With cmdEntrant
				.Top = 0
				rightAlign(cmdEntrant, pnlEntrant)
				.Name = "cmdEntrant"
				.Size = New System.Drawing.Size(75, 23)
				.TabIndex = 6
				.Text = "Entrant"
				.UseVisualStyleBackColor = True
				tooltip.SetToolTip(cmdEntrant, "Click to view the entrant's details")
			End With

			.Controls.Add(lblTitle)
			.Controls.Add(cmdEntrant)

		End With
		Return pnlEntrant

	End Function
	''' <summary>
	''' Row for the image file name: label, a text box holding the file name, and a Select button on
	''' the right; the text box is enabled and the button shown according to _allowNewImages, which
	''' clearFrame applies.
	''' </summary>
	Private Function makePanelImageFile(ByVal frame As Panel, ByVal compclass As clsClass) As Panel

		Dim pnlImageFile As New Panel
		frame.Controls.Add(pnlImageFile)
		With pnlImageFile
			.Name = "pnlImageFile"
			.Size = New System.Drawing.Size(frame.Width, panelHeight)
			.TabIndex = 7

			Dim lblImageLit As New Label
			With lblImageLit
				.AutoSize = True
				.Location = New System.Drawing.Point(5, 7)
				.Name = "lblImageLit"
				.Size = New System.Drawing.Size(52, 13)
				.TabIndex = 8
				.Text = "Image file"
				tooltip.SetToolTip(lblImageLit, setCompOrEx(
								  "Name of the image file in the competition image folder" & vbCr &
									"Drag/Drop or Copy/Paste from Windows Explorer or click Select to add a new image"))
			End With

			Dim cmdSelect As New Button
			With cmdSelect
				.Top = 0
				rightAlign(cmdSelect, pnlImageFile)
				.Name = "cmdSelect"
				.Size = New System.Drawing.Size(75, 23)
				.TabIndex = 9
				.Text = "Select"
				.UseVisualStyleBackColor = True
				Dim fStr As String = "Select an unassociated image file from the competition image folder" & vbCr &
					"or browse for an image file and copy it to the competition image folder"
				' In exhibition mode the Select tooltip mentions browsing only.
				If appIsExhibition Then
					fStr = "Browse for an image file"
				End If

				tooltip.SetToolTip(cmdSelect, fStr)
			End With

			Dim txtImageFile As New TextBox
			With txtImageFile
				.Location = New Point(61, 0)
				.Name = "txtImageFile"
				.Height = 20
				' With the Select button 75 wide, Width = panel width - 61 - 5 - 80; a 500-pixel
				' panel gives 354.
				expandRight(txtImageFile, pnlImageFile, cmdSelect.Width + gutter)
				.TabIndex = 10
				.AllowDrop = True

			End With

			.Controls.Add(lblImageLit)
			.Controls.Add(txtImageFile)
			.Controls.Add(cmdSelect)

		End With
		Return pnlImageFile

	End Function
	''' <summary>
	''' The caption and the Title checkbox depend on the class: titles required gives "Title" with
	''' no checkbox, titles permitted but not required gives "Title/Description" with the checkbox
	''' shown, and titles not permitted gives "Description".
	''' </summary>
	Private Function makePanelTitleDescription(ByVal frame As Panel, ByVal compClass As clsClass) As Panel

		Dim pnlTitleDescription As New Panel
		frame.Controls.Add(pnlTitleDescription)
		With pnlTitleDescription
			.Name = "pnlTitleDescription"
			.Size = New System.Drawing.Size(frame.Width, panelHeight)
			.TabIndex = 11

			Dim lblTitleDescriptionLit As New Label
			With lblTitleDescriptionLit
				.AutoSize = True
				.Location = New System.Drawing.Point(5, 7)
				.Name = "lblTitleDescriptionLit"
				.Height = 13
				.TabIndex = 12
			End With

			Dim chkTitle As New CheckBox
			With chkTitle
				.AutoSize = True
				.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
				.Name = "chkTitle"
				.Size = New System.Drawing.Size(46, 17)
				.Top = 4
				.TabIndex = 13
				.Text = "Title"
				.UseVisualStyleBackColor = True
				rightAlign(chkTitle, pnlTitleDescription)
				tooltip.SetToolTip(chkTitle, "Check if this is a title to be displayed or read out")
				.Visible = False
			End With

			pnlTitleDescription.Controls.Add(chkTitle)

			If compClass.TitlesPermitted Then
				If compClass.TitlesRequired Then
					lblTitleDescriptionLit.Text = "Title"
					lblTitleDescriptionLit.Width = panelHeight
					tooltip.SetToolTip(lblTitleDescriptionLit,
														 "A title, to be displayed or read out")

				Else
					lblTitleDescriptionLit.Text = "Title/Description"
					lblTitleDescriptionLit.Width = 86
					tooltip.SetToolTip(lblTitleDescriptionLit,
														 "A title (to be displayed or read out) or a description (used only to identify the image)")
					chkTitle.Visible = True
				End If
			Else
				lblTitleDescriptionLit.Text = "Description"
				lblTitleDescriptionLit.Width = 60
				tooltip.SetToolTip(lblTitleDescriptionLit,
													 "A description (used only to identify the image)")
			End If

			Dim txtTitleDescription As New TextBox
			With txtTitleDescription
				.Top = 4
				' The text box starts 5 pixels after the label, but never left of 61: widths 86,
				' 60 and 27 give Left 96, 70 and 61.
				.Left = Math.Max(61, lblTitleDescriptionLit.Left + lblTitleDescriptionLit.Width + gutter)
				.Name = "txtTitleDescription"
				Dim w As Int32 = 0
				' chkTitle was created above, so this always reserves the checkbox width plus
				' gutter, whether or not the box is visible.
				If chkTitle IsNot Nothing Then
					w = chkTitle.Width + gutter
				End If
				.Height = 20
				expandRight(txtTitleDescription, pnlTitleDescription, w)
				.TabIndex = 14
				.AllowDrop = True
			End With

			.Controls.Add(lblTitleDescriptionLit)
			.Controls.Add(txtTitleDescription)
		End With
		Return pnlTitleDescription

	End Function
	''' <summary>
	''' Row recording receipt of a physical print; the date label beside the checkbox is filled by
	''' populateFrame from the entry's received date, and the row is shown only for print or both
	''' media.
	''' </summary>
	Private Function makePanelHavePrint(ByVal frame As Panel, ByVal compClass As clsClass) As Panel

		Dim pnlHavePrint As New Panel
		frame.Controls.Add(pnlHavePrint)
		With pnlHavePrint
			.Name = "pnlHavePrint"
			.Size = New System.Drawing.Size(frame.Width, panelHeight)
			.TabIndex = 15

			Dim chkHavePrint As New CheckBox
			With chkHavePrint
				.AutoSize = True
				.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
				.Location = New System.Drawing.Point(5, 4)
				.Name = "chkHavePrint"
				.Size = New System.Drawing.Size(84, 17)
				.TabIndex = 16
				.Text = "We have the print"
				tooltip.SetToolTip(chkHavePrint, "Optional - tick to show that the physical print is to hand and to record today's date")
				.UseVisualStyleBackColor = True
			End With

			.Controls.Add(chkHavePrint)

			Dim lblImageReceived As New Label
			With lblImageReceived
				.AutoSize = True
				.Location = New Point(chkHavePrint.Left + chkHavePrint.Width + gutter, 0)
				.Name = "lblImageReceived"
				.Size = New System.Drawing.Size(47, 14)
				.TabIndex = 17
				.TextAlign = ContentAlignment.MiddleCenter
				tooltip.SetToolTip(lblImageReceived, "The date on which the physical print was received")
			End With

			.Controls.Add(lblImageReceived)

		End With

		Return pnlHavePrint

	End Function
	''' <summary>
	''' Single checkbox captioned with the class's qualifier text; makeFrame shows the row only when
	''' that text is not empty.
	''' </summary>
	Private Function makePanelQualifier(ByVal frame As Panel, ByVal compClass As clsClass) As Panel

		Dim pnlQualifier As New Panel
		frame.Controls.Add(pnlQualifier)
		With pnlQualifier
			.Name = "pnlQualifier"
			.Size = New System.Drawing.Size(frame.Width, panelHeight)
			.TabIndex = 18

			Dim chkQualifier As New CheckBox
			With chkQualifier
				.AutoSize = True
				.CheckAlign = ContentAlignment.MiddleRight
				.Location = New System.Drawing.Point(5, 4)
				.Name = "chkQualifier"
				.Size = New System.Drawing.Size(84, 17)
				.TabIndex = 19
				.Text = compClass.QualifierText
				.UseVisualStyleBackColor = True
				tooltip.SetToolTip(chkQualifier, "Tick if this image meets the qualifying criteria")
			End With
			.Controls.Add(chkQualifier)
		End With
		Return pnlQualifier

	End Function
	''' <summary>
	''' Bottom row of buttons. Change class starts disabled and appears only when the entrant row is
	''' hidden and the medium has more than one class; Resize starts hidden until checkResize finds
	''' an oversized file; Print label needs a print medium and at least one label printer spec;
	''' Status follows _showEntryStatus; the ID label and box appear only in debug mode.
	''' </summary>
	Private Function makePanelCommands(ByVal frame As Panel, ByVal compClass As clsClass) As Panel

		Dim pnlCommands As New Panel
		frame.Controls.Add(pnlCommands)
		With pnlCommands
			.Name = "pnlCommands"
			.Size = New System.Drawing.Size(frame.Width, panelHeight)
			.TabIndex = 20

			Dim cmdChangeClass As New Button
			With cmdChangeClass
				.Location = New System.Drawing.Point(10, 2)
				.Name = "cmdChangeClass"
				.Size = New System.Drawing.Size(88, 23)
				.TabIndex = 21
				.Text = "Change class"
				.Enabled = False
				.UseVisualStyleBackColor = True
				.Visible = (Not _showEntrantPanel) And (compClass.medium.ClassList.Count > 1)
				tooltip.SetToolTip(cmdChangeClass, "Move this entry to another class or medium")
			End With
			.Controls.Add(cmdChangeClass)

			Dim cmdResize As New Button
			With cmdResize
				.Location = New System.Drawing.Point(cmdChangeClass.Right + 10, 2)
				.Name = "cmdResize"
				.Size = New System.Drawing.Size(159, 23)
				.TabIndex = 22
				.Text = "Resize"
				.UseVisualStyleBackColor = True
				.Visible = False
				' The tooltip quotes the size limit of currClass at build time, not of the frame's
				' own class, and is skipped when currClass is Nothing.
				If Not currClass Is Nothing Then
					tooltip.SetToolTip(cmdResize,
														 "The image is larger than " & currClass.MaxFileSize & "MB - the maximum size specified for this class" & vbCr & "Click to resize it")
				End If

			End With

			.Controls.Add(cmdResize)

			Dim cmdPrintLabel As New Button
			With cmdPrintLabel
				' Print label takes the same position as Resize.
				.Location = New System.Drawing.Point(cmdChangeClass.Right + 10, 2)
				.Name = "cmdPrintLabel"
				.Size = New System.Drawing.Size(75, 23)
				.TabIndex = 23
				.Text = "Print label"
				.UseVisualStyleBackColor = True
				.Enabled = False
				.Visible = (compClass.medium.IsPrint Or compClass.medium.IsBoth) AndAlso
									LabelPrinterSpecList.Count > 0
				pnlCommands.Controls.Add(cmdPrintLabel)
				tooltip.SetToolTip(cmdPrintLabel, "Print a label for this Print")

			End With

			Dim cmdStatus As New Button
			With cmdStatus
				.Location = New System.Drawing.Point(cmdPrintLabel.Right + 10, 2)
				.Name = "cmdEntryStatus"
				.Size = New System.Drawing.Size(75, 23)
				.TabIndex = 24
				.Text = "Status"
				.UseVisualStyleBackColor = True
				.Visible = _showEntryStatus
				pnlCommands.Controls.Add(cmdStatus)
				tooltip.SetToolTip(cmdStatus, "Show the status of this entry")
			End With

			Dim lblID As New Label
			With lblID
				.Location = New Point(cmdStatus.Right + 10, 2)
				.Name = "lblID"
				.Size = New System.Drawing.Size(70, 23)
				.TabIndex = 25
				.Text = "New entry ID"
				.Visible = optDebug
				pnlCommands.Controls.Add(lblID)
				tooltip.SetToolTip(lblID, "Revisable entry ID")
			End With


			Dim txtID As New TextBox
			With txtID
				.Location = New Point(lblID.Right + 10, 2)
				.Name = "txtID"
				.Size = New System.Drawing.Size(50, 23)
				.TabIndex = 25
				.Text = ""
				.Visible = optDebug
				pnlCommands.Controls.Add(txtID)
			End With

		End With
		Return pnlCommands

	End Function

	''' <summary>
	''' Widens the control so its right edge stops gutter + offset pixels short of the frame's right
	''' edge.
	''' </summary>
	Private Sub expandRight(ByRef ctl As Control, ByVal frame As Panel, Optional ByVal offset As Int32 = 0)
		ctl.Width = frame.Width - ctl.Left - gutter - offset
	End Sub
	''' <summary>
	''' Places the control so its right edge is gutter + offset from the frame's right edge; a frame
	''' 600 wide and a button 75 wide give Left 520, and a negative offset moves it closer to the
	''' edge.
	''' </summary>
	Private Sub rightAlign(ByRef ctl As Control, ByVal frame As Panel, Optional ByVal offset As Int32 = 0)
		ctl.Left = frame.Width - ctl.Width - gutter - offset
	End Sub

	''' <summary>
	''' Handlers are detached while the controls are blanked so that clearing text does not run the
	''' change handlers against the entries.
	''' </summary>
	Friend Sub clearFrames()
		setHandlers(True)
		For Each f As Panel In frameList
			clearFrame(f)
		Next
		setHandlers(False)
	End Sub

	''' <summary>
	''' Clears every frame and refills the tab pages from the entrant: each medium is matched to a
	''' medium page by name, each class to a class page, and its entries fill the empty frames in
	''' list order. A Nothing entrant leaves all frames empty. Afterwards handlers are restored,
	''' captions recomputed and the first tabs holding entries selected.
	''' </summary>
	Friend Sub populateTabFrames(ByVal entrant As clsEntrant)

		setHandlers(True)
		For Each f As Panel In frameList
			clearFrame(f)
		Next

		If entrant IsNot Nothing Then

			For Each med As clsMedium In entrant.MediumList

				Dim pgMedium As TabPage = Nothing
				' Looping over the TabControl's Controls yields its TabPages; the Tag check skips
				' any page that is not a medium page.
				For Each p As TabPage In _ownerTabPage.controls
					If p.Tag IsNot Nothing Then
						If p.Tag.Name = med.Name Then
							pgMedium = p
							Exit For
						End If
					End If
				Next

				If pgMedium IsNot Nothing Then

					For Each cls As clsClass In med.ClassList
						Dim pgClass As TabPage = Nothing
						If cls.isPortfolio Then
							' Controls(0) is the class TabControl added in makeEntryEditorTabs; a
							' portfolio class is matched by its isPortfolio flag rather than by
							' name.
							For Each p As TabPage In pgMedium.Controls(0).Controls
								If p.Tag.isPortfolio Then
									pgClass = p
									Exit For
								End If
							Next
						Else
							For Each p As TabPage In pgMedium.Controls(0).Controls
								If p.Tag.Name = cls.Name Then
									pgClass = p
									Exit For
								End If
							Next
						End If

						If pgClass IsNot Nothing Then

							' Check if more entries than the maximum

							Dim ndx As Int32 = 0
							' Entries past MaxEntries are offered for deletion one by one: with
							' MaxEntries 4 and 6 entries, indices 4 and 5 are asked about. Yes
							' deletes and steps ndx back so the same index is examined again; No
							' keeps the entry; Cancel jumps to the next medium, leaving this class
							' and the medium's remaining classes unfilled.
							Do While ndx < cls.EntryList.Count

								If ndx > cls.compClass.MaxEntries - 1 Then

									Dim result As MsgBoxResult = MsgBox("The entrant has " & cls.EntryList.Count & " entries but the maximum for this class is " & cls.compClass.MaxEntries & vbCr &
																															"Delete " & cls.EntryList(ndx).ImageFileName & "?",
																														 MsgBoxStyle.YesNoCancel, appTitle)

									If result = MsgBoxResult.Yes Then
										cls.EntryList(ndx).delete(True, True)

										ndx -= 1
									ElseIf result = MsgBoxResult.Cancel Then

										GoTo nextMedium
									End If
								End If
								ndx += 1
							Loop

							' clearFrame set every Tag to Nothing, so each entry takes the first
							' free frame; entries beyond the frame count find none and are not
							' shown.
							For Each er As clsEntry In cls.EntryList
								For Each f As Panel In pgClass.Controls
									If f.Tag Is Nothing Then
										Call populateFrame(f, er)
										Exit For
									End If
								Next
							Next
						End If
					Next
				End If
nextMedium:
			Next
		End If

		setHandlers(False)
		' Runs after setHandlers(False) so the captions reflect the newly filled frames before
		' selectFirstTabs reads them.
		Call showTabsHaveEntries()
		Call selectFirstTabs()

	End Sub

	''' <summary>
	''' Fills frames by position, so entrylist must be in the same order as the list given to
	''' makeEntryEditorEntryFrames and no longer than frameList; the remaining frames are cleared.
	''' </summary>
	Friend Sub populateEntryEditorFrames(ByVal entrylist As List(Of clsEntry))
		setHandlers(True)
		Dim ndx As Int32 = 0
		For Each er As clsEntry In entrylist
			populateFrame(frameList(ndx), er)
			ndx += 1
		Next
		Do While ndx < frameList.Count
			clearFrame(frameList(ndx))
			ndx += 1
		Loop
		setHandlers(False)
	End Sub

	''' <summary>
	''' Empties every control and sets Tag to Nothing, which populateTabFrames treats as a free
	''' frame; the caller detaches the handlers first.
	''' </summary>
	Private Sub clearFrame(ByVal frame As Panel)
		With frame

			.Controls("pnlIDs").Controls("lblIDLit").Text = ""
			.Controls("pnlIDs").Controls("lblID").Text = ""
			.Tag = Nothing

			With .Controls("pnlData")
				.Controls("pnlEntrant").Controls("lblTitle").Text = ""
				.Controls("pnlTitleDescription").Controls("txtTitleDescription").Text = ""
				If .Controls("pnlTitleDescription").Controls("chkTitle") IsNot Nothing Then
					CType(.Controls("pnlTitleDescription").Controls("chkTitle"), CheckBox).Checked = False
				End If
				.Controls("pnlImageFile").Controls("txtImageFile").Text = ""
				.Controls("pnlImageFile").Controls("txtImageFile").Enabled = _allowNewImages
				' Showing an empty path blanks the image box.
				CType(frame.Controls("cmImage"), cmImage.CMimage).Show("")
				.Controls("pnlCommands").Controls("cmdResize").Visible = False
				.Controls("pnlImageFile").Controls("cmdSelect").Visible = _allowNewImages
				CType(.Controls("pnlHavePrint").Controls("chkHavePrint"), CheckBox).Checked = False
				.Controls("pnlHavePrint").Controls("lblImageReceived").Text = ""
				CType(.Controls("pnlQualifier").Controls("chkQualifier"), CheckBox).Checked = False
				.Controls("pnlCommands").Controls("cmdChangeClass").Enabled = False
				.Controls("pnlCommands").Controls("txtID").Text = ""
			End With
		End With
	End Sub
	''' <summary>
	''' Marks the entry as no longer new, keeps it in the frame's Tag for the handlers and
	''' gatherEntry, and writes its values into the controls.
	''' </summary>
	Private Sub populateFrame(ByVal frame As Panel, ByVal er As clsEntry)

		er.isNew = False
		frame.Tag = er

		' Populate the frame

		If er.ID > 0 Then
			' ID labels are written only for a positive ID, so a frame that was not cleared first
			' keeps its earlier ID text.
			frame.Controls("pnlIDs").Controls("lblIDLit").Text = "Entry ID"
			frame.Controls("pnlIDs").Controls("lblID").Text = CStr(er.ID)
		End If

		With frame.Controls("pnlData")
			.Controls("pnlEntrant").Controls("lblTitle").Text = er.entryClass.nameLit & " " & er.entryClass.medium.nameLit(False) & " by " & er.entryClass.medium.parent.shortname
			.Controls("pnlTitleDescription").Controls("txtTitleDescription").Text = er.Text
			If .Controls("pnlTitleDescription").Controls("chkTitle") IsNot Nothing Then
				CType(.Controls("pnlTitleDescription").Controls("chkTitle"), CheckBox).Checked = er.TextIsTitle
			End If
			If er.compClass.medium.hasImages Then
				.Controls("pnlImageFile").Controls("txtImageFile").Text = er.ImageFileName
				Dim s As String = getThumbnail(er)
				CType(frame.Controls("cmImage"), cmImage.CMimage).Show(s)
				.Controls("pnlCommands").Controls("cmdResize").Visible = False
				' Resize is hidden first, and checkResize shows it again when the image file
				' exceeds the class's size limit.
				checkResize(frame)
			End If

			If er.compClass.medium.IsPrint Or er.compClass.medium.IsBoth Then
				' The fixed sentinel date means no print received; any other date ticks the box
				' and is shown in long date format ("D").
				CType(.Controls("pnlHavePrint").Controls("chkHavePrint"), CheckBox).Checked = er.ImageReceivedDate <> #1/1/1900#
				If er.ImageReceivedDate <> #1/1/1900# Then
					.Controls("pnlHavePrint").Controls("lblImageReceived").Text = "[" & Format(er.ImageReceivedDate, "D") & "]"
				End If
			End If

			If er.compClass.QualifierText <> "" Then
				CType(.Controls("pnlQualifier").Controls("chkQualifier"), CheckBox).Checked = er.HasQualifier
			End If

			' Change class follows isValidEntry; Print label also needs an entry ID above 0, which
			' the same rule in txtTitleDescription_TextChanged keeps.
			.Controls("pnlCommands").Controls("cmdChangeClass").Enabled = isValidEntry(frame)
			.Controls("pnlCommands").Controls("cmdPrintLabel").Enabled = isValidEntry(frame) And er.ID > 0
			If optDebug Then
				.Controls("pnlCommands").Controls("txtID").Text = CStr(er.ID)
			End If
		End With

	End Sub

	''' <summary>
	''' Recomputes tab captions: a class page loses its brackets when any of its frames passes
	''' isValidEntry, and a medium page when any of its classes does. In flat-list mode there are no
	''' tabs and nothing changes.
	''' </summary>
	Private Sub showTabsHaveEntries()
		If _ownerTabPage IsNot Nothing Then
			For Each ctl As Control In _ownerTabPage.controls
				If ctl.Name = "tabMedium" Then
					Dim mediumHasEntry As Boolean = False
					' ctl.Controls("tabClasses") is the class TabControl; its TabPages are
					' iterated as Panels, which TabPage derives from, and each page's Controls are
					' its frames.
					For Each pnl As Panel In ctl.Controls("tabClasses").Controls
						Dim classHasEntry As Boolean = False
						For Each f As Panel In pnl.Controls
							If isValidEntry(f) Then
								classHasEntry = True
								mediumHasEntry = True
								Exit For
							End If
						Next
						pnl.Text = IIf(classHasEntry, "", "[") & pnl.Tag.name & IIf(classHasEntry, "", "]")
					Next

					ctl.Text = IIf(mediumHasEntry, "", "[") & ctl.Tag.name & IIf(mediumHasEntry, "", "]")
				End If
			Next
		End If
	End Sub

	''' <summary>
	''' first starts True when the owner's first page is not a medium page, so that page stays
	''' selected; otherwise the first medium page without brackets is selected. In every unbracketed
	''' medium the first unbracketed class page is selected.
	''' </summary>
	Private Sub selectFirstTabs()
		Dim first As Boolean = _ownerTabPage.controls(0).Name <> "tabMedium"
		For Each tb As Control In _ownerTabPage.controls
			If tb.Name = "tabMedium" Then
				If Not tb.Text.StartsWith("[") Then
					If Not first Then
						_ownerTabPage.Selectedtab = tb
						first = True
					End If
					For Each pnl As Panel In tb.Controls("tabClasses").Controls
						If Not pnl.Text.StartsWith("[") Then
							' The Controls key lookup ignores case, so "TabClasses" finds the
							' control named "tabClasses".
							CType(tb.Controls("TabClasses"), TabControl).SelectedTab = pnl
							Exit For
						End If
					Next
				End If
			End If
		Next
	End Sub

	''' <summary>
	''' Selects the medium page and class page whose Tag names match cls, then sets currClass to cls
	''' whether or not a page was found; the GoTo statements leave both loops at once.
	''' </summary>
	Public Sub showClassTab(ByVal cls As clsClass)

		For Each pnl As TabPage In _ownerTabPage.TabPages
			If pnl.Name = "tabMedium" Then
				If pnl.Tag.name = cls.medium.Name Then
					_ownerTabPage.Selectedtab = pnl
					For Each subtab As TabPage In CType(pnl.Controls("tabClasses"), TabControl).TabPages
						If subtab.Tag.name = cls.Name Then
							CType(pnl.Controls("TabClasses"), TabControl).SelectedTab = subtab
							GoTo classSelected
						End If
					Next
					GoTo classSelected
				End If
			End If
		Next

classSelected:

		currClass = cls

	End Sub

	''' <summary>
	''' Attaches or detaches the same set of handlers on every frame in frameList. Calls must
	''' alternate, because attaching twice would run each handler twice per event. The txtID handler
	''' is included only in debug mode, so optDebug must not change between a detach and the
	''' matching attach.
	''' </summary>
	Private Sub setHandlers(Optional ByVal remove As Boolean = False)
		For Each pnl As Panel In frameList
			With pnl.Controls("pnlData")

				If remove Then
					RemoveHandler .Controls("pnlEntrant").Controls("cmdEntrant").Click, AddressOf cmdEntrant_Click
					RemoveHandler .Controls("pnlImageFile").Controls("txtImageFile").TextChanged, AddressOf txtImageFile_TextChanged
					RemoveHandler .Controls("pnlImageFile").Controls("cmdSelect").Click, AddressOf cmdSelect_Click
					RemoveHandler pnl.Controls("cmImage").Click, AddressOf cmImage_Click
					RemoveHandler .Controls("pnlCommands").Controls("cmdResize").Click, AddressOf cmdResize_Click
					RemoveHandler CType(.Controls("pnlHavePrint").Controls("chkHavePrint"), CheckBox).CheckedChanged, AddressOf chkHavePrint_CheckedChanged
					RemoveHandler .Controls("pnlTitleDescription").Controls("txtTitleDescription").TextChanged, AddressOf txtTitleDescription_TextChanged
					RemoveHandler .Controls("pnlTitleDescription").Controls("txtTitleDescription").DoubleClick, AddressOf txtTitleDescription_DoubleClick
					RemoveHandler CType(.Controls("pnlTitleDescription").Controls("chkTitle"), CheckBox).CheckedChanged, AddressOf chkTitle_CheckChanged
					RemoveHandler CType(.Controls("pnlQualifier").Controls("chkQualifier"), CheckBox).CheckedChanged, AddressOf chkQualifier_CheckedChanged
					RemoveHandler .Controls("pnlCommands").Controls("cmdChangeClass").Click, AddressOf cmdChangeClass_Click
					RemoveHandler .Controls("pnlCommands").Controls("cmdPrintLabel").Click, AddressOf cmdPrintLabel_Click
					RemoveHandler .Controls("pnlCommands").Controls("cmdEntryStatus").Click, AddressOf cmdEntryStatus_Click
					If optDebug Then
						RemoveHandler .Controls("pnlCommands").Controls("txtID").TextChanged, AddressOf txtID_TextChanged
					End If
				Else
					AddHandler .Controls("pnlEntrant").Controls("cmdEntrant").Click, AddressOf cmdEntrant_Click
					AddHandler .Controls("pnlImageFile").Controls("txtImageFile").TextChanged, AddressOf txtImageFile_TextChanged
					AddHandler .Controls("pnlImageFile").Controls("cmdSelect").Click, AddressOf cmdSelect_Click
					AddHandler pnl.Controls("cmImage").Click, AddressOf cmImage_Click
					AddHandler .Controls("pnlCommands").Controls("cmdResize").Click, AddressOf cmdResize_Click
					AddHandler CType(.Controls("pnlHavePrint").Controls("chkHavePrint"), CheckBox).CheckedChanged, AddressOf chkHavePrint_CheckedChanged
					AddHandler .Controls("pnlTitleDescription").Controls("txtTitleDescription").TextChanged, AddressOf txtTitleDescription_TextChanged
					AddHandler .Controls("pnlTitleDescription").Controls("txtTitleDescription").DoubleClick, AddressOf txtTitleDescription_DoubleClick
					AddHandler CType(.Controls("pnlTitleDescription").Controls("chkTitle"), CheckBox).CheckedChanged, AddressOf chkTitle_CheckChanged
					AddHandler CType(.Controls("pnlQualifier").Controls("chkQualifier"), CheckBox).CheckedChanged, AddressOf chkQualifier_CheckedChanged
					AddHandler .Controls("pnlCommands").Controls("cmdChangeClass").Click, AddressOf cmdChangeClass_Click
					AddHandler .Controls("pnlCommands").Controls("cmdPrintLabel").Click, AddressOf cmdPrintLabel_Click
					AddHandler .Controls("pnlCommands").Controls("cmdEntryStatus").Click, AddressOf cmdEntryStatus_Click
					If optDebug Then
						AddHandler .Controls("pnlCommands").Controls("txtID").TextChanged, AddressOf txtID_TextChanged
					End If
				End If
			End With
		Next
	End Sub

	''' <summary>
	''' sender is a class TabControl; its selected page's Tag is the clsClass and its parent medium
	''' page's Tag the clsMedium.
	''' </summary>
	Private Sub medPage_SelectedIndexChanged(sender As Object, e As EventArgs)
		currClass = sender.selectedtab.tag
		currMedium = sender.parent.tag
	End Sub

	''' <summary>
	''' Acts only in flat-list mode with a showEntrant delegate; the frame is gathered first, and a
	''' gather that fails validation stops here. After the delegate has shown the entrant, every
	''' valid frame is refreshed from its Tag to pick up edits made there.
	''' </summary>
	Private Sub cmdEntrant_Click(sender As Object, e As EventArgs)
		If _showEntrant IsNot Nothing Then
			Dim entry As clsEntry = gatherEntry(thisFrame(sender))
			If entry Is Nothing Then Exit Sub
			_showEntrant(entry.entryClass.medium.parent)
			For Each f As Panel In frameList
				If isValidEntry(f) Then
					Call populateFrame(f, f.Tag)
				End If
			Next
		End If
	End Sub

	''' <summary>
	''' unassociatedText runs before unassociatedImageList is read. When the list has images the
	''' user picks from it: Cancel quits, Retry browses through importImage, any other result links
	''' the chosen name from the competition image folder. An empty list goes straight to browsing.
	''' Captions are refreshed unless the user cancelled or the browse failed.
	''' </summary>
	Private Sub cmdSelect_Click(sender As Object, e As EventArgs)
		Dim frame As Panel = thisFrame(sender)
		Dim er As clsEntry = Nothing
		unassociatedText()

		If unassociatedImageList.Count > 0 Then

			Using selectForm As New frmSelectImage
				For Each selectEntry As String In unassociatedImageList
					selectForm.lstImages.Items.Add(selectEntry)
				Next
				selectForm.ShowDialog()
				If selectForm.DialogResult = DialogResult.Cancel Then GoTo quit
				' getEr creates and attaches an entry when the frame is still empty.
				er = getEr(frame)
				If selectForm.DialogResult = DialogResult.Retry Then
					If importImage(er, frame) Then
					Else
						GoTo quit
					End If
				Else
					newImage(er, Path.Combine(currComp.ImageFolder, selectForm.selectedFileName), frame)
				End If
			End Using

		Else
			er = getEr(frame)
			If Not importImage(er, frame) Then
				GoTo quit
			End If
		End If

		Call showTabsHaveEntries()
quit:
	End Sub

	''' <summary>
	''' Opens a file dialog limited to the class's valid file types and hands the chosen file to
	''' newImage; a cancelled dialog returns False.
	''' </summary>
	Private Function importImage(er As clsEntry, frame As Panel) As Boolean

		Dim newFile = New OpenFileDialog()
		newFile.Title = My.Application.Info.Title & " - Select an image file"
		newFile.CheckFileExists = True
		newFile.DereferenceLinks = True
		newFile.Filter = "Images|" & er.compClass.getValidFileTypes()

		If newFile.ShowDialog() = DialogResult.OK Then
			Return newImage(er, newFile.FileName, frame)
		Else
			Return False
		End If

	End Function

	''' <summary>
	''' The CMimage sits directly in the frame, so its parent is the frame and the parent's Tag is
	''' the entry; an empty frame does nothing.
	''' </summary>
	Private Sub cmImage_Click(sender As Object, e As EventArgs)

		Dim er As clsEntry = sender.parent.tag
		If er IsNot Nothing Then

			With New frmShowImageFullScreen(Nothing)
				' First try the file
				If FileIO.FileSystem.FileExists(getImagePath(er)) Then
					' The full image is shown when its file exists; otherwise the stored thumbnail
					' is enlarged, with a caption saying so.
					.ImagePath = getImagePath(er)
				Else
					.Caption = "Enlarged thumbnail"
					.ImagePath = pathToThumbnail(er)
				End If
				.ShowDialog()
			End With

		End If
	End Sub

	''' <summary>
	''' Converts the image to the class's preferred file type within its maximum file size, showing
	''' the wait cursor meanwhile, then hides the button and reports the change.
	''' </summary>
	Private Sub cmdResize_Click(sender As Object, e As EventArgs)

		Dim er As clsEntry = thisFrame(sender).Tag
		Form.ActiveForm.Cursor = Cursors.WaitCursor
		convertImage(er, er.compClass.PreferredFileType, er.compClass.MaxFileSize)
		Form.ActiveForm.Cursor = Cursors.Default
		sender.visible = False

		Call userChangedEntry(er)

	End Sub
	''' <summary>
	''' gatherEntry refreshes the entry from the frame before the label is printed; the result is
	''' stored in currEntry before printLabels runs.
	''' </summary>
	Private Sub cmdPrintLabel_Click(sender As Object, e As EventArgs)
		currEntry = gatherEntry(thisFrame(sender))
		printLabels(0)
		userChangedEntry(currEntry)
	End Sub

	Private Sub cmdEntryStatus_Click(sender As Object, e As EventArgs)
		If thisFrame(sender).Tag IsNot Nothing Then
			With New frmEntryStatus
				.Entry = thisFrame(sender).Tag
				.ShowDialog()
			End With
		End If
	End Sub

	''' <summary>
	''' sender.parent.parent is pnlData. Empty text unlinks the image from the entry; text naming an
	''' existing file, such as a pasted full path, is linked through newImage; any other text only
	''' refreshes the display. The change is always reported at the end, with frame.Tag, which may
	''' be Nothing.
	''' </summary>
	Private Sub txtImageFile_TextChanged(sender As Object, e As EventArgs)
		sender.parent.parent.Controls("pnlCommands").Controls("cmdChangeClass").enabled = sender.text <> ""
		Dim frame As Panel = thisFrame(sender)

		If _ownerTabPage IsNot Nothing Then

			Call showTabsHaveEntries()
		End If
		' The Controls key lookup ignores case, so "CMImage" finds the control named "cmImage".
		Dim img As cmImage.CMimage = frame.Controls("CMImage")
		If sender.text.trim = "" Then

			' Unlinking deletes the entry's thumbnail and clears its file name and home path
			' before associationChanged is raised.
			If frame.Tag IsNot Nothing Then
				Dim er As clsEntry = frame.Tag
				er.deleteThumbnail()
				er.ImageFileName = ""
				er.ImageHomePath = ""

				RaiseEvent associationChanged()
			End If
			img.Show("")
		ElseIf FileIO.FileSystem.FileExists(sender.text) Then

			' newImage writes the short file name back with this handler detached, so the rewrite
			' does not run this code again.
			Dim er As clsEntry = getEr(frame)
			If newImage(er, sender.text, frame) Then
				If frame.Controls("pnlData").Controls("pnlTitleDescription").Controls("txtTitleDescription").Text = "" Then
					frame.Controls("pnlData").Controls("pnlTitleDescription").Controls("txtTitleDescription").Text = setTitle(sender.text, er)
				End If
			Else
				' Clearing the text runs this handler again with empty text, which unlinks the
				' entry that getEr attached.
				sender.text = ""
			End If
		End If

		Call userChangedEntry(frame.Tag)
	End Sub

	Private Sub txtID_TextChanged(sender As Object, e As EventArgs)
		' The change is reported only when isInvalid accepts the text under the arguments passed,
		' which include the bounds 0 and 999999.
		If Not isInvalid(sender.text, "New ID", True, False, False, 0, 999999, Nothing, Nothing, False, False, False, False, False, False) Then
			Call userChangedEntry(thisFrame(sender).Tag)
		End If
	End Sub

	''' <summary>
	''' Reformats the title in place through formatTitle. TextChanged is detached meanwhile so the
	''' rewrite skips the length check and change report, which are done once after reattaching.
	''' maxwords comes from the entry's class maxentries, or 1 for an empty frame.
	''' </summary>
	Private Sub txtTitleDescription_DoubleClick(sender As Object, e As EventArgs)
		RemoveHandler CType(sender, TextBox).TextChanged, AddressOf txtTitleDescription_TextChanged

		Dim frame As Panel = thisFrame(sender)
		Dim maxwords As Int32 = 1
		If frame.Tag IsNot Nothing Then
			maxwords = CType(frame.Tag, clsEntry).parent.compclass.maxentries
		End If
		' In flat-list mode currEntrant is set from the frame's entry before its Language is read.
		If frame.Parent.Name = "pnlEntries" Then
			currEntrant = CType(frame.Tag, clsEntry).entrant
		End If
		CType(sender, TextBox).Text = formatTitle(CType(sender, TextBox).Text, currEntrant.Language, maxwords, currComp.MaxTextLength)

		AddHandler CType(sender, TextBox).TextChanged, AddressOf txtTitleDescription_TextChanged

		Call userChangedEntry(frame.Tag)

	End Sub

	''' <summary>
	''' Steps run in order: size check (skipped when the class's OversizeAction is "I"), decodeSFN,
	''' then copyImageFile; a False from any of them returns False before the entry or frame
	''' changes. checkSize may point fPath at a resized copy, so homePath is taken first.
	''' </summary>
	Private Function newImage(ByVal er As clsEntry, ByVal fPath As String, ByVal frame As Panel) As Boolean

		' This is responding to a selection - either import by outlook or Windows or from the list of available images in the competition folder

		Dim homePath As String = fPath
		If er.compClass.OversizeAction <> "I" Then

			If Not checkSize(fPath) Then

				Return False

			End If

		End If

		If Not decodeSFN(er, fPath, frame) Then

			Return False

		ElseIf Not copyImageFile(er, fPath) Then
			Return False

		End If
		' The home path is the file that the user chose, also where its resized copy was copied in.
		er.ImageHomePath = homePath

		' Show on the frame
		With frame
			' Detaching TextChanged stops the short name written here from being treated as a new
			' path by txtImageFile_TextChanged.
			RemoveHandler .Controls("pnlData").Controls("pnlImageFile").Controls("txtImageFile").TextChanged, AddressOf txtImageFile_TextChanged
			.Controls("pnlData").Controls("pnlImageFile").Controls("txtImageFile").Text = er.ImageFileName
			AddHandler .Controls("pnlData").Controls("pnlImageFile").Controls("txtImageFile").TextChanged, AddressOf txtImageFile_TextChanged
			CType(.Controls("cmImage"), cmImage.CMimage).Show(getThumbnail(er))
			' A blank entry text gets a title built from the image file name.
			If er.Text = "" Then
				er.Text = setTitle(er.imageFilePath, er)
			End If

			.Controls("pnlData").Controls("pnlTitleDescription").Controls("txtTitleDescription").Text = er.Text
			CType(.Controls("pnlData").Controls("pnlTitleDescription").Controls("chkTitle"), CheckBox).Checked = er.TextIsTitle

			Call userChangedEntry(er)
		End With

		' Compares the path after checkSize, so a file resized out of another folder no longer
		' matches the image folder and raises no event.
		If Path.GetDirectoryName(fPath) = currComp.ImageFolder Then
			RaiseEvent associationChanged()
		End If
		Return True
	End Function
	''' <summary>
	''' Returns False only when the user rejects an oversized image. File and decoding exceptions
	''' propagate to the caller after the Finally has released the stream and bitmap. Accepting the
	''' resize overwrites a file of the competition's image folder in place; a file from elsewhere is
	''' left as it is, and fPath is set to its resized copy, of the same name in a temporary folder.
	''' </summary>
	Private Function checkSize(ByRef fPath As String) As Boolean
		' This is called every time the image association is changed - it checks whether the image is a valid size
		Dim fStream As FileStream = Nothing
		Dim fImage As System.Drawing.Bitmap = Nothing
		Try

			' The stream stays open until resizing needs the file or the Finally closes it.
			fStream = New FileStream(fPath, FileMode.Open, FileAccess.Read)
			' The pixels are copied into a Bitmap so the decoded Image can be disposed at once.
			Dim fm As System.Drawing.Image = System.Drawing.Image.FromStream(fStream, True, True)
			fImage = New System.Drawing.Bitmap(fm)
			fm.Dispose()
			' Either dimension over the projector resolution triggers the prompt: with 1920 x
			' 1080, an image of 2000 x 1000 is offered for resizing.
			If fImage.Width > currComp.ProjectorResolutionX Or
				fImage.Height > currComp.ProjectorResolutionY Then
				If MsgBox("The image size is " & fImage.Width & " x " & fImage.Height & " pixels, which is greater than the class maximum of " & currComp.ProjectorResolutionX & " x " & currComp.ProjectorResolutionY & vbCr &
									"Click OK to resize the image, click Cancel to reject it",
									MsgBoxStyle.OkCancel, appTitle) = MsgBoxResult.Cancel Then
					Return False
				End If
				Dim resizeto As New SizeF(currComp.ProjectorResolutionX, currComp.ProjectorResolutionY)
				' Need to resize the image 
				' First save the image to a temp file
				Dim outnam As String = Path.ChangeExtension(Path.GetTempFileName(),
																										Path.GetExtension(fPath))
				convertImageFile(fPath, outnam, resizeto, 100)
				' Release the original file
				fStream.Close()
				' Closing the stream releases the source before the temp file is copied over it;
				' setting it to Nothing stops the Finally closing it again.
				fStream.Dispose()
				fStream = Nothing
				' copy the temp file over, or, for a file that is not in the image folder, to a
				' file of the same name in a folder named after the temp file
				If Path.GetDirectoryName(fPath) <> currComp.ImageFolder Then fPath = Path.Combine(Path.ChangeExtension(outnam, Nothing), Path.GetFileName(fPath))
				' Overwrite is True, so a file in the image folder is replaced by its resized
				' copy.
				FileIO.FileSystem.CopyFile(outnam, fPath, True)
				' delete temp file
				FileIO.FileSystem.DeleteFile(outnam, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
			End If
			Return True
		Finally
			' Runs on every exit, including the early False return and any exception.
			If fStream IsNot Nothing Then
				fStream.Close()
				fStream.Dispose()
			End If
			If fImage IsNot Nothing Then
				fImage.Dispose()
			End If
		End Try
	End Function

	''' <summary>
	''' Builds a title from the file name without folder or extension, using the entrant's language,
	''' the class's maxentries and the competition's maximum text length; an empty path gives an
	''' empty title.
	''' </summary>
	Private Function setTitle(ByVal fPath As String, ByVal er As clsEntry) As String
		If fPath = "" Then
			Return ""
		Else
			Return formatTitle(Path.GetFileNameWithoutExtension(fPath), er.entrant.Language, er.compClass.maxentries, currComp.MaxTextLength)
		End If
	End Function

	Private Sub chkTitle_CheckChanged(sender As Object, e As EventArgs)
		Call userChangedEntry(thisFrame(sender).Tag)
	End Sub
	''' <summary>
	''' Unticking blanks the received date label; gatherEntry resets or sets the stored date when
	''' the frame is gathered.
	''' </summary>
	Private Sub chkHavePrint_CheckedChanged(sender As Object, e As EventArgs)
		If Not CType(sender, CheckBox).Checked Then
			sender.parent.Controls("lblImageReceived").Text = ""
		End If
		Call userChangedEntry(thisFrame(sender).Tag)
	End Sub

	''' <summary>
	''' Over-long text is cut to MaxTextLength and the handler exits; setting the text raises this
	''' event again with the cut text, which then runs the rest. Pasting 50 characters with a limit
	''' of 40 runs it twice.
	''' </summary>
	Private Sub txtTitleDescription_TextChanged(sender As Object, e As EventArgs)

		If sender.text.length > currComp.MaxTextLength Then
			sender.text = sender.text.substring(0, currComp.MaxTextLength)
			Exit Sub
		End If
		Dim frame As Panel = thisFrame(sender)

		' Empty text cannot be a title, so the Title box is unticked.
		If sender.text = "" Then
			CType(frame.Controls("pnlData").Controls("pnlTitleDescription").Controls("chkTitle"), CheckBox).Checked = False
		End If

		' The change-class and print-label buttons both need non-empty text; print label also
		' needs the frame's entry to have an ID above 0.
		sender.parent.parent.Controls("pnlCommands").Controls("cmdChangeClass").enabled = sender.text <> ""

		If frame.Tag IsNot Nothing Then
			' Here the print label button needs a text and an entry ID above 0.
			sender.parent.parent.Controls("pnlCommands").Controls("cmdPrintLabel").Enabled = sender.text <> "" And CType(frame.Tag, clsEntry).ID > 0
		End If

		Call userChangedEntry(frame.Tag)

		' The print box follows whether text is present; a change of state runs
		' chkHavePrint_CheckedChanged, which reports the entry again.
		CType(frame.Controls("pnlData").Controls("pnlHavePrint").Controls("chkHavePrint"), CheckBox).Checked = (sender.text <> "")

	End Sub
	Private Sub chkQualifier_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
		Call userChangedEntry(thisFrame(sender).Tag)
	End Sub

	''' <summary>
	''' Does nothing when no change delegate was given; er is Nothing when the edited frame holds no
	''' entry.
	''' </summary>
	Private Sub userChangedEntry(ByVal er As clsEntry)
		If _userChangeDelegate IsNot Nothing Then
			_userChangeDelegate(er)
		End If
	End Sub

	''' <summary>
	''' frmChangeClass supplies a target class and a 1-based round, passed to changeClass as a
	''' 0-based index; the image box is blanked after a move.
	''' </summary>
	Private Sub cmdChangeClass_Click(sender As Object, e As EventArgs)
		' Select a frame to move the entry into
		Dim frame As Panel = thisFrame(sender)
		Dim er As clsEntry = gatherEntry(frame)

		If er IsNot Nothing Then
			Dim classForm As New frmChangeClass
			classForm.entry = er
			classForm.ShowDialog()

			If classForm.DialogResult = DialogResult.OK Then

				Call changeClass(er, classForm.newClass, classForm.round - 1)
				CType(frame.Controls("cmImage"), cmImage.CMimage).Show("")
			End If
			classForm = Nothing

		End If
	End Sub

	''' <summary>
	''' Moves er into newEntryClass at index newNdx. An index outside the list, such as -1 from
	''' round 0 or one at or beyond the count, gets a new entry added for currEntrant; an empty slot
	''' at the index is reused; otherwise the first empty slot anywhere is removed and a new entry
	''' inserted at the index. The old entry then leaves its class, and the tabs are rebuilt from
	''' currEntrant.
	''' </summary>
	Private Sub changeClass(ByVal er As clsEntry, ByVal newEntryClass As clsClass, ByVal newNdx As Int32)

		' Move the entry to a new class

		Dim newEntry As clsEntry

		If newNdx < 0 Or newNdx >= newEntryClass.EntryList.Count Then

			' Check if the user specified a new entry... and if not all slots are full... add one
			newEntry = New clsEntry(Nothing)
			addEntryToEntrant(currEntrant, newEntryClass, newEntry)
		ElseIf newNdx > -1 AndAlso newEntryClass.EntryList(newNdx).isEmpty Then

			newEntry = newEntryClass.EntryList(newNdx)
		Else
			For ndx As Int32 = 0 To newEntryClass.EntryList.Count - 1
				If newEntryClass.EntryList(ndx).isEmpty Then
					' Dropping one empty slot before inserting keeps the list length: [A, empty,
					' B] with newNdx 0 becomes [new, A, B].
					newEntryClass.EntryList.RemoveAt(ndx)
					Exit For
				End If

			Next
			newEntry = New clsEntry(newEntryClass)
			newEntryClass.EntryList.Insert(newNdx, newEntry)
		End If

		' The moved entry's data is copied into the target entry before the original leaves its
		' class.
		newEntry.updateFrom(er, True)
		' Numbered by medium or class, the entry is due a new number there, which the save gives
		' an entry with ID 0.
		If currComp.IDSequence > clsCompetition.idSequenceEnum.BasedOnCompetition Then
			newEntry.ID = 0
		End If
		er.entryClass.EntryList.Remove(er)

		' A class left with no entries is removed from its medium.
		If er.entryClass.EntryList.Count = 0 Then
			er.entryClass.medium.ClassList.Remove(er.entryClass)
		End If

		Call populateTabFrames(currEntrant)

		Call showClassTab(newEntryClass)
		Call userChangedEntry(er)

	End Sub

	''' <summary>
	''' A row control's parent is its row panel, whose parent is pnlData, whose parent is the frame;
	''' this does not hold for the CMimage, whose parent is the frame itself.
	''' </summary>
	Friend Function thisFrame(ByVal sender As Object) As Panel
		Return sender.parent.parent.parent
	End Function

	''' <summary>
	''' Gathers every valid frame and deletes the entry of any invalid frame that still holds one,
	''' passing optDeleteDiscarded. The first gather that returns Nothing stops the loop, leaving
	''' later frames unprocessed, and makes the result False.
	''' </summary>
	Friend Function gatherEntries() As Boolean

		' Update the er array to match the displayed Entrys

		Dim discarded As Boolean = False

		For Each frame As Panel In frameList
			If isValidEntry(frame) Then
				Dim er As clsEntry
				er = gatherEntry(frame)
				If er Is Nothing Then
					discarded = True
					Exit For

				Else
					If Not _showEntryStatus Then
						' Without the status view, the entry's Round is taken from the frame's
						' sequence label.
						er.Round = frame.Controls("pnlIDs").Controls("lblSeq").Text
					End If
					frame.Tag = er

				End If
			Else

				If frame.Tag IsNot Nothing Then
					frame.Tag.delete(optDeleteDiscarded)
				End If
			End If

		Next

		imageCheck = True
		Return Not discarded

	End Function
	''' <summary>
	''' Copies the frame's controls into its entry, creating and attaching one through getEr when
	''' the frame is empty. hasError is cleared first and tested after isInvalid. Returns the entry,
	''' or Nothing when the user stops at the missing-image prompt or the text fails validation.
	''' </summary>
	Friend Function gatherEntry(ByVal frame As Panel) As clsEntry

		' Update the er array to match the displayed er

		hasError = False

		' Update the er array to match the displayed er
		Dim er As clsEntry = getEr(frame)

		With frame.Controls("pnlData")
			Dim seqlit As String
			Dim filename As String
			Dim filePath As String
			Dim thumbPath As String

			'        Updating er arrays from the frame
			If er.compClass.medium.hasImages Then

				filename = .Controls("pnlImageFile").Controls("txtImageFile").Text.Trim
				If filename <> "" Then

					filePath = Path.Combine(currComp.ImageFolder, filename)
					thumbPath = getThumbPath(currComp.ImageFolder, Path.GetFileNameWithoutExtension(filename) & ".jpg")

					' Check if the image file exists
					If imageCheck And Not (FileIO.FileSystem.FileExists(filePath) Or FileIO.FileSystem.FileExists(thumbPath)) Then
						' Runs only when neither the image file nor its thumbnail exists. OK
						' cancels the gather so the user can pick an image; Cancel ignores it and
						' turns off the check until gatherEntries ends.
						If MsgBox(er.compClass.className & " Entry " & frame.Controls("pnlIDs").Controls("lblSeq").Text &
									" - Click OK and use the ""Select"" button to add an image, or click Cancel to ignore",
												 MsgBoxStyle.OkCancel, appTitle) = MsgBoxResult.Ok Then
							GoTo cancel
						End If
						imageCheck = False
					End If

				End If
			End If

			' The field name quoted by isInvalid, e.g. "Open Entry 3 - A title or description".
			seqlit = er.compClass.className & " Entry " & frame.Controls("pnlIDs").Controls("lblSeq").Text & " - A "
			If er.compClass.TitlesRequired Then
				seqlit = seqlit & "title"
			ElseIf er.compClass.TitlesPermitted Then
				seqlit &= "title or description"
			Else
				seqlit &= "description"
			End If

			isInvalid(.Controls("pnlTitleDescription").Controls("txtTitleDescription").Text,
								seqlit,
								True,
								False,
								False,
								Nothing,
								Nothing,
								Nothing,
								Nothing,
								False,
								False,
								False,
								False,
								Not er.compClass.medium.IsPrint AndAlso Not er.compClass.TitlesRequired,
								False)
			If hasError Then GoTo cancel

			With .Controls("pnlTitleDescription")

				er.Text = .Controls("txtTitleDescription").Text

				' The title flag follows the class rule, and the checkbox is read only when titles
				' are optional.
				If Not er.compClass.TitlesPermitted Then
					er.TextIsTitle = False
				ElseIf er.compClass.TitlesRequired Then
					er.TextIsTitle = True
				Else
					er.TextIsTitle = CType(.Controls("chkTitle"), CheckBox).Checked
				End If

			End With

			If er.compClass.medium.IsPrint Or er.compClass.medium.IsBoth Then

				If CType(.Controls("pnlHavePrint").Controls("chkHavePrint"), CheckBox).Checked Then

					' An existing received date is kept; the current time is stored only the first
					' time the box is found ticked.
					If er.ImageReceivedDate = #1/1/1900# Then
						er.ImageReceivedDate = Now()
					End If
				Else
					er.ImageReceivedDate = #1/1/1900#
				End If
			End If

			If er.compClass.QualifierText <> "" Then
				er.HasQualifier = CType(.Controls("pnlQualifier").Controls("chkQualifier"), CheckBox).Checked
			End If

			If optDebug Then
				Dim newID As String = .Controls("pnlCommands").Controls("txtID").Text
				' In debug mode a numeric ID typed into the box replaces the entry's ID, and an
				' unset received date is stamped at the same time.
				If IsNumeric(newID) Then
					If er.ID <> newID Then
						If er.ImageReceivedDate = #1/1/1900# Then
							er.ImageReceivedDate = Now()
						End If
						er.ID = CInt(.Controls("pnlCommands").Controls("txtID").Text)
					End If
				End If

			End If


			Return er
		End With
cancel:
		Return Nothing

	End Function

	''' <summary>
	''' In flat-list mode every frame counts as valid. In tab mode the frame's page Tag gives the
	''' class: a both medium needs an image or text, a PDI medium outside portfolios needs an image,
	''' and anything else needs text.
	''' </summary>
	Private Function isValidEntry(ByVal frame As Panel) As Boolean

		With frame.Controls("pnlData")

			If frame.Parent.Name = "pnlEntries" Then

				Return True
			End If

			Dim cls As clsClass = CType(frame.Parent.Tag, clsClass)

			Dim imgCheck As Boolean = .Controls("pnlImageFile").Controls("txtImageFile").Text <> ""
			Dim titleCheck As Boolean = .Controls("pnlTitleDescription").Controls("txtTitleDescription").Text <> ""
			If cls.medium.IsBoth Then
				Return imgCheck Or titleCheck
			ElseIf cls.medium.isPDI And Not cls.isPortfolio Then
				Return imgCheck
			Else
				Return titleCheck
			End If

		End With

	End Function

	''' <summary>
	''' An empty frame gets a new entry attached to currEntrant under the page's class and marked
	''' new, so later calls on the same frame reuse it.
	''' </summary>
	Private Function getEr(ByVal frame As Panel) As clsEntry

		If frame.Tag Is Nothing Then
			frame.Tag = New clsEntry(Nothing)
			addEntryToEntrant(currEntrant, CType(frame.Parent.Tag, clsClass), frame.Tag)
			frame.Tag.isNew = True
		End If

		Return frame.Tag

	End Function

	''' <summary>
	''' Shows Resize when the image file is larger than the class's MaxFileSize in MB: 3,670,016
	''' bytes is 3.5 MB, so with a limit of 3 the button reads "Resize 3.50 MB". A limit of 0 or a
	''' missing file leaves the button as it is.
	''' </summary>
	Private Sub checkResize(ByVal frame As Panel)

		If frame.Tag IsNot Nothing Then
			Dim er As clsEntry = frame.Tag

			With frame.Controls("pnlData")
				If er.compClass.MaxFileSize > 0 AndAlso
					FileIO.FileSystem.FileExists(getImagePath(er)) Then

					Dim filesize As Single = FileIO.FileSystem.GetFileInfo(getImagePath(er)).Length / 1024 / 1024

					With .Controls("pnlCommands").Controls("cmdResize")
						If filesize > er.compClass.MaxFileSize Then
							.Visible = True
							.Text = "Resize " & Format(filesize, "0.00") & " MB"
						Else
							.Visible = False
						End If
					End With
				End If
			End With
		End If
	End Sub

	''' <summary>
	''' Applies only when the current medium has an SFN spec; otherwise True. After decodeFileName
	''' accepts the name, sfnEntrant is read for the decoded entrant, class and entry. True lets
	''' newImage continue; False stops it, either after moving the entry elsewhere or after the user
	''' declined.
	''' </summary>
	Private Function decodeSFN(ByRef er As clsEntry, ByVal fPath As String, ByVal frame As Panel) As Boolean

		If currMedium Is Nothing OrElse currMedium.SFNspec = "" Then
			GoTo noChange
		End If

		If Not decodeFileName(System.IO.Path.GetFileName(fPath)) Then
			' a message has already been displayed so we just quit
			Return False
		End If

		' The file name is valid and contains the details that we need to set the entrant, class and round

		Dim sfncls As clsClass = sfnEntrant.MediumList(0).ClassList(0)

		' er is overwritten with the decoded details only once the name is accepted. Any path that
		' rejects the name replaces er with a blank entry.

		If sfnEntrant.ShortName = currEntrant.ShortName Then
			' Same entrant: the decoded details are copied in; a matching class returns True,
			' while another class gets the image copied and the entry moved there at index 0.
			er.updateFrom(sfncls.EntryList(0), False)
			' We have a match on the entrant, now check the class
			If sfncls.Name = currClass.Name Then
				' we have a match on the class too.
				GoTo noChange
			End If
			' The class is different to the current class

			currClass = er.entrant.getMedium(currMedium.Name, Nothing).getClass(sfncls.Name)

			' Copy the image file
			copyImageFile(er, fPath)

			' Move the entry to the new class
			Call changeClass(er, currClass, 0)

			' The entry was moved by changeClass, so newImage must not continue with the old
			' frame.
			Return False
		Else
			' The name mismatches
			With New frmDecodedNameChange

				.newName = sfnEntrant.ShortName
				.ShowDialog()
				' Yes accepts the decoded entrant's details for this entry.
				If .DialogResult = DialogResult.Yes Then

					er.updateFrom(sfncls.EntryList(0), False)
					Return True
				Else

					' er is ByRef, so the caller's variable now holds the blank entry.
					er = New clsEntry(Nothing)
					' No clears the file box, which runs txtImageFile_TextChanged while its
					' handler is attached, and raises changeEntrant with the file path.
					If .DialogResult = DialogResult.No Then
						frame.Controls("pnlData").Controls("pnlImageFile").Controls("txtImageFile").Text = ""
						RaiseEvent changeEntrant(fPath)
					End If

				End If
			End With
			Return False
		End If
noChange:
		' If we are changing the image association from within the entrant's tab then the decoded name is checked against the original name.  Otherwise it doesn't matter
		Return True

	End Function

End Class
