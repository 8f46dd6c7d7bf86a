' Turns XML into the program's object tree and writes objects back out as XML. A reader is given
' setPropertyTags for each start tag and setPropertyEndTags for each end tag. Two shared stacks
' drive this: xmlSection holds the names of open sections and xmlParent holds their objects. They
' are pushed together when a known section opens and popped together when it closes, so any other
' tag inside a section is sent to the object of the innermost open section. exportProperties works
' the other way, asking one object, or each object in a collection, to write itself through
' clsXMLwriter.
Option Compare Text
Imports System.Reflection
Imports System.Xml
Module modReadWriteProperties
    ''' <summary>
    ''' Lists shared with the rest of the program, one per kind of top-level data set; this module
    ''' declares them but does not fill or clear them itself.
    ''' </summary>
    Friend CompetitionList As New List(Of clsCompetition)
    Friend EntrantList As New List(Of clsEntrant)
    Friend CommunityList As New List(Of clsCommunity)
    Friend PackageList As New List(Of clsPackage)
    Friend RecentCompList As New List(Of clsRecentComp)
    Friend PTXTSingleEntryList As New List(Of clsPTXTSingleEntry)
    Friend AwardsList As New List(Of clsAwards)
    Friend LabelPrinterSpecList As New List(Of clsLabelPrinterSpec)
    Friend SlideShowsList As New List(Of clsSlideShows)

    ''' <summary>
    ''' Each field holds the object most recently created for a section of its type, and stays set
    ''' after that section closes. Only one open section of each type is tracked at a time, so a
    ''' section nested inside another of the same type replaces the field's value.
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
    Private newPTXTSingleEntry As clsPTXTSingleEntry = Nothing
    Private newFeeGroup As clsFeeGroup = Nothing
    Private newAwards As clsAwards = Nothing
    Private newLabelPrinterSpec As clsLabelPrinterSpec = Nothing
    Private newLabelSpec As clsLabelSpec = Nothing
    Private newLabelElement As clsLabelElement = Nothing
    Private newSlideShow As clsSlideShow = Nothing
    Private newSlideShowClass As clsSlideShowClass = Nothing
    Private newSlideShows As clsSlideShows = Nothing
    Private newPayPalRequest As clsPayPalRequest = Nothing
    Private newReviewer As clsReviewer = Nothing
    Private newReview As clsReview = Nothing

    ''' <summary>
    ''' Reads the XML file at fPath and builds objects through the two tag handlers; the Boolean
    ''' comes straight from readXMLFile, and the global optDebug decides whether handler errors are
    ''' trapped.
    ''' </summary>
    Friend Function importProperties(ByVal fPath As String) As Boolean

        Return readXMLFile(fPath, AddressOf setPropertyTags, AddressOf setPropertyEndTags, optDebug, False)

    End Function
    ''' <summary>
    ''' Same as importProperties but parses XML already held in a string, with the same handlers and
    ''' debug flag.
    ''' </summary>
    Friend Function importFromXMLstring(ByVal str As String) As Boolean
        Return importPropertiesFromString(str, AddressOf setPropertyTags, AddressOf setPropertyEndTags, "", optDebug)
    End Function
    ''' <summary>
    ''' Handles one start tag. Section tags create an object, fill it from the tag's attributes and
    ''' push it; other tags are passed to the current section's object. It returns True when the tag
    ''' is taken, otherwise the result of one of the message helpers.
    ''' </summary>
    Friend Function setPropertyTags(ByVal tag As String, ByVal value As String, ByVal parms As Dictionary(Of String, String), debug As Boolean) As Boolean
        'in theory can have multiple pcs_roots, however current version does not contain any so ignore 2nd and following
        If Not debug Then On Error GoTo badTag

        ' The tag is lower-cased so any capitalisation matches the lower-case cases below.
        ' pcs_root is accepted but pushes nothing, so sections just under the root get whatever
        ' xmlParent already holds on top as their parent.
        Select Case tag.ToLower
            Case "pcs_root"
            Case "competition"
                ' Each section case follows the same order. Read the parent with Peek before
                ' pushing, so the new object's parent is the enclosing object and not itself; then
                ' call newXMLsection; then push the name and the object. For example, in
                ' <Competition><Medium>, the medium is built with the competition as its parent.
                newCompetition = New clsCompetition(xmlParent.Peek)
                newCompetition.Name = getXMLparm(parms, "Name")
                newCompetition.newXMLsection(newCompetition, xmlParent.Peek)
                xmlSection.Push("Competition")
                xmlParent.Push(newCompetition)
            Case "entrant"
                newEntrant = New clsEntrant(xmlParent.Peek)
                ' Numeric, Boolean and date attributes go through parseInt, parseTF, parseSng and
                ' parseDateEx; what a missing or malformed attribute gives is up to those helpers
                ' and getXMLparm.
                newEntrant.ID = parseInt(getXMLparm(parms, "ID"))
                newEntrant.LastName = getXMLparm(parms, "LastName")
                newEntrant.FirstName = getXMLparm(parms, "FirstName")
                newEntrant.newXMLsection(newEntrant, xmlParent.Peek)
                xmlSection.Push("Entrant")
                xmlParent.Push(newEntrant)
            Case "medium"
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
            Case "class"
                newClass = New clsClass(xmlParent.Peek)
                newClass.Name = getXMLparm(parms, "Name")
                newClass.isPortfolio = parseTF(getXMLparm(parms, "isPortfolio"))
                newClass.newXMLsection(newClass, xmlParent.Peek)
                xmlSection.Push("Class")
                xmlParent.Push(newClass)
            Case "award"
                newAward = New clsAward(xmlParent.Peek)
                newAward.Name = getXMLparm(parms, "Name")
                newAward.ReportSeq = parseInt(getXMLparm(parms, "ReportSeq"))
                newAward.newXMLsection(newAward, xmlParent.Peek)
                xmlSection.Push("Award")
                xmlParent.Push(newAward)
            Case "entry"
                newEntry = New clsEntry(xmlParent.Peek)
                newEntry.ID = parseInt(getXMLparm(parms, "ID"))
                newEntry.EntrantID = parseInt(getXMLparm(parms, "EntrantID"))
                newEntry.newXMLsection(newEntry, xmlParent.Peek)
                xmlSection.Push("Entry")
                xmlParent.Push(newEntry)
            Case "scorepass"
                ' ScorePass is the only section whose constructor takes a second argument, fixed
                ' here at 0; it reads no attributes from the tag.
                newScorePass = New clsScorePass(xmlParent.Peek, 0)
                newScorePass.newXMLsection(newScorePass, xmlParent.Peek)
                xmlSection.Push("ScorePass")
                xmlParent.Push(newScorePass)
            Case "community"
                newCommunity = New clsCommunity(xmlParent.Peek)
                newCommunity.Name = getXMLparm(parms, "Name")
                newCommunity.Version = parseInt(getXMLparm(parms, "Version"))
                newCommunity.newXMLsection(newCommunity, xmlParent.Peek)
                xmlSection.Push("Community")
                xmlParent.Push(newCommunity)
            Case "club"
                newClub = New clsClub(xmlParent.Peek)
                newClub.Name = getXMLparm(parms, "Name")
                newClub.Code = getXMLparm(parms, "Code")
                newClub.Country = getXMLparm(parms, "Country")
                newClub.newXMLsection(newClub, xmlParent.Peek)
                xmlSection.Push("Club")
                xmlParent.Push(newClub)
            Case "package"
                newPackage = New clsPackage(xmlParent.Peek)
                newPackage.ID = parseInt(getXMLparm(parms, "ID"))
                newPackage.newXMLsection(newPackage, xmlParent.Peek)
                xmlSection.Push("Package")
                xmlParent.Push(newPackage)
            Case "recentcomp"
                newRecentComp = New clsRecentComp(xmlParent.Peek)
                newRecentComp.Name = getXMLparm(parms, "Name")
                newRecentComp.newXMLsection(newRecentComp, xmlParent.Peek)
                xmlSection.Push("RecentComp")
                xmlParent.Push(newRecentComp)
            Case "ptxtsingleentry"
                newPTXTSingleEntry = New clsPTXTSingleEntry(xmlParent.Peek)
                newPTXTSingleEntry.eEntrant = parseInt(getXMLparm(parms, "eEntrant"))
                newPTXTSingleEntry.eMedium = getXMLparm(parms, "eMedium")
                newPTXTSingleEntry.eClass = getXMLparm(parms, "eClass")
                newPTXTSingleEntry.eEntry = parseInt(getXMLparm(parms, "eEntry"))
                newPTXTSingleEntry.newXMLsection(newPTXTSingleEntry, xmlParent.Peek)
                xmlSection.Push("PTXTSingleEntry")
                xmlParent.Push(newPTXTSingleEntry)
            Case "feegroup"
                newFeeGroup = New clsFeeGroup(xmlParent.Peek)
                newFeeGroup.Name = getXMLparm(parms, "Name")
                newFeeGroup.newXMLsection(newFeeGroup, xmlParent.Peek)
                xmlSection.Push("FeeGroup")
                xmlParent.Push(newFeeGroup)
            Case "awards"
                newAwards = New clsAwards(xmlParent.Peek)
                newAwards.newXMLsection(newAwards, xmlParent.Peek)
                xmlSection.Push("Awards")
                xmlParent.Push(newAwards)
            Case "labelprinterspec"
                newLabelPrinterSpec = New clsLabelPrinterSpec(xmlParent.Peek)
                newLabelPrinterSpec.Width = parseSng(getXMLparm(parms, "Width"))
                newLabelPrinterSpec.Height = parseSng(getXMLparm(parms, "Height"))
                newLabelPrinterSpec.Units = getXMLparm(parms, "Units")
                newLabelPrinterSpec.newXMLsection(newLabelPrinterSpec, xmlParent.Peek)
                xmlSection.Push("LabelPrinterSpec")
                xmlParent.Push(newLabelPrinterSpec)
            Case "labelspec"
                newLabelSpec = New clsLabelSpec(xmlParent.Peek)
                newLabelSpec.Name = getXMLparm(parms, "Name")
                newLabelSpec.UserIndex = parseInt(getXMLparm(parms, "UserIndex"))
                newLabelSpec.newXMLsection(newLabelSpec, xmlParent.Peek)
                xmlSection.Push("LabelSpec")
                xmlParent.Push(newLabelSpec)
            Case "labelelement"
                newLabelElement = New clsLabelElement(xmlParent.Peek)
                newLabelElement.newXMLsection(newLabelElement, xmlParent.Peek)
                xmlSection.Push("LabelElement")
                xmlParent.Push(newLabelElement)
            Case "slideshow"
                newSlideShow = New clsSlideShow(xmlParent.Peek)
                newSlideShow.Name = getXMLparm(parms, "Name")
                newSlideShow.newXMLsection(newSlideShow, xmlParent.Peek)
                xmlSection.Push("SlideShow")
                xmlParent.Push(newSlideShow)
            Case "slideshowclass"
                newSlideShowClass = New clsSlideShowClass(xmlParent.Peek)
                newSlideShowClass.MediumName = getXMLparm(parms, "MediumName")
                newSlideShowClass.ClassName = getXMLparm(parms, "ClassName")
                newSlideShowClass.newXMLsection(newSlideShowClass, xmlParent.Peek)
                xmlSection.Push("SlideShowClass")
                xmlParent.Push(newSlideShowClass)
            Case "slideshows"
                newSlideShows = New clsSlideShows(xmlParent.Peek)
                newSlideShows.newXMLsection(newSlideShows, xmlParent.Peek)
                xmlSection.Push("SlideShows")
                xmlParent.Push(newSlideShows)
            Case "paypalrequest"
                newPayPalRequest = New clsPayPalRequest(xmlParent.Peek)
                newPayPalRequest.At = parseDateEx(getXMLparm(parms, "At"), False)
                newPayPalRequest.Amount = parseSng(getXMLparm(parms, "Amount"))
                newPayPalRequest.TXID = getXMLparm(parms, "TXID")
                newPayPalRequest.Pending = parseTF(getXMLparm(parms, "Pending"))
                newPayPalRequest.Accepted = parseTF(getXMLparm(parms, "Accepted"))
                newPayPalRequest.newXMLsection(newPayPalRequest, xmlParent.Peek)
                xmlSection.Push("PayPalRequest")
                xmlParent.Push(newPayPalRequest)
            Case "reviewer"
                newReviewer = New clsReviewer(xmlParent.Peek)
                newReviewer.FirstName = getXMLparm(parms, "FirstName")
                newReviewer.LastName = getXMLparm(parms, "LastName")
                newReviewer.Email = getXMLparm(parms, "Email")
                newReviewer.newXMLsection(newReviewer, xmlParent.Peek)
                xmlSection.Push("Reviewer")
                xmlParent.Push(newReviewer)
            Case "review"
                newReview = New clsReview(xmlParent.Peek)
                newReview.newXMLsection(newReview, xmlParent.Peek)
                xmlSection.Push("Review")
                xmlParent.Push(newReview)
            ' Any tag that is not a section name is a property of the innermost open section. With
            ' no section open there is no object to receive it, so it is reported as misplaced.
            Case Else
                If xmlSection.Count = 0 Then Return misplacedXMLTagMessage(tag)
                ' The names compared here must be the same strings pushed in the section cases
                ' above; a name pushed without a matching case here would have its properties
                ' reported as misplaced.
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
                    Case "PTXTSingleEntry"
                        newPTXTSingleEntry.setXMLTag(tag, value, parms, debug)
                    Case "FeeGroup"
                        newFeeGroup.setXMLTag(tag, value, parms, debug)
                    Case "Awards"
                        newAwards.setXMLTag(tag, value, parms, debug)
                    Case "LabelPrinterSpec"
                        newLabelPrinterSpec.setXMLTag(tag, value, parms, debug)
                    Case "LabelSpec"
                        newLabelSpec.setXMLTag(tag, value, parms, debug)
                    Case "LabelElement"
                        newLabelElement.setXMLTag(tag, value, parms, debug)
                    Case "SlideShow"
                        newSlideShow.setXMLTag(tag, value, parms, debug)
                    Case "SlideShowClass"
                        newSlideShowClass.setXMLTag(tag, value, parms, debug)
                    Case "SlideShows"
                        newSlideShows.setXMLTag(tag, value, parms, debug)
                    Case "PayPalRequest"
                        newPayPalRequest.setXMLTag(tag, value, parms, debug)
                    Case "Reviewer"
                        newReviewer.setXMLTag(tag, value, parms, debug)
                    Case "Review"
                        newReview.setXMLTag(tag, value, parms, debug)
                    Case Else
                        Return misplacedXMLTagMessage(tag)
                End Select
        End Select
        ' Reached after every section start, every forwarded property tag and pcs_root, so no
        ' result from the target object's setXMLTag is used.
        Return True

