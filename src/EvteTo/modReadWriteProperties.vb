' Turns XML into the program's object tree and writes that tree back out. Reading is driven by
' callbacks: importProperties and importFromXMLstring hand setPropertyTags and setPropertyEndTags
' to an XML reader, which calls the first for each start or leaf tag and the second for each
' closing tag. The two callbacks share the xmlSection stack of open element names, the xmlParent
' stack of open objects and one new* field per element kind, so every start tag must push exactly
' what its matching end tag pops. exportProperties goes the other way, letting each object write
' itself through a clsXMLwriter. Option Compare Text makes every Select Case on tag names below
' case-insensitive.
Option Compare Text
Module modReadWriteProperties

    ''' <summary>
    ''' Top-level collections reachable from the rest of the assembly; nothing in this module adds
    ''' to them, and any of them can be passed to exportProperties as root.
    ''' </summary>
    Friend CompetitionList As New List(Of clsCompetition)
    Friend EntrantList As New List(Of clsEntrant)
    Friend CommunityList As New List(Of clsCommunity)
    Friend PackageList As New List(Of clsPackage)
    Friend RecentCompList As New List(Of clsRecentComp)
    Friend AwardsList As New List(Of clsAwards)
    Friend UEspecList As New List(Of clsUEspec)

    ''' <summary>
    ''' One slot per element kind, holding the object most recently started for that kind; the Case
    ''' Else branch of setPropertyTags uses these to reach the object named by the top of
    ''' xmlSection, so a nested element of the same kind replaces the outer one in its slot.
    ''' </summary>
    Private newCompetition As clsCompetition = Nothing
    Private newEntrant As clsEntrant = Nothing
    Private newMedium As clsMedium = Nothing
    Private newClass As clsClass = Nothing
    Private newAward As clsAward = Nothing
    Private newEntry As clsEntry = Nothing
    Private newScorePass As clsScorePass = Nothing
    Private newCommunity As clsCommunity = Nothing
    Private newClub As clsClub = Nothing
    Private newPackage As clsPackage = Nothing
    Private newRecentComp As clsRecentComp = Nothing
    Private newFeeGroup As clsFeeGroup = Nothing
    Private newAwards As clsAwards = Nothing
    Private newPayPalRequest As clsPayPalRequest = Nothing
    Private newReviewer As clsReviewer = Nothing
    Private newReview As clsReview = Nothing
    Private newUEspec As clsUEspec = Nothing
    Private newUEelement As clsUEelement = Nothing
    Private newUEElemType As clsUEElemType = Nothing
    Private newUPESelection As clsUPESelection = Nothing
    Private newUPESelType As clsUPESelType = Nothing

    ''' <summary>
    ''' Reads from a file path; the Boolean from readXMLFile is returned unchanged.
    ''' </summary>
    Friend Function importProperties(ByVal fPath As String) As Boolean
        Return readXMLFile(fPath, AddressOf setPropertyTags, AddressOf setPropertyEndTags, optDebug, False)
    End Function
    ''' <summary>
    ''' Same callbacks as importProperties, but the XML comes from the string instead of a file.
    ''' </summary>
    Friend Function importFromXMLstring(ByVal str As String) As Boolean
        Return importPropertiesFromString(str, AddressOf setPropertyTags, AddressOf setPropertyEndTags, "", optDebug)
    End Function
    ''' <summary>
    ''' Called for each start or leaf tag. A recognised element name creates its object, copies its
    ''' attributes from parms and opens a section for it. Any other name is a property of the
    ''' innermost open element and is forwarded to that object's setXMLTag. Returns True when
    ''' handled, otherwise whatever the message helpers return.
    ''' </summary>
    Friend Function setPropertyTags(tag As String, value As String, parms As Dictionary(Of String, String), debug As Boolean) As Boolean

        ' Outside debug mode any runtime error below jumps to badTag, so a failing conversion
        ' becomes a tag error message; in debug mode the error propagates to the caller instead.
        If Not debug Then On Error GoTo badTag

        Select Case tag
            ' The document wrapper needs no object: it pushes nothing and reaches Return True, and
            ' setPropertyEndTags ignores its closing tag.
            Case "pcs_root"
            Case "Competition"
                ' Every case keeps this order: construct with the owner read by Peek, fill
                ' attributes, call newXMLsection while Peek still returns the owner, and push only
                ' at the end; pushing earlier would make the element its own parent.
                newCompetition = New clsCompetition(xmlParent.Peek)
                newCompetition.Name = getXMLparm(parms, "Name")
                newCompetition.newXMLsection(newCompetition, xmlParent.Peek)
                xmlSection.Push("Competition")
                xmlParent.Push(newCompetition)
            Case "Entrant"
                newEntrant = New clsEntrant(xmlParent.Peek)
                newEntrant.ID = parseInt(getXMLparm(parms, "ID"))
                newEntrant.LastName = getXMLparm(parms, "LastName")
                newEntrant.FirstName = getXMLparm(parms, "FirstName")
                newEntrant.newXMLsection(newEntrant, xmlParent.Peek)
                xmlSection.Push("Entrant")
                xmlParent.Push(newEntrant)
            Case "Medium"
                newMedium = New clsMedium(xmlParent.Peek)
                newMedium.Name = getXMLparm(parms, "Name")
                newMedium.IsPrint = parseTF(getXMLparm(parms, "IsPrint"))
                newMedium.IsBoth = parseTF(getXMLparm(parms, "IsBoth"))
                newMedium.ViewAsPDI = parseTF(getXMLparm(parms, "ViewAsPDI"))
                newMedium.IsPortfolio = parseTF(getXMLparm(parms, "IsPortfolio"))
                newMedium.IsSlide = parseTF(getXMLparm(parms, "IsSlide"))
                newMedium.IsAV = parseTF(getXMLparm(parms, "IsAV"))
                newMedium.newXMLsection(newMedium, xmlParent.Peek)
                xmlSection.Push("Medium")
                xmlParent.Push(newMedium)
            Case "Class"
                newClass = New clsClass(xmlParent.Peek)
                newClass.Name = getXMLparm(parms, "Name")
                newClass.isPortfolio = parseTF(getXMLparm(parms, "isPortfolio"))
                newClass.newXMLsection(newClass, xmlParent.Peek)
                xmlSection.Push("Class")
                xmlParent.Push(newClass)
            Case "Award"
                newAward = New clsAward(xmlParent.Peek)
                newAward.Name = getXMLparm(parms, "Name")
                newAward.ReportSeq = parseInt(getXMLparm(parms, "ReportSeq"))
                newAward.newXMLsection(newAward, xmlParent.Peek)
                xmlSection.Push("Award")
                xmlParent.Push(newAward)
            Case "Entry"
                newEntry = New clsEntry(xmlParent.Peek)
                newEntry.ID = parseInt(getXMLparm(parms, "ID"))
                newEntry.EntrantID = parseInt(getXMLparm(parms, "EntrantID"))
                newEntry.newXMLsection(newEntry, xmlParent.Peek)
                xmlSection.Push("Entry")
                xmlParent.Push(newEntry)
            Case "ScorePass"
                ' ScorePass reads no attributes; its second constructor argument is always 0 here.
                newScorePass = New clsScorePass(xmlParent.Peek, 0)
                newScorePass.newXMLsection(newScorePass, xmlParent.Peek)
                xmlSection.Push("ScorePass")
                xmlParent.Push(newScorePass)
            Case "Community"
                newCommunity = New clsCommunity(xmlParent.Peek)
                newCommunity.Name = getXMLparm(parms, "Name")
                newCommunity.Version = parseInt(getXMLparm(parms, "Version"))
                newCommunity.newXMLsection(newCommunity, xmlParent.Peek)
                xmlSection.Push("Community")
                xmlParent.Push(newCommunity)
            Case "Club"
                newClub = New clsClub(xmlParent.Peek)
                newClub.Name = getXMLparm(parms, "Name")
                newClub.Code = getXMLparm(parms, "Code")
                newClub.Country = getXMLparm(parms, "Country")
                newClub.newXMLsection(newClub, xmlParent.Peek)
                xmlSection.Push("Club")
                xmlParent.Push(newClub)
            Case "Package"
                newPackage = New clsPackage(xmlParent.Peek)
                newPackage.ID = parseInt(getXMLparm(parms, "ID"))
                newPackage.newXMLsection(newPackage, xmlParent.Peek)
                xmlSection.Push("Package")
                xmlParent.Push(newPackage)
            Case "RecentComp"
                newRecentComp = New clsRecentComp(xmlParent.Peek)
                newRecentComp.Name = getXMLparm(parms, "Name")
                newRecentComp.newXMLsection(newRecentComp, xmlParent.Peek)
                xmlSection.Push("RecentComp")
                xmlParent.Push(newRecentComp)
            Case "FeeGroup"
                newFeeGroup = New clsFeeGroup(xmlParent.Peek)
                newFeeGroup.Name = getXMLparm(parms, "Name")
                newFeeGroup.newXMLsection(newFeeGroup, xmlParent.Peek)
                xmlSection.Push("FeeGroup")
                xmlParent.Push(newFeeGroup)
            Case "Awards"
                newAwards = New clsAwards(xmlParent.Peek)
                newAwards.newXMLsection(newAwards, xmlParent.Peek)
                xmlSection.Push("Awards")
                xmlParent.Push(newAwards)
            Case "PayPalRequest"
                newPayPalRequest = New clsPayPalRequest(xmlParent.Peek)
                ' At goes through parseDateEx and Amount through parseSng, so Amount is held as a
                ' Single.
                newPayPalRequest.At = parseDateEx(getXMLparm(parms, "At"), False)
                newPayPalRequest.Amount = parseSng(getXMLparm(parms, "Amount"))
                newPayPalRequest.TXID = getXMLparm(parms, "TXID")
                newPayPalRequest.Pending = parseTF(getXMLparm(parms, "Pending"))
                newPayPalRequest.Accepted = parseTF(getXMLparm(parms, "Accepted"))
                newPayPalRequest.newXMLsection(newPayPalRequest, xmlParent.Peek)
                xmlSection.Push("PayPalRequest")
                xmlParent.Push(newPayPalRequest)
            Case "Reviewer"
                newReviewer = New clsReviewer(xmlParent.Peek)
                newReviewer.FirstName = getXMLparm(parms, "FirstName")
                newReviewer.LastName = getXMLparm(parms, "LastName")
                newReviewer.Email = getXMLparm(parms, "Email")
                newReviewer.newXMLsection(newReviewer, xmlParent.Peek)
                xmlSection.Push("Reviewer")
                xmlParent.Push(newReviewer)
            Case "Review"
                newReview = New clsReview(xmlParent.Peek)
                newReview.newXMLsection(newReview, xmlParent.Peek)
                xmlSection.Push("Review")
                xmlParent.Push(newReview)
            Case "UEspec"
                newUEspec = New clsUEspec(xmlParent.Peek)
                newUEspec.Name = getXMLparm(parms, "Name")
                newUEspec.DataType = getXMLparm(parms, "DataType")
                newUEspec.IsCurrent = parseTF(getXMLparm(parms, "IsCurrent"))
                newUEspec.newXMLsection(newUEspec, xmlParent.Peek)
                xmlSection.Push("UEspec")
                xmlParent.Push(newUEspec)
            Case "UEelement"
                newUEelement = New clsUEelement(xmlParent.Peek)
                newUEelement.Name = getXMLparm(parms, "Name")
                newUEelement.Column = parseInt(getXMLparm(parms, "Column"))
                newUEelement.newXMLsection(newUEelement, xmlParent.Peek)
                xmlSection.Push("UEelement")
                xmlParent.Push(newUEelement)
            Case "UEElemType"
                newUEElemType = New clsUEElemType(xmlParent.Peek)
                newUEElemType.Name = getXMLparm(parms, "Name")
                newUEElemType.Type = getXMLparm(parms, "Type")
                newUEElemType.newXMLsection(newUEElemType, xmlParent.Peek)
                xmlSection.Push("UEElemType")
                xmlParent.Push(newUEElemType)
            Case "UPESelection"
                newUPESelection = New clsUPESelection(xmlParent.Peek)
                newUPESelection.Name = getXMLparm(parms, "Name")
                newUPESelection.newXMLsection(newUPESelection, xmlParent.Peek)
                xmlSection.Push("UPESelection")
                xmlParent.Push(newUPESelection)
            Case "UPESelType"
                newUPESelType = New clsUPESelType(xmlParent.Peek)
                newUPESelType.Name = getXMLparm(parms, "Name")
                newUPESelType.Type = getXMLparm(parms, "Type")
                newUPESelType.newXMLsection(newUPESelType, xmlParent.Peek)
                xmlSection.Push("UPESelType")
                xmlParent.Push(newUPESelType)
            Case Else
                ' A property tag with no open section has no object to receive it.
                If xmlSection.Count = 0 Then Return misplacedXMLTagMessage(tag)
                ' Example: inside <Competition><Medium Name="x">, a leaf tag goes to newMedium;
                ' once </Medium> pops the stacks, the next leaf tag goes back to newCompetition.
                Select Case xmlSection.Peek
                    Case "Competition"
                        newCompetition.setXMLTag(tag, value, parms, debug)
                    Case "Entrant"
                        newEntrant.setXMLTag(tag, value, parms, debug)
                    Case "Medium"
                        newMedium.setXMLTag(tag, value, parms, debug)
                    Case "Class"
                        newClass.setXMLTag(tag, value, parms, debug)
                    Case "Award"
                        newAward.setXMLTag(tag, value, parms, debug)
                    Case "Entry"
                        newEntry.setXMLTag(tag, value, parms, debug)
                    Case "ScorePass"
                        newScorePass.setXMLTag(tag, value, parms, debug)
                    Case "Community"
                        newCommunity.setXMLTag(tag, value, parms, debug)
                    Case "Club"
                        newClub.setXMLTag(tag, value, parms, debug)
                    Case "Package"
                        newPackage.setXMLTag(tag, value, parms, debug)
                    Case "RecentComp"
                        newRecentComp.setXMLTag(tag, value, parms, debug)
                    Case "FeeGroup"
                        newFeeGroup.setXMLTag(tag, value, parms, debug)
                    Case "Awards"
                        newAwards.setXMLTag(tag, value, parms, debug)
                    Case "PayPalRequest"
                        newPayPalRequest.setXMLTag(tag, value, parms, debug)
                    Case "Reviewer"
                        newReviewer.setXMLTag(tag, value, parms, debug)
                    Case "Review"
                        newReview.setXMLTag(tag, value, parms, debug)
                    Case "UEspec"
                        newUEspec.setXMLTag(tag, value, parms, debug)
                    Case "UEelement"
                        newUEelement.setXMLTag(tag, value, parms, debug)
                    Case "UEElemType"
                        newUEElemType.setXMLTag(tag, value, parms, debug)
                    Case "UPESelection"
                        newUPESelection.setXMLTag(tag, value, parms, debug)
                    Case "UPESelType"
                        newUPESelType.setXMLTag(tag, value, parms, debug)
                    ' Reached when the top of xmlSection matches none of the kinds handled here.
                    Case Else
                        Return misplacedXMLTagMessage(tag)
                End Select
        End Select
        ' Keeps normal flow from falling into the error label below.
        Return True
' Reached only through the On Error jump set up at the top.
badTag:
        Return badXMLTagMessage(tag)
    End Function
    ''' <summary>
    ''' Closing-tag counterpart of setPropertyTags. Each recognised name pops both stacks first, so
    ''' Peek then yields the enclosing object, which endXMLsection receives as the owner; calling it
    ''' before the pops would pass the element itself. Unrecognised names, including leaf tags and
    ''' pcs_root, change nothing. Nothing here checks that the popped name matches the tag being
    ''' closed, so correct pairing depends on the reader delivering balanced tags.
    ''' </summary>
    Friend Sub setPropertyEndTags(tag As String)

        Select Case tag
            Case "Competition"
                xmlSection.Pop()
                xmlParent.Pop()
                newCompetition.endXMLsection(newCompetition, xmlParent.Peek)
            Case "Entrant"
                xmlSection.Pop()
                xmlParent.Pop()
                newEntrant.endXMLsection(newEntrant, xmlParent.Peek)
            Case "Medium"
                xmlSection.Pop()
                xmlParent.Pop()
                newMedium.endXMLsection(newMedium, xmlParent.Peek)
            Case "Class"
                xmlSection.Pop()
                xmlParent.Pop()
                newClass.endXMLsection(newClass, xmlParent.Peek)
            Case "Award"
                xmlSection.Pop()
                xmlParent.Pop()
                newAward.endXMLsection(newAward, xmlParent.Peek)
            Case "Entry"
                xmlSection.Pop()
                xmlParent.Pop()
                newEntry.endXMLsection(newEntry, xmlParent.Peek)
            Case "ScorePass"
                xmlSection.Pop()
                xmlParent.Pop()
                newScorePass.endXMLsection(newScorePass, xmlParent.Peek)
            Case "Community"
                xmlSection.Pop()
                xmlParent.Pop()
                newCommunity.endXMLsection(newCommunity, xmlParent.Peek)
            Case "Club"
                xmlSection.Pop()
                xmlParent.Pop()
                newClub.endXMLsection(newClub, xmlParent.Peek)
            Case "Package"
                xmlSection.Pop()
                xmlParent.Pop()
                newPackage.endXMLsection(newPackage, xmlParent.Peek)
            Case "RecentComp"
                xmlSection.Pop()
                xmlParent.Pop()
                newRecentComp.endXMLsection(newRecentComp, xmlParent.Peek)
            Case "FeeGroup"
                xmlSection.Pop()
                xmlParent.Pop()
                newFeeGroup.endXMLsection(newFeeGroup, xmlParent.Peek)
            Case "Awards"
                xmlSection.Pop()
                xmlParent.Pop()
                newAwards.endXMLsection(newAwards, xmlParent.Peek)
            Case "PayPalRequest"
                xmlSection.Pop()
                xmlParent.Pop()
                newPayPalRequest.endXMLsection(newPayPalRequest, xmlParent.Peek)
            Case "Reviewer"
                xmlSection.Pop()
                xmlParent.Pop()
                newReviewer.endXMLsection(newReviewer, xmlParent.Peek)
            Case "Review"
                xmlSection.Pop()
                xmlParent.Pop()
                newReview.endXMLsection(newReview, xmlParent.Peek)
            Case "UEspec"
                xmlSection.Pop()
                xmlParent.Pop()
                newUEspec.endXMLsection(newUEspec, xmlParent.Peek)
            Case "UEelement"
                xmlSection.Pop()
                xmlParent.Pop()
                newUEelement.endXMLsection(newUEelement, xmlParent.Peek)
            Case "UEElemType"
                xmlSection.Pop()
                xmlParent.Pop()
                newUEElemType.endXMLsection(newUEElemType, xmlParent.Peek)
            Case "UPESelection"
                xmlSection.Pop()
                xmlParent.Pop()
                newUPESelection.endXMLsection(newUPESelection, xmlParent.Peek)
            Case "UPESelType"
                xmlSection.Pop()
                xmlParent.Pop()
                newUPESelType.endXMLsection(newUPESelType, xmlParent.Peek)
        End Select
    End Sub
