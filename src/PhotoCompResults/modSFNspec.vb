' Keeps a set of combo boxes that choose which elements appear, in what order and with which
' delimiters, and converts those choices to and from a compact string. sfnElementControls holds
' four element combos in row 0 and three delimiter combos in row 1. setSFNcomboLiterals fills the
' combos, setSFNcombosFromSFNString sets them and the style controls from a stored string, and
' getSFNStringFromCombos builds the string back. The string is "P" for positional; otherwise it is
' a Y/N keywords flag, a title delimiter, then each element's code letter followed by its
' delimiter. sfnComboInteract validates user changes, and inProcess stops it from acting while
' code here is changing the combos.
Option Compare Text

Imports System.Windows.Forms.Control
Imports System.Windows.Forms.ComboBox
Imports System.Windows.Forms.RadioButton
Imports System.Windows.Forms.CheckBox

Module modSFNspec

    ''' <summary>
    ''' Each character becomes one delimiter combo item in this order, so item indices and the
    ''' default first choice follow from it.
    ''' </summary>
    Public Const validDelimiters = "#';_.,~@!£$%^&-+=(){}[]"
    ''' <summary>
    ''' These texts are the combo items shown and also the values matched when encoding to and
    ''' decoding from code letters, so both mappings depend on them.
    ''' </summary>
    Friend Const cLitSFNnone = "None"
    Friend Const cLitSFNname = "Name"
    Friend Const cLitSFNclub = "Club"
    Friend Const cLitSFNclass = "Class"
    Friend Const cLitSFNtitleDesc = "Title/Description"
    Friend Const cLitSFNid = "ID"
    Friend Const cLitSFNseqNo = "SeqNo"
    Friend Const cLitSFNscore = "Score"
    Friend Const cLitSFNaward = "Award"
    Friend Const cLitSFNFullName = "Name+Honours"

    ''' <summary>
    ''' Set while code here fills or changes combos; sfnComboInteract returns False at once while it
    ''' is set.
    ''' </summary>
    Friend inProcess As Boolean = False
    ''' <summary>
    ''' Starts as a 1 by 1 array and must be replaced by an array of ComboBoxes before any routine
    ''' here runs. Those routines index row 0 up to 3 and row 1 up to 2.
    ''' </summary>
    Friend sfnElementControls(,) As Control = New Control(0, 0) {}

    ''' <summary>
    ''' The extended option adds the ID, sequence, score, award and full-name elements, plus a space
    ''' delimiter.
    ''' </summary>
    Friend Sub setSFNcomboLiterals(Optional ByVal extended As Boolean = False)
        '======================================================================
        inProcess = True
        For element = 0 To 3
            Dim cbo As ComboBox = sfnElementControls(0, element)
            cbo.Items.Clear()
            ' Only the first element lacks a None entry, so it always has a choice, and None sits
            ' at index 0 in the other three.
            If element > 0 Then cbo.Items.Add(cLitSFNnone)
            cbo.Items.Add(cLitSFNname)
            cbo.Items.Add(cLitSFNclub)
            cbo.Items.Add(cLitSFNclass)
            cbo.Items.Add(cLitSFNtitleDesc)
            If extended Then
                cbo.Items.Add(cLitSFNid)
                cbo.Items.Add(cLitSFNseqNo)
                cbo.Items.Add(cLitSFNscore)
                cbo.Items.Add(cLitSFNaward)
                cbo.Items.Add(cLitSFNFullName)
            End If
            ' The defaults pick distinct elements. Index 1 for element 0 is Club, index 1 for
            ' element 1 is Name (after None), index 3 for element 2 is Class, and index 4 for
            ' element 3 is Title/Description.
            cbo.SelectedIndex = element + IIf(element = 1, 0, 1)
        Next

        For element = 0 To 2
            Dim cbo As ComboBox = sfnElementControls(1, element)
            cbo.Items.Clear()
            For ndx = 0 To validDelimiters.Length - 1
                cbo.Items.Add(validDelimiters.Substring(ndx, 1))
            Next
            If extended Then cbo.Items.Add(" ")
            cbo.SelectedIndex = 0
        Next
        inProcess = False

    End Sub

    ''' <summary>
    ''' Both overloads differ only in the control type that shows the keywords, delimited and
    ''' positional choices.
    ''' </summary>
    Friend Sub setSFNcombosFromSFNString(ByVal sfnString As String, ByVal btnKeywords As RadioButton, ByVal btnDelimited As RadioButton, _
                                         ByVal btnpositional As RadioButton, ByVal cboTitleDelim As ComboBox, Optional ByVal includeNull As Boolean = False)
        '=================================================================================================================================================================
        Dim keywords = False
        Dim delimited = False
        Dim positional = False
        setSFNcombos(sfnString, keywords, delimited, positional, cboTitleDelim, includeNull)
        btnKeywords.Checked = keywords
        btnDelimited.Checked = delimited
        btnpositional.Checked = positional

    End Sub

    Friend Sub setSFNcombosFromSFNString(ByVal sfnString As String, ByVal chkKeywords As CheckBox, ByVal chkDelimited As CheckBox, _
                                         ByVal chkPositional As CheckBox, ByVal cboTitleDelim As ComboBox, Optional ByVal includeNull As Boolean = False)
        '===============================================================================================================================================
        Dim keywords = False
        Dim delimited = False
        Dim positional = False
        setSFNcombos(sfnString, keywords, delimited, positional, cboTitleDelim, includeNull)
        chkKeywords.Checked = keywords
        chkDelimited.Checked = delimited
        chkPositional.Checked = positional

    End Sub

    ''' <summary>
    ''' Rebuilds the title-delimiter list, then decodes the string. Index 1 is selected by default,
    ''' which is the first delimiter when includeNull adds the space item and the second delimiter
    ''' otherwise.
    ''' </summary>
    Private Sub setSFNcombos(ByVal sfnString As String, ByRef keywords As Boolean, ByRef delimited As Boolean, ByRef positional As Boolean, _
                             ByVal cboTitleDelim As ComboBox, ByVal includeNull As Boolean)
        '=================================================================================================================================================
        keywords = False : delimited = False : positional = False

        cboTitleDelim.Items.Clear()
        If includeNull Then cboTitleDelim.Items.Add(" ")
        For ndx = 0 To validDelimiters.Length - 1
            cboTitleDelim.Items.Add(validDelimiters.Substring(ndx, 1))
        Next
        cboTitleDelim.SelectedIndex = 1

        If sfnString = "" Then Exit Sub ' Nothing to set

        ' A positional string carries nothing else, so the element combos are left as they are.
        If sfnString.Substring(0, 1) = "P" Then
            positional = True
            Exit Sub
        End If

        keywords = (sfnString.Substring(0, 1) = "Y")
        ' Any string not starting with P must have at least two characters.
        setComboIndex(cboTitleDelim, sfnString.Substring(1, 1))
        If sfnString.Length > 2 Then ' We have a delimited SFN
            inProcess = True
            delimited = True
            For element = 0 To 3
                ' Element e's code letter sits at position 2e+2 and its delimiter at 2e+3. For
                ' "Y#N_O_C" (length 7) this gives Name with "_", Club with "_", Class with its
                ' delimiter left unchanged, and element 3, past the end, becomes None.
                If element * 2 + 2 > sfnString.Length - 1 Then ' We're off the end of the string
                    setComboIndex(sfnElementControls(0, element), " "c)
                Else
                    Dim thisLetter = sfnString.Substring(element * 2 + 2, 1)
                    setComboIndex(sfnElementControls(0, element), thisLetter)
                    If element * 2 + 3 < sfnString.Length Then
                        Dim thisDelimiter = sfnString.Substring(element * 2 + 3, 1)
                        setComboIndex(sfnElementControls(1, element), thisDelimiter)
                    End If
                End If
            Next
            inProcess = False
        Else
            delimited = False
        End If

    End Sub

    ''' <summary>
    ''' Positional wins over the other flags, and with nothing chosen the result is empty.
    ''' titleDelim must be non-empty, since its first character is taken.
    ''' </summary>
    Friend Function getSFNStringFromCombos(ByVal keywords As Boolean, ByVal delimited As Boolean, ByVal positional As Boolean, ByVal titleDelim As String) As String
        '===================================================================================================================================================
        getSFNStringFromCombos = Nothing
        If Not (keywords Or delimited Or positional) Then Return "" ' The SFN has not been organised

        If positional Then Return "P"

        getSFNStringFromCombos = IIf(keywords, "Y", "N") & titleDelim.Substring(0, 1)
        If delimited Then
            ' Each element adds its code letter; each of the first three also adds its delimiter
            ' unless it is None, so None entries add nothing. With keywords off, title delimiter
            ' "#" and Name, Club, None, None joined by "_", the result is "N#N_O_". setSFNcombos
            ' reads that back with elements 2 and 3 as None.
            For element = 0 To 3
                Select Case DirectCast(sfnElementControls(0, element), ComboBox).Text
                    Case cLitSFNname : getSFNStringFromCombos += "N"
                    Case cLitSFNclass : getSFNStringFromCombos += "C"
                    Case cLitSFNclub : getSFNStringFromCombos += "O"
                    Case cLitSFNtitleDesc : getSFNStringFromCombos += "T"
                    Case cLitSFNid : getSFNStringFromCombos += "I"
                    Case cLitSFNseqNo : getSFNStringFromCombos += "S"
                    Case cLitSFNscore : getSFNStringFromCombos += "E"
                    Case cLitSFNaward : getSFNStringFromCombos += "A"
                    Case cLitSFNFullName : getSFNStringFromCombos += "F"
                End Select
                If element < 3 And DirectCast(sfnElementControls(0, element), ComboBox).Text <> cLitSFNnone Then getSFNStringFromCombos += DirectCast(sfnElementControls(1, element), ComboBox).Text
            Next
        End If

    End Function

    ''' <summary>
    ''' Maps a code letter to its literal. A space maps to None only in combos that list None, and
    ''' any other character, such as a delimiter, is matched as itself. With no match, the first
    ''' item stays selected.
    ''' </summary>
    Private Sub setComboIndex(ByVal cbo As ComboBox, ByVal value As Char)
        '================================================================
        Dim lit As String = value
        Select Case value
            Case " "c : If cbo.Items.Contains(cLitSFNnone) Then lit = cLitSFNnone
            Case "N"c : lit = cLitSFNname
            Case "C"c : lit = cLitSFNclass
            Case "O"c : lit = cLitSFNclub
            Case "T"c : lit = cLitSFNtitleDesc
            Case "I"c : lit = cLitSFNid
            Case "S"c : lit = cLitSFNseqNo
            Case "E"c : lit = cLitSFNscore
            Case "A"c : lit = cLitSFNaward
            Case "F"c : lit = cLitSFNFullName
        End Select
        cbo.SelectedIndex = 0
        For ndx = 0 To cbo.Items.Count - 1
            If cbo.Items(ndx) = lit Then
                cbo.SelectedIndex = ndx : Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' Returns True when the current choices break a rule, after showing one message for each
    ''' broken rule.
    ''' </summary>
    Friend Function sfnComboInteract() As Boolean
        '=========================================
        ' Ensures that null items are at the end of the list

        If inProcess Then Exit Function
        inProcess = True
        Dim errSwitch = False
        ' Two passes over the pairs (1,2) and (2,3) move None entries behind chosen ones by
        ' swapping selected indices, which works because elements 1 to 3 hold the same items. For
        ' example, indices x,0,0,3 become x,0,3,0 on the first pass and x,3,0,0 on the second.
        For j = 0 To 1
            For k = 1 To 2
                ' Set the null entry at the end of each group
                If cboElemNdx(k) = 0 And cboElemNdx(k + 1) > 0 Then
                    Dim temp = cboElemNdx(k)
                    setCboElemNdx(k, cboElemNdx(k + 1))
                    setCboElemNdx(k + 1, temp)
                End If
            Next
        Next

        ' Any duplicated entries
        If cboElem(0) = cboElem(1) Or cboElem(0) = cboElem(2) Or cboElem(0) = cboElem(3) _
        Or (cboElemNdx(1) > 0 And cboElem(1) = cboElem(2)) _
        Or (cboElemNdx(1) > 0 And cboElem(1) = cboElem(3)) _
        Or (cboElemNdx(2) > 0 And cboElem(2) = cboElem(3)) Then
            ' The test above compares element 0 with every other element, but compares later
            ' elements only when they are not None, so several None entries are allowed.
            MsgBox("An element can only be in one position", MsgBoxStyle.Exclamation, appTitle)
            errSwitch = True
        End If

        ' Are the required key contents present?

        ' A photographer is always needed except in interclub competitions
        If Not currComp Is Nothing AndAlso Not currComp.IsInterclub Then
            ' The name check is skipped when no competition is open or when the competition is
            ' interclub.
            If checkMissing(cLitSFNname, "photographer's name") Then errSwitch = True
        End If
        ' If more than one class then a class is needed
        If Not currMedium Is Nothing AndAlso currMedium.ClassList.Count > 1 Then
            ' Class is required only when the current medium has more than one class, and the
            ' check is skipped when there is no medium.
            If checkMissing(cLitSFNclass, "class") Then errSwitch = True
        End If

        inProcess = False
        Return errSwitch
    End Function

    ''' <summary>
    ''' Returns True, after telling the user, when no element holds lit. Because And binds tighter
    ''' than Or, Name+Honours also meets a Name requirement.
    ''' </summary>
    Private Function checkMissing(ByVal lit As String, ByVal name As String) As Boolean
        '==============================================================================
        Dim found = False
        For element = 0 To 3
            If cboElem(element) = lit Or lit = cLitSFNname And cboElem(element) = cLitSFNFullName Then
                found = True
                Exit For
            End If
        Next
        If Not found Then
            MsgBox("One element must be the " & name, MsgBoxStyle.Exclamation, appTitle)
        End If
        Return Not found

    End Function

    Private Function cboElem(ByVal ndx As Integer) As String
        '===================================================
        Return DirectCast(sfnElementControls(0, ndx), ComboBox).Text

    End Function

    ''' <summary>
    ''' Index 0 means None for elements 1 to 3 but Name for element 0; the swap loop reads indices
    ''' only for elements 1 to 3.
    ''' </summary>
    Private Function cboElemNdx(ByVal ndx As Integer) As Integer
        '=======================================================
        Return DirectCast(sfnElementControls(0, ndx), ComboBox).SelectedIndex

    End Function

    ''' <summary>
    ''' Setting SelectedIndex raises the combo's change events, and the caller here sets inProcess
    ''' first.
    ''' </summary>
    Private Sub setCboElemNdx(ByVal ndx As Integer, ByVal newVal As Integer)
        '==================================================================
        DirectCast(sfnElementControls(0, ndx), ComboBox).SelectedIndex = newVal

    End Sub

End Module