' Only reached through the On Error jump, which is armed only when debug is False; in debug mode
' runtime errors propagate to the caller instead.
badTag:
        Return badXMLTagMessage(tag)

    End Function
    ''' <summary>
    ''' Closes a section opened by setPropertyTags. Option Compare Text makes these matches
    ''' case-insensitive. End tags for properties or pcs_root match no case and are ignored, which
    ''' keeps the two stacks in step with the section starts.
    ''' </summary>
    Friend Sub setPropertyEndTags(ByVal tag As String)
        Select Case tag
            Case "Competition"
                ' Both stacks are popped before endXMLsection so that xmlParent.Peek returns the
                ' enclosing object, the same parent given to newXMLsection when the section
                ' opened. Closing Medium inside Competition pops "Medium" and the medium, and Peek
                ' then yields the competition.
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
            Case "PTXTSingleEntry"
                xmlSection.Pop()
                xmlParent.Pop()
                newPTXTSingleEntry.endXMLsection(newPTXTSingleEntry, xmlParent.Peek)
            Case "FeeGroup"
                xmlSection.Pop()
                xmlParent.Pop()
                newFeeGroup.endXMLsection(newFeeGroup, xmlParent.Peek)
            Case "Awards"
                xmlSection.Pop()
                xmlParent.Pop()
                newAwards.endXMLsection(newAwards, xmlParent.Peek)
            Case "LabelPrinterSpec"
                xmlSection.Pop()
                xmlParent.Pop()
                newLabelPrinterSpec.endXMLsection(newLabelPrinterSpec, xmlParent.Peek)
            Case "LabelSpec"
                xmlSection.Pop()
                xmlParent.Pop()
                newLabelSpec.endXMLsection(newLabelSpec, xmlParent.Peek)
            Case "LabelElement"
                xmlSection.Pop()
                xmlParent.Pop()
                newLabelElement.endXMLsection(newLabelElement, xmlParent.Peek)
            Case "SlideShow"
                xmlSection.Pop()
                xmlParent.Pop()
                newSlideShow.endXMLsection(newSlideShow, xmlParent.Peek)
            Case "SlideShowClass"
                xmlSection.Pop()
                xmlParent.Pop()
                newSlideShowClass.endXMLsection(newSlideShowClass, xmlParent.Peek)
            Case "SlideShows"
                xmlSection.Pop()
                xmlParent.Pop()
                newSlideShows.endXMLsection(newSlideShows, xmlParent.Peek)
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
        End Select
    End Sub

    ''' <summary>
    ''' Writes one object or a collection of objects as XML. The writer is built from dest and
    ''' append. When toString is True, the text is returned through the ByRef dest; otherwise the
    ''' document is finished with WriteEndDocument. addPcsRoot wraps the output in the pcs_root
    ''' element that the import side accepts and ignores.
    ''' </summary>
    Friend Sub exportProperties(ByVal root As Object, Optional ByRef dest As String = "", Optional ByVal toString As Boolean = False, Optional ByVal append As Boolean = False, Optional ByVal addPcsRoot As Boolean = False)
        Dim xml As New clsXMLwriter(dest, append)
        ' Opened before any data is written and closed at the end, so every written section nests
        ' inside one root element.
        If addPcsRoot Then xml.WriteStartElement("pcs_root")

        ' Decides between one object and a collection by the full type name. A type whose name
        ' starts with the application title is taken as one of the program's own classes and asked
        ' to write itself. Anything else, such as a List(Of clsCompetition) whose name starts with
        ' System.Collections.Generic, is enumerated. Both calls are late-bound.
        If root.GetType.ToString.StartsWith(My.Application.Info.Title) Then
            root.writedata(xml)
        Else
            ' Each element is asked to write itself in enumeration order, so a List is exported in
            ' its current order; an empty collection writes nothing between the optional root
            ' tags.
            For Each obj In root
                obj.writeData(xml)
            Next
        End If
        If addPcsRoot Then xml.WriteEndElement()
        If toString Then
            ' The XML declaration is added only when not appending, so repeated calls with append
            ' True build one string with a single declaration at its head, each call adding its
            ' fragment after the existing text.
            If Not append Then dest = "<?xml version=""1.0"" encoding=""UTF-8""?>"
            dest = dest & xml.xml
        Else
            ' In the non-string case the document is finished here; in the string case the
            ' accumulated text is taken from xml.xml instead and the document is not ended.
            xml.WriteEndDocument()
        End If
    End Sub
End Module
