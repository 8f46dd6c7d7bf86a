Option Compare Text

''' <summary>
''' Edits one league entrant in place. Changes to membership, honours and the combine name are made
''' only on Apply, but exclusions, transfers and restores change the entrant's move list at once.
''' </summary>
Public Class frmAmendEntrant

	Private _entrant As clsLeagueEntrant

	''' <summary>
	''' Must be set before the form is shown, because Load reads the entrant straight away.
	''' </summary>
	WriteOnly Property entrant() As clsLeagueEntrant
		Set(ByVal value As clsLeagueEntrant)
			_entrant = value
		End Set
	End Property


	'***************************************************************************************
	'* Initial display
	'***************************************************************************************
	Private Sub frmAmendEntrant_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Me.lblEntrant.Text = _entrant.shortName

		' This rebuild must come before setChangedName, which reads LeagueEntrantList.
		currLeague.buildLeague()		' Just in case - make sure that the LeagueEntrantList etc. are up to date
		setChangedName()				' Display the combine with entrant name (if any) & membership status
		setEntryClasses()				' Display the classes this entrant has entered
		setToolTips()

	End Sub


	'***************************************************************************************
	'* Things to do when the user selects an entrant class
	'***************************************************************************************
	Private Sub lstEntryClasses_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstEntryClasses.SelectedIndexChanged
		' Enable/disable the action buttons as appropriate
		enableActions(lstEntryClasses.SelectedIndex > -1)
	End Sub


	'************************************************************************************
	'* Handle user cancelling that changes
	'************************************************************************************
	Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
		' Forget the changes & exit
		Me.Close()
	End Sub


	'************************************************************************************
	'* Handle user accepting the changes
	'************************************************************************************
	Private Sub cmdApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdApply.Click
		' Index 0 of the combine list is "[None]", and SelectedIndex is -1 when nothing is
		' selected, so both of these clear the combine name.
		With _entrant
			' Apply the changes
			' The * that marks a non-member in the list is not part of the name.
			.Aname = CStr(IIf(cboCombine.SelectedIndex > 0, cboCombine.SelectedItem, "")).TrimEnd("*"c)
			.IsMember = chkMember.Checked
			.IsPaidUp = chkPaidUp.Checked
			.Honours = txtHonours.Text.Trim
			' The rebuild comes after every field is set so that the league picks up all of the
			' changes together.
			currLeague.buildLeague()		' Rebuild the league

			' Exit the form
			Me.Close()
		End With
	End Sub


	'************************************************************************************
	'* Handle the user requesting removal from a class in the league
	'************************************************************************************
	Private Sub cmdExclude_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExclude.Click
		' An empty ToClass marks the class as excluded, and setEntryClasses shows it as "ignored".
		getEntrantClassMoveSpec(_entrant, _entrant.leagueClassList.Item(Me.lstEntryClasses.SelectedIndex).Name, True).ToClass = ""

		setEntryClasses()				' Display the classes this entrant has entered
	End Sub


	'************************************************************************************
	'* Handle the user requesting the transfer of entries to a different class
	'************************************************************************************
	Private Sub cmdChange_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdChange.Click
		Dim form As New frmSelectToClass

		With form
			' The same property carries this class name in and brings the chosen target class back
			' out.
			.thisClassName = CStr(Me.lstEntryClasses.SelectedItem)
			showForm(form, True)					' Get the 'to class' selection

			' On Cancel, any existing move for this class is left as it was.
			If form.DialogResult = DialogResult.OK Then
				getEntrantClassMoveSpec(_entrant, _entrant.leagueClassList.Item(Me.lstEntryClasses.SelectedIndex).Name, True).ToClass = .thisClassName
				setEntryClasses()						' Display the classes this entrant has entered
			End If
		End With

	End Sub


	'************************************************************************************
	'* Handle the user requesting restoration of this class for this entrant
	'************************************************************************************
	Private Sub cmdRestore_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRestore.Click
		Dim cms As clsLeagueEntrantMoveClass = getEntrantClassMoveSpec(_entrant, _entrant.leagueClassList.Item(Me.lstEntryClasses.SelectedIndex).Name, True)
		_entrant.LeagueEntrantMoveClassList.Remove(cms)
		setEntryClasses()						' Display the classes this entrant has entered
	End Sub


	'***************************************************************************************
	'* Set up the 'change name' list with those people who are not members, and also with
	'* members who have not entered into this league - for which you can't change their name
	'***************************************************************************************
	Private Sub setChangedName()
		chkMember.Checked = _entrant.IsMember
		chkPaidUp.Checked = _entrant.IsPaidUp
		txtHonours.Text = _entrant.Honours

		' Copying the list means that adding non-members below does not alter membersList.
		Dim tempList As New List(Of clsEntrant)(membersList)		' Make local copy of the members list - which only allows one entry for each name

		' Add those people who have entered this league but are not members. eg. 'visitors'
		For Each lle As clsLeagueEntrant In currLeague.LeagueEntrantList
			' Option Compare Text makes these name matches case-insensitive.
			If tempList.Find(Function(p) p.ShortName = lle.shortName) Is Nothing Then
				' It's a nonmember - add a record for them
				Dim nle As New clsEntrant(Nothing)
				nle.FirstName = lle.FirstName
				nle.LastName = lle.LastName
				nle.IsLocalMember = lle.IsMember
				tempList.Add(nle)
			End If
		Next

		' Sort this extended list
		clsEntrant.setSortKey({cskName})
		' The sort order comes from the shared sort key set just above, so that call must stay
		' before Sort.
		tempList.Sort()

		' List all the entrants in this 'consolidated' list,
		Me.cboCombine.Items.Clear()
		Me.cboCombine.Items.Add("[None]")
		For Each ent As clsEntrant In tempList
			' The entrant being edited is left out, so it cannot be combined with itself. An
			' asterisk marks a non-member.
			If ent.ShortName <> _entrant.shortName Then Me.cboCombine.Items.Add(ent.ShortName & IIf(ent.isMember, "", "*"))	' Add the name to the combobox - works ok for non-club-members too
			' This selects the item just added when it matches the current combine name. If
			' nothing matches, the selection stays at -1 after Clear.
			If ent.ShortName = _entrant.Aname Then Me.cboCombine.SelectedIndex = Me.cboCombine.Items.Count - 1
		Next

	End Sub


	'************************************************************************************
	'* Set up the list of classes which the entrant has entered
	'************************************************************************************
	Private Sub setEntryClasses()
		Me.lstEntryClasses.Items.Clear()
		' One list item is added per class, in order, so the list index matches leagueClassList.
		' The button handlers rely on this to look up the class by SelectedIndex.
		For Each lc As clsLeagueClass In _entrant.leagueClassList
			Dim disp As String = ""

			' Work out the display for this league class
			If lc.Spec.Ignore Then
				disp = "[" & lc.Name & "]"
			Else
				disp = lc.Spec.extName
			End If

			Dim lecms As clsLeagueEntrantMoveClass = getEntrantClassMoveSpec(_entrant, lc.Name, False)
			If Not lecms Is Nothing Then
				' An empty ToClass means the class is excluded, and any other value names the
				' class the entries move to.
				If lecms.ToClass = "" Then
					disp &= " - ignored"
				Else
					disp = disp & " = " & lecms.ToClass
				End If
			End If

			Me.lstEntryClasses.Items.Add(disp)
		Next

		' Clear leaves nothing selected, so the buttons are disabled until a new selection is
		' made.
		enableActions(False)		' Set display

	End Sub


	'************************************************************************************
	'* Set the accessibility of the removal, change & restore buttons
	'************************************************************************************
	Private Sub enableActions(ByVal tf As Boolean)
		Me.cmdExclude.Enabled = tf							' Only if a class is selected
		Me.cmdChange.Enabled = tf							' Only if a class is selected
		' AndAlso stops SelectedIndex -1 from being used to index the class list when nothing is
		' selected.
		Me.cmdRestore.Enabled = tf AndAlso (getEntrantClassMoveSpec(_entrant, _entrant.leagueClassList.Item(Me.lstEntryClasses.SelectedIndex).Name, False) IsNot Nothing)			' Only if the selected class has been removed or transferred
	End Sub


	'************************************************************************************
	'* Set the tool tips
	'************************************************************************************
	Private Sub setToolTips()
		With Me.ToolTip
			.SetToolTip(Me.lblEntrant, "The Entrant whose details you are changing")
			.SetToolTip(Me.lblCombine, "To combine this entrant's entries with another's (so effectively changing their name), select a member or entrant from the list" & Chr(13) & "An * indicates that the listed person is not a club member")
			.SetToolTip(Me.chkMember, "Shows whether or not this entrant is a member of the club (and so should be included in the league if a 'members only' report is produced")
			.SetToolTip(Me.chkPaidUp, "Shows whether or not this entrant is a paid-up member of the club (and so should be included in the league if a 'paid-up members only' report is produced")
			.SetToolTip(Me.lblHonours, "The member's photographic honours (if any), such as LRPS or DPAGB")
			.SetToolTip(Me.grpClasses, "The list shows the classes that this Entrant has entered. To change an entry, click on it and then click one of the buttons to the right")
			.SetToolTip(Me.cmdExclude, "Removes this entrant's entries in this class from the league")
			.SetToolTip(Me.cmdChange, "Transfers this entrant's entries in this class to a different class in the league")
			.SetToolTip(Me.cmdRestore, "Restores entries to this class")
		End With
	End Sub


	'*****************************************************************************
	'* Show the "about" form if the user selects the about this page link
	'*****************************************************************************
	Private Sub lnkAboutThisPage_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAboutThisPage.LinkClicked
		showAbout("")
	End Sub

End Class