''' <summary>
''' Writes root, or each item of root, as XML through clsXMLwriter. With toString True the text ends
''' up in dest: a fresh XML declaration replaces dest's old content unless append is set, in which
''' case the text follows what dest already holds. Otherwise the writer is closed with
''' WriteEndDocument and dest serves only as the writer's constructor argument.
''' </summary>
Friend Sub exportProperties(ByVal root As Object, Optional ByRef dest As String = "", Optional toString As Boolean = False, Optional append As Boolean = False, Optional addPcsRoot As Boolean = False)
        Dim wr As New clsXMLwriter(dest, append)
        ' Wraps the output in the same pcs_root element that setPropertyTags accepts as the
        ' document wrapper on import.
        If addPcsRoot Then wr.WriteStartElement("pcs_root")
        ' The type's full name chooses the shape: a type whose name starts with the application
        ' title writes itself, and anything else, such as a List(Of clsCompetition) whose name
        ' starts with System.Collections, is enumerated. Both calls are late-bound on Object, so
        ' the root or each item must expose writeData.
        If root.GetType.ToString.StartsWith(My.Application.Info.Title) Then
            root.writedata(wr)
        Else
            For Each itm In root
                itm.writeData(wr)
            Next
        End If
        If addPcsRoot Then wr.WriteEndElement()
        If toString = True Then
            ' Chr(34) supplies the double quotes, producing <?xml version="1.0" encoding="UTF-8"?>
            ' ahead of the writer's text.
            If append = False Then dest = "<?xml version=" & Chr(34) & "1.0" & Chr(34) & " encoding=" & Chr(34) & "UTF-8" & Chr(34) & "?>"
            dest = dest & wr.xml
        Else
            wr.WriteEndDocument()
        End If
    End Sub
End Module
