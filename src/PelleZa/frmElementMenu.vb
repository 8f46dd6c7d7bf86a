''' <summary>
''' A floating menu form that adds new canvas elements at a clicked point and drives selection,
''' alignment and distribution of the selected elements. It works through shared state:
''' currCellSpec, certSelectedElements, lastCertElementClicked, canvasForm and menuForm. When shown,
''' it restores the saved position and shrinks to hide the alignment and distribution groups when
''' too few elements are selected. On closing, it saves its position and clears menuForm. The
''' alignment check boxes get their handler only once the form is shown, and code that changes them
''' detaches it first.
''' </summary>
Public Class frmElementMenu
	''' <summary>
	''' Set through clickLocation before a button is pressed; newElement centres the new element on
	''' this point.
	''' </summary>
	Private _clickLocation As Point

	''' <summary>
	''' Full designed height, captured on Shown before any shrinking, so each showHideAlignment call
	''' works from the same base.
	''' </summary>
	Private baseHeight As Integer

	Public WriteOnly Property clickLocation As Point
		Set(value As Point)
			_clickLocation = value
		End Set
	End Property

	Private Sub frmMenu_Shown(sender As Object, e As EventArgs) Handles Me.Shown
		baseHeight = Me.Height
		Location = currCellSpec.LastPropertiesPageLocation
		showHideAlignment()

		setAlignHandlers(True)
	End Sub

	Friend Sub showHideAlignment()
		' With one selected element, the height loses grpAlign and then grpDistribute, for example
		' 400 - 150 - 80 = 170. Two elements give 400 - 80 = 320, and three or more keep 400.
		Me.Height = IIf(certSelectedElements.Count > 1,
					   baseHeight,
					   baseHeight - grpAlign.Height)

		' Distributing needs at least three elements, while aligning needs two.
		grpDistribute.Visible = (certSelectedElements.Count > 2)
		Me.Height = IIf(grpDistribute.Visible,
					   Me.Height,
					   Me.Height - grpDistribute.Height)
	End Sub

	Private Sub cmdNewText_Click(sender As Object, e As EventArgs) Handles cmdNewText.Click
		newElement("T")
	End Sub

	Private Sub cmdNewBox_Click(sender As Object, e As EventArgs) Handles cmdNewBox.Click
		newElement("B")
	End Sub

	Private Sub cmdNewPicture_Click(sender As Object, e As EventArgs) Handles cmdNewPicture.Click
		newElement("P")
	End Sub

	Private Sub cmdNewVline_Click(sender As Object, e As EventArgs) Handles cmdNewVline.Click
		newElement("V")
	End Sub

	Private Sub cmdNewHline_Click(sender As Object, e As EventArgs) Handles cmdNewHline.Click
		newElement("H")
	End Sub

	Private Sub cmdNewRect_Click(sender As Object, e As EventArgs) Handles cmdNewRect.Click
		newElement("R")
	End Sub

	Private Sub newElement(eType As String)
		' The new spec is appended, so the last index of the list is the element just created.
		currCellSpec.UPElementSpecList.Add(New clsUPElementSpec(Nothing))
		lastCertElementClicked = currCellSpec.UPElementSpecList(currCellSpec.UPElementSpecList.Count - 1)
		With lastCertElementClicked
			.Type = eType
			.ID = currCellSpec.nextID
			.ZOrder = currCellSpec.nextZ
			.parent = currCellSpec
			.show(True)
			.setPosCentered(_clickLocation)
			.showSelected()
		End With

		' Closing first runs FormClosing, which saves the location and clears menuForm, before the
		' property form opens and focus returns to the canvas.
		Close()
		showPropertyForm(lastCertElementClicked)
		canvasForm.Focus()
	End Sub

	Private Sub frmMenu_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
		currCellSpec.LastPropertiesPageLocation = Me.Location
		menuForm = Nothing
	End Sub

	Private Sub cmdSelectAll_Click(sender As Object, e As EventArgs) Handles cmdSelectAll.Click
		For Each aCertElement As clsUPElementSpec In currCellSpec.UPElementSpecList
			aCertElement.showSelected()
		Next
	End Sub

	Private Sub cmdDeselectAll_Click(sender As Object, e As EventArgs) Handles cmdDeselectAll.Click
		deselectAll()
	End Sub

	Private Sub cmdAlign_Click(sender As Object, e As EventArgs) Handles cmdAlign.Click
		canvasForm.AlignElements()
	End Sub

	Friend Sub resetAlign()
		' Detaching the handler stops each unchecked box from running the exclusion logic.
		setAlignHandlers(False)
		For Each aControl As Control In grpAlign.Controls
			If TypeOf aControl Is CheckBox Then CType(aControl, CheckBox).Checked = False
		Next
		setAlignHandlers(True)
	End Sub

	Private Sub cmdDistribute_Click(sender As Object, e As EventArgs) Handles cmdDistribute.Click
		canvasForm.DistributeElements()
	End Sub

	Private Sub chkAlign_CheckedChanged(sender As Object, e As EventArgs)
		' Detached so that clearing the other boxes does not re-enter this handler. Left, centre
		' and right exclude each other, as do top, middle and bottom. Unchecking a box clears
		' nothing.
		setAlignHandlers(False)
		If sender Is chkAlignLeft AndAlso chkAlignLeft.Checked Then
			chkAlignCentre.Checked = False
			chkAlignRight.Checked = False
		ElseIf sender Is chkAlignCentre AndAlso chkAlignCentre.Checked Then
			chkAlignLeft.Checked = False
			chkAlignRight.Checked = False
		ElseIf sender Is chkAlignRight AndAlso chkAlignRight.Checked Then
			chkAlignCentre.Checked = False
			chkAlignLeft.Checked = False
		End If

		If sender Is chkAlignTop AndAlso chkAlignTop.Checked Then
			chkAlignMiddle.Checked = False
			chkAlignBottom.Checked = False
		ElseIf sender Is chkAlignMiddle AndAlso chkAlignMiddle.Checked Then
			chkAlignTop.Checked = False
			chkAlignBottom.Checked = False
		ElseIf sender Is chkAlignBottom AndAlso chkAlignBottom.Checked Then
			chkAlignMiddle.Checked = False
			chkAlignTop.Checked = False
		End If
		setAlignHandlers(True)
	End Sub

	''' <summary>
	''' Adding twice would attach the handler twice, so every detach is paired with a later
	''' re-attach.
	''' </summary>
	Private Sub setAlignHandlers(addH As Boolean)
		If addH Then
			AddHandler chkAlignLeft.CheckedChanged, AddressOf chkAlign_CheckedChanged
			AddHandler chkAlignCentre.CheckedChanged, AddressOf chkAlign_CheckedChanged
			AddHandler chkAlignRight.CheckedChanged, AddressOf chkAlign_CheckedChanged
			AddHandler chkAlignTop.CheckedChanged, AddressOf chkAlign_CheckedChanged
			AddHandler chkAlignMiddle.CheckedChanged, AddressOf chkAlign_CheckedChanged
			AddHandler chkAlignBottom.CheckedChanged, AddressOf chkAlign_CheckedChanged
		Else
			RemoveHandler chkAlignLeft.CheckedChanged, AddressOf chkAlign_CheckedChanged
			RemoveHandler chkAlignCentre.CheckedChanged, AddressOf chkAlign_CheckedChanged
			RemoveHandler chkAlignRight.CheckedChanged, AddressOf chkAlign_CheckedChanged
			RemoveHandler chkAlignTop.CheckedChanged, AddressOf chkAlign_CheckedChanged
			RemoveHandler chkAlignMiddle.CheckedChanged, AddressOf chkAlign_CheckedChanged
			RemoveHandler chkAlignBottom.CheckedChanged, AddressOf chkAlign_CheckedChanged
		End If

	End Sub

End Class
