' Shared state and helpers for the competition and exhibition applications. Module fields hold the
' current organisation, competition, medium, class, entrant, entry and round, and most helpers
' read currComp, so it must be set before using the path, fee, address, thumbnail, portfolio or
' group-wording helpers. setPCSapplication handles startup: it picks exhibition mode, loads
' options, clubs, members and awards, then runs the update, licence and organisation checks. Other
' helpers cover layered settings lookup, encoded e-mail IDs for entrants, file-name cleaning,
' image conversion and thumbnails, missing-image placeholders, addresses and postcodes, portfolio
' classes and a recovery log. Option Compare Text makes =, <> and Select Case string comparisons
' case-insensitive, but it does not affect .NET methods such as Replace, StartsWith or Contains.
Option Compare Text

Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Net
Imports System.Text.RegularExpressions
Imports System.Xml
Imports cmImage
Imports System.Drawing.Printing

Module modPCS_Common

    Friend ppea As PrintPageEventArgs

    ''' <summary>
    ''' The curr* fields are the one shared selection read by the helpers below; nothing in this
    ''' module clears them, so code that switches competition must reset the dependent ones itself.
    ''' </summary>
    Friend currOrgID As String
	Friend currComp As clsCompetition
    Friend currMedium As clsMedium
    Friend currClass As clsClass
    Friend currPackage As clsPackage
    Friend currEntrant As clsEntrant
    Friend currEntry As clsEntry
    Friend currClub As clsClub

    ''' <summary>
    ''' Defaults that stay in force until importPCSoptions loads saved options; pcsEntryUrl appends
    ''' the organisation ID to optPCSServer as a query string.
    ''' </summary>
    Friend optPCSServer As String = "server.example"
	Friend optFTPServer As String = "ftp.example"
	Friend optUseHTTPS As Boolean = True

	''' <summary>
	''' Root of the settings tree: getOrgList and pathTo search below it, and organisation settings
	''' sit in {name}_Settings subfolders.
	''' </summary>
	Friend pcsPath As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "PCS")
	''' <summary>
	''' Set only by setPCSapplication; compOrEx and setCompOrEx use it to choose the wording.
	''' </summary>
	Friend appIsExhibition As Boolean = False

	''' <summary>
	''' Filled through modClubMembers during importPCSoptions; exportPCSoptions does not write them
	''' back.
	''' </summary>
	Friend clubList As New List(Of clsClub)
	Friend membersList As New List(Of clsEntrant)

	Friend reportHalfMarks As Boolean = False
	Friend jvwObjective As String = "judge %round of %class"

	Friend currRound As Integer = 0
    Friend currPackageList As New List(Of clsPackage)
	Friend currEntrantList As New List(Of clsEntrant)

	'awards
	Friend allAwardsList As New List(Of clsAward)

	Friend currScorePass As Integer = 0
	''' <summary>
	''' Rebuilt by setHonoursList, either from supplied lines or from its built-in default set.
	''' </summary>
	Friend honoursList As New List(Of String)

	''' <summary>
	''' Built by setNetCredentials from the current competition's FTP user and decrypted password;
	''' stays Nothing until then.
	''' </summary>
	Friend NetCredentials As NetworkCredential = Nothing
    Friend virtualMedium As clsMedium

	''' <summary>
	''' The order matters. setApplication runs before anything that reads appFamily or the family
	''' folders. Options are imported before the update check because the check needs the FTP server
	''' from them. allow = "All" skips the running-process check; any other value is passed on to
	''' it.
	''' </summary>
	Friend Sub setPCSapplication(SOAR As modCommon.saveOnAbortDelegate, Optional checkLicence As Boolean = True,
									Optional checkUpdates As Boolean = True, Optional allow As String = "")

		' Strips the .vshost suffix that the debugger hosting process adds, so the title is the
		' same under the debugger.
		appTitle = Process.GetCurrentProcess.ProcessName.Replace(".vshost", "")

		Dim aName = Process.GetCurrentProcess.ProcessName.ToLower
		Dim cClass As String = "9237"
		' Exhibition mode is chosen when either the command line or the process name contains the
		' word, compared in lower case. The mode changes both the application name and cClass
		' passed to setApplication.
		If Environment.CommandLine.ToLower.Contains("photex") Or aName.Contains("photex") Then
			appIsExhibition = True
			cClass = "6230"
		End If

		setApplication("PCS", IIf(appIsExhibition, "PhotEx", "PhotoComp"), cClass, SOAR, False)
        importPCSoptions()        'get options before checking software versions in order to get ftpserver
        If checkUpdates Then checkForUpdates(False)

		If allow <> "All" Then checkRunningProcesses(appFamily, allow)

		If checkLicence Then
			' A failed licence check only shows the dialog; this method then carries on with the
			' organisation check.
			If Not validlicence() Then
				Dim frm As New frmNoLicence
				frm.ShowDialog()
			End If
		End If

		' Any subfolder of the common folder named {appFamily}_* means more than one organisation
		' has stored settings, so the user is asked to pick one.
		If New DirectoryInfo(appCommonFolder("")).GetDirectories(appFamily & "_*").Length > 0 Then
			'multiple orgs were stored - user must select the org
			Dim frm As New frmSelectOrg
			frm.ShowDialog()
		End If

	End Sub

	''' <summary>
	''' Looks only for the creator executable under the 32-bit Program Files folder; an installation
	''' anywhere else returns False.
	''' </summary>
	Friend Function hasPhotEx() As Boolean
        Return FileIO.FileSystem.FileExists(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ProgramFilesX86), "PhotEx\PhotExCreator.exe"))
    End Function

	Friend Function hasPhotoComp() As Boolean
        Return FileIO.FileSystem.FileExists(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ProgramFilesX86), "PhotoComp\PhotoCompCreator.exe"))
	End Function

	Friend Function PhotoCompOrgList() As List(Of String)
		PhotoCompOrgList = getOrgList(New IO.DirectoryInfo(IO.Path.Combine(pcsPath, "PhotoComp")))
	End Function

	Friend Function PhotExOrgList() As List(Of String)
        PhotExOrgList = getOrgList(New IO.DirectoryInfo(IO.Path.Combine(pcsPath, "PhotEx")))
    End Function

	''' <summary>
	''' Returns the full folder names, with the _Settings suffix kept, and skips any that start with
	''' Common. GetDirectories throws when di does not exist, so callers need the app folder to be
	''' present.
	''' </summary>
	Private Function getOrgList(di As DirectoryInfo) As List(Of String)
		getOrgList = New List(Of String)
        For Each sfi In di.GetDirectories("*_Settings")
			If sfi.Name.StartsWith("Common") Then Continue For
			getOrgList.Add(sfi.Name)
		Next
	End Function

	Friend Function compOrEx() As String
		Return IIf(appIsExhibition, "exhibition", "competition")
	End Function

	''' <summary>
	''' The article forms are replaced before the bare words, so "a competition" becomes "an
	''' exhibition" and not "a exhibition". Each capitalisation is listed because String.Replace is
	''' case-sensitive. s is changed through ByRef and also returned, so callers can pass a literal
	''' and use the result, as showDuplicateMediumError does. In competition mode s is returned
	''' unchanged.
	''' </summary>
	Friend Function setCompOrEx(ByRef s As String) As String
		If appIsExhibition Then
			s = s.Replace("a competition", "an exhibition")
			s = s.Replace("A competition", "An exhibition")
			s = s.Replace("a Competition", "an Exhibition")
			s = s.Replace("A Competition", "An Exhibition")
			s = s.Replace("competition", "exhibition")
			s = s.Replace("Competition", "Exhibition")
			s = s.Replace("PhotoComp", "PhotEx")
		End If
		Return s
	End Function

	''' <summary>
	''' Search order: the current competition's folder, then {Settings}_Settings (Common_Settings
	''' when there is no competition), then Common_Settings, then the PCS root. The first hit wins,
	''' and "" means not found. Example: "logo.png" with Settings "Club" checks the comp folder,
	''' pcsPath\Club_Settings, pcsPath\Common_Settings and finally pcsPath.
	''' </summary>
	Friend Function pathTo(element As String) As String
		'check in competition folder
		Dim settingsName As String = "Common"
		If currComp IsNot Nothing Then
            If elemPath(currComp.directory, element) <> "" Then Return elemPath(currComp.directory, element)
			settingsName = currComp.Settings
        End If

        'check in {org}_Settings
        Dim dName As String = Path.Combine(pcsPath, settingsName & "_Settings")
		If elemPath(dName, element) <> "" Then Return elemPath(dName, element)

		'if not in there and organisation isn't Common then check in Common_Settings
		If settingsName <> "Common" Then dName = IO.Path.Combine(pcsPath, "Common_Settings")
		If elemPath(dName, element) <> "" Then Return elemPath(dName, element)

		'check in PCS folder
		If elemPath(pcsPath, element) <> "" Then Return elemPath(pcsPath, element)
		Return ""
	End Function

    ''' <summary>
    ''' An element with no extension is looked up as a folder and one with an extension as a file,
    ''' so a folder name containing a dot is checked as a file.
    ''' </summary>
    Private Function elemPath(basePath As String, elem As String) As String
        Dim ePath As String = Path.Combine(basePath, elem)
        If Path.GetExtension(elem) = "" Then
            If FileIO.FileSystem.DirectoryExists(ePath) Then Return ePath
        Else
            If FileIO.FileSystem.FileExists(ePath) Then Return ePath
        End If
        Return ""
    End Function

	Friend Function pcsDateFormat(d As Date) As String
		' The sentinel date in the literal stands for "no date" and prints as blank; other dates
		' print as day, abbreviated month and four-digit year.
		Return IIf(d = #1/1/1900#, "", Format(d, "d-MMM-yyyy"))
	End Function

	''' <summary>
	''' The key is made by turning every '.' into '[' and appending ']' plus the suffix; for example
	''' x.y@z with suffix S becomes x[y@z]S. An input that already contains ']' is taken as
	''' converted and is not suffixed again. An empty suffix returns only the dot-replaced form.
	''' </summary>
	Friend Function getEmailID(email As String, suffix As String) As String
		'emails must be unique across the club/competition
		'entrants are identified by a unique version of their email address

		'if email contains ']' then it has already been converted
		email = email.Replace(".", "[")
		If email.Contains("]") Or suffix = "" Then Return email
		Return email & "]" & suffix
	End Function

	''' <summary>
	''' Reverses getEmailID: it drops everything from the last ']' onward and turns each '[' back
	''' into '.'.
	''' </summary>
	Public Function getEmailFromID(emailID As String) As String
		Dim aPos As Integer = emailID.LastIndexOf("]")
		If aPos > -1 Then emailID = emailID.Substring(0, aPos)
		Return emailID.Replace("[", ".")
	End Function

	''' <summary>
	''' True only for the converted ID form (it has '@' and '['), not for a plain address, which has
	''' no '['.
	''' </summary>
	Friend Function isEmail(p1 As String) As Boolean
		Return p1.Contains("@") And p1.Contains("[")
	End Function

	Friend Sub showDuplicateMediumError(medName As String)
		MsgBox("Medium " & medName & setCompOrEx(" already exists For this competition"), vbExclamation, appTitle)
    End Sub

	''' <summary>
	''' fileName comes back through ByRef as the cleaned stem plus its extension. The name is split
	''' at the last dot, and invalid file and path characters are removed from the stem only. The
	''' dotted capital İ is replaced by I.
	''' </summary>
	Friend Function getLegalFilePath(directory As String, ByRef fileName As String) As String
		Dim dotPos As Integer = fileName.LastIndexOf(".")
		Dim extension As String = ""
		If dotPos > -1 Then
			extension = fileName.Substring(dotPos)
			fileName = fileName.Substring(0, dotPos)
		End If
		Dim invalidChars As String = New String(Path.GetInvalidFileNameChars) & New String(Path.GetInvalidPathChars)
		Dim r As New Regex(String.Format("[{0}]", Regex.Escape(invalidChars)))
		fileName = r.Replace(fileName, "")

		' When the full path would be over 260 characters, the stem is cut so the total is exactly
		' 260. Example: a 200-character directory with ".jpg" gives 259-200-4 = 55 stem
		' characters, and 200+1+55+4 = 260.
		If ("" & directory & "\" & fileName & extension).Length > 260 Then
			Dim nameLength As String = 259 - directory.Length - extension.Length
			fileName = fileName.Substring(0, nameLength)
		End If
		fileName = fileName.Replace("İ", "I") & extension

		Return "" & directory & "\" & fileName
	End Function

	Friend Function getLegalFileName(fileName As String, Optional newC As String = "") As String
		'parameter is file name without path or extension
		Dim invalidChars As String = New String(Path.GetInvalidFileNameChars) & New String(Path.GetInvalidPathChars)
		Dim r As Regex = New Regex(String.Format("[{0}]", Regex.Escape(invalidChars)))
		Return r.Replace(fileName, newC).Replace("İ", "I").Trim
	End Function

	''' <summary>
	''' Works on the first "&lt;tag" only, matched case-insensitively, and does nothing when it is
	''' absent. It keeps '&lt;', the tag name and the one character after it, then replaces the rest
	''' of that opening tag, including its '&gt;', with value. Example: tag "img" in "&lt;img
	''' a&gt;x" gives "&lt;img " &amp; value &amp; "x", so value must supply the closing '&gt;'.
	''' </summary>
	Friend Sub replacePCSTag(ByRef xml As String, tag As String, value As String)
		Dim aPos As Integer, bPos As Integer
		aPos = xml.IndexOf("<" & tag, StringComparison.InvariantCultureIgnoreCase)
		If aPos <> -1 Then
			bPos = 0
			aPos += tag.Length 'move past <tag[excluding the 's' if present
			bPos = xml.IndexOf(">", aPos)
			xml = xml.Substring(0, aPos + 2) & value & xml.Substring(bPos + 1)
		End If
	End Sub

	''' <summary>
	''' CCYSymbols is indexed from 1. The result is the position of the matching symbol, or 1 (the
	''' first currency) when nothing matches or the list is empty.
	''' </summary>
	Friend Function feeIndex(ccy As String) As Integer
		Dim cnt As Integer = currComp.CCYSymbols.Count
		For n As Integer = 1 To cnt
			If currComp.CCYSymbols(n) = ccy Then Return n
		Next
		Return 1
	End Function

	''' <summary>
	''' An index past the end of the fee collection gives 0 instead of an error, so a fee list
	''' shorter than the currency list reads as zero.
	''' </summary>
	Friend Function feeValue(fee As Collection, ndx As Integer) As Single
		If ndx <= fee.Count Then Return parseSng(fee.Item(ndx)) Else Return 0.0
	End Function

	''' <summary>
	''' Each option group is reset to its defaults before its file is read, so settings missing from
	''' a file fall back to defaults rather than keeping values from an earlier import. Clubs,
	''' members and the awards library are reloaded too, so a repeat call refreshes all of them.
	''' </summary>
	Friend Sub importPCSoptions(Optional statusLabel As System.Windows.Forms.Label = Nothing)

		setStatus(statusLabel, "Reading options")

		settingsPath = ""
		modMachineSpecific_Options.setDefaults()
		importMachineSpecific_Options(appFamilyFolder("Machine-Specific_options.xml"))
		modApplicationSpecific_Options.setDefaults()
		importApplicationSpecific_Options(appFamilyFolder("Application-Specific_options.xml"))
		modPresentation_Options.setDefaults()
		importPresentation_Options(appFamilyFolder("Presentation_options.xml"))
		importEmailSettings(appCommonFolder("EmailSettings.xml"))

		modClubMembers.importClubs()
		modClubMembers.importMembers()

		importAwardsLibrary()

		setStatus(statusLabel)

	End Sub

	''' <summary>
	''' Email settings, clubs, members and the awards library are not written here. The
	''' recent-competitions file is written only when that list has entries.
	''' </summary>
	Friend Sub exportPCSoptions(Optional statusLabel As System.Windows.Forms.Label = Nothing)

		setStatus(statusLabel, "Saving options")

		mustComplete = True    'signal to prevent abort during export

		exportMachineSpecific_Options(appFamilyFolder("Machine-Specific_options.xml"))
		modApplicationSpecific_Options.exportApplicationSpecific_Options(appFamilyFolder("Application-Specific_options.xml"))
		modPresentation_Options.exportPresentation_Options(appFamilyFolder("Presentation_options.xml"))
		If RecentCompList.Count > 0 Then exportProperties(RecentCompList, recentCompsFile(), False, False, False)

        'don't save clublist and memberslist

		mustComplete = False

		setStatus(statusLabel)

	End Sub

	''' <summary>
	''' Walks up the parent chain to the owning Form; a label that is Nothing or not on a form
	''' leaves everything unchanged. Empty txt clears the label and restores the default cursor;
	''' other text shows the wait cursor unless curs is given. Refresh plus DoEvents lets the label
	''' repaint during long work on the UI thread.
	''' </summary>
	Friend Sub setStatus(statusLabel As System.Windows.Forms.Label, Optional txt As String = "", Optional curs As Cursor = Nothing)
		If statusLabel Is Nothing Then Exit Sub
		Dim pObject As Control = statusLabel.Parent
		If pObject Is Nothing Then Exit Sub
		Do While Not TypeOf pObject Is System.Windows.Forms.Form
			pObject = pObject.Parent
			If pObject Is Nothing Then Exit Sub
		Loop
		statusLabel.Text = txt
		If curs Is Nothing Then curs = IIf(txt = "", Cursors.Default, Cursors.WaitCursor)
		pObject.Cursor = curs
		pObject.Refresh()
		Application.DoEvents()
	End Sub

	''' <summary>
	''' importProperties fills AwardsList from the XML. Only the first library's award list is
	''' copied into allAwardsList, and an empty library leaves allAwardsList as it was.
	''' </summary>
	Friend Sub importAwardsLibrary()
        AwardsList.Clear()
        importProperties(appFamilyFolder("Awards_Library.xml"))
		If AwardsList.Count > 0 Then
			allAwardsList = New List(Of clsAward)(AwardsList(0).AwardList)
		End If
	End Sub

	Friend Function findPackageByID(ID As Integer) As clsPackage
		' List.Find returns Nothing when no item has the ID; the same holds for the other find
		' helpers below.
		Return currPackageList.Find(Function(p As clsPackage) p.ID = ID)
	End Function

	Friend Function findEntrantByID(ID As Integer) As clsEntrant
		Return currEntrantList.Find(Function(e As clsEntrant) e.ID = ID)
	End Function

	Friend Function findEntrantByEmailID(emailID As String) As clsEntrant
		' "_" is treated as an empty e-mail ID and never matches an entrant.
		If emailID = "_" Then Return Nothing
		Return currEntrantList.Find(Function(e As clsEntrant) e.emailID = emailID)
	End Function

	''' <summary>
	''' Searches only the named medium. With clsName Nothing every class in it is searched, and the
	''' first entry with that ID is returned.
	''' </summary>
	Friend Function findEntryByID(entryID As Integer, medName As String, clsName As String) As clsEntry
		'clsName will be Nothing for VEs
		Dim med As clsMedium = currComp.findMedium(medName)
		For Each cls As clsClass In med.ClassList
			If clsName IsNot Nothing AndAlso cls.Name <> clsName Then Continue For
			Dim result As clsEntry = findEntryByID(entryID, cls)
			If result IsNot Nothing Then Return result
		Next
		Return Nothing
	End Function

	Friend Function findEntryByID(entryID As Integer, cls As clsClass) As clsEntry
		Return cls.compEntries.Find(Function(e As clsEntry) e.ID = entryID)
	End Function

	''' <summary>
	''' A positive ID decides on its own. With an e-mail, no entrant sharing the e-mail ID means a
	''' new entrant. Among those sharing it, exactly one with the same short name is the match. No
	''' same-named one gives Nothing, and several go on to the Post comparison. Without an e-mail,
	''' every short-name match goes to the Post comparison. Example: two entrants with the same
	''' short name and no e-mail give the one whose Post equals matchEnt.Post, or Nothing.
	''' </summary>
	Friend Function matchExistingEntrant(matchEnt As clsEntrant, Optional list As List(Of clsEntrant) = Nothing) As clsEntrant
		'match is initially on entrant ID if present
		'and if no ID then on email if present
		'if not email then on shortname
		'if not first entry then check on post-detail, in case different entrants are joining with same name
		Dim matchList As New List(Of clsEntrant)
		If list Is Nothing Then list = currEntrantList
		If matchEnt.ID > 0 Then Return list.Find(Function(te As clsEntrant) te.ID = matchEnt.ID)

		If matchEnt.Email <> "" Then
			'first try email
			Dim eList As List(Of clsEntrant) = list.FindAll(Function(te As clsEntrant) te.emailID = matchEnt.emailID)
			If eList.Count = 0 Then Return Nothing    'new entrant
			matchList = eList.FindAll(Function(te As clsEntrant) te.ShortName = matchEnt.ShortName)
			If matchList.Count = 1 Then Return matchList(0)    'same email, same name - match on name itself
		Else    'try shortname if not email
			matchList = list.FindAll(Function(te As clsEntrant) te.ShortName = matchEnt.ShortName)
		End If

		If matchList.Count = 0 Then Return Nothing    'new entrant
		'matched on email/shortname
		Return matchList.Find(Function(te As clsEntrant) te.Post = matchEnt.Post)

	End Function

	''' <summary>
	''' Creates the entrant's own medium and class on first use, copying only the name and the
	''' print, both and view-as-PDI flags from the competition medium. Later calls for the same
	''' class reuse them. The entry goes into both EntryList and compEntries.
	''' </summary>
	Friend Sub addEntryToEntrant(entrant As clsEntrant, compClass As clsClass, er As clsEntry)
		Dim med As clsMedium = entrant.findMedium(compClass.medium.Name)
		If med Is Nothing Then
			med = New clsMedium(entrant)
			med.IsPrint = compClass.medium.IsPrint
			med.IsBoth = compClass.medium.IsBoth
			med.ViewAsPDI = compClass.medium.ViewAsPDI
			med.Name = compClass.medium.Name
			entrant.MediumList.Add(med)
		End If
		Dim cls As clsClass = med.findClass(compClass.Name)
		If cls Is Nothing Then
			cls = New clsClass(med)
			cls.Name = compClass.Name
			med.ClassList.Add(cls)
		End If
		cls.EntryList.Add(er)
		cls.compEntries.Add(er)
		er.parent = cls      'cls.compEntries.Add(er) doesn't set er.parent
		er.EntrantID = entrant.ID

	End Sub

	''' <summary>
	''' Draws entrants at random without replacement from a copy and numbers them 1..n in draw
	''' order, then sorts the caller's list by that number. The static Random is created on the
	''' first call, seeded from the current millisecond, and reused afterwards. The shared
	''' clsEntrant sort key stays set to seqNo for any later Sort.
	''' </summary>
	Friend Sub randomiseEntrants(ByRef eList As List(Of clsEntrant))
		Static rGen As New Random(DateTime.Now.Millisecond)
		Dim seqNo As Integer = 1
		Dim sList As New List(Of clsEntrant)(eList)
		Do While sList.Count > 0
			Dim tEnt As clsEntrant = sList.Item(rGen.Next(0, sList.Count))
			tEnt.seqNo = seqNo
			seqNo += 1
			sList.Remove(tEnt)
		Loop
		clsEntrant.setSortKey({cskSeqNo})
		eList.Sort()
	End Sub

	''' <summary>
	''' Same scheme as randomiseEntrants, applied to entries with its own Random; the shared
	''' clsEntry sort key stays set to seqNo.
	''' </summary>
	Friend Sub randomiseEntries(ByRef eList As List(Of clsEntry))
		Static rGen As New Random(Now.Millisecond)
		Dim seqNo As Integer = 1
		Dim sList As New List(Of clsEntry)(eList)
		Do While sList.Count > 0
			Dim tEr As clsEntry = sList.Item(rGen.Next(0, sList.Count))
			tEr.SeqNo = seqNo
			seqNo += 1
			sList.Remove(tEr)
		Loop
		clsEntry.setSortKey({cskSeqNo})
		eList.Sort()
	End Sub

	Friend Function getCompName() As Boolean
		Return getCompName(currComp)
	End Function

	''' <summary>
	''' Repeats the prompt until a legal name is accepted; a blank or cancelled prompt returns
	''' False. A template starts with an empty default. More than 29 characters only gives a
	''' warning. A name with '+' is kept only if the user answers OK. comp must not be Nothing,
	''' because the name is assigned to it.
	''' </summary>
	Friend Function getCompName(comp As clsCompetition) As Boolean
		' '&' and '#' are rejected in addition to the characters Windows forbids in file names.
		Dim illegalChars() As Char = {"<"c, ">"c, ":"c, Chr(34), "/"c, "\"c, "|"c, "?"c, "*"c, "&"c, "#"c}
		'  <   "   :   /   \   |   ?   *   &
		Dim valName As String = ""
		Dim valid As Boolean = False
		If comp IsNot Nothing AndAlso Not comp.isTemplate Then valName = comp.Name

		Do Until valid
			valName = InputBox("Enter a short name for this " & setCompOrEx("competition"), appTitle, valName).Trim
			If valName = "" Then Return False    'user escape
			If valName.IndexOfAny(illegalChars) > -1 Then
				MsgBox("The name cannot contain any of" & vbCr & New String(illegalChars), vbOKOnly, appTitle)
			Else
				If valName.Length > 29 Then MsgBox("WARNING: Your competition name may be too long. You can put a longer version of the name in the Title field", vbOKOnly, appTitle)
				comp.Name = valName
				valid = True
				If valName.Contains("+") Then valid = (MsgBox("If your competition name contains + then thumbnail images won't be printed on the web entry confirmation page", vbOKCancel, appTitle) = MsgBoxResult.Ok)
			End If
		Loop
		Return True
	End Function

	''' <summary>
	''' Repeats the prompt until the name passes checkClsMedName or is left blank. name comes back
	''' trimmed, and is left as it was when the prompt is cancelled.
	''' </summary>
	Friend Function getValidMedClsName(ByRef name As String, deflt As String, Optional med As clsMedium = Nothing) As Boolean
		' med Nothing means a medium is being named; otherwise a class inside med is being named,
		' and it is checked against med's existing classes.
		Dim cmLit As String = IIf(med Is Nothing, "medium", "class")
		Dim newName As String
		Do
			newName = InputBox("Enter a name for the New " & cmLit, appTitle, deflt)
			If newName.Trim = "" Then Return False        'allow user to cancel
		Loop Until checkClsMedName(newName, cmLit, med)
		name = newName
		Return True
	End Function

	''' <summary>
	''' Returns True when checkClsMedName rejects the name. The trimming done by checkClsMedName
	''' affects only this local copy, not the caller's string.
	''' </summary>
	Friend Function invalidClassName(name As String, Optional med As clsMedium = Nothing) As Boolean
		Dim cmLit As String = IIf(med Is Nothing, "class", "medium")
		Return Not checkClsMedName(name, cmLit, med)
	End Function

	''' <summary>
	''' Trims name in place. A blank name returns False without a message. The reserved names
	''' ("All", "[New]", a leading '#') and, when med is given, a class name already in med return
	''' False after a message. The "All" check ignores case under Option Compare Text, but
	''' StartsWith("#") does not.
	''' </summary>
	Private Function checkClsMedName(ByRef name As String, cmLit As String, med As clsMedium) As Boolean
		name = name.Trim
		If name = "" Then Return False        'allow user to cancel
		If name = "All" Or name = "[New]" Or name.StartsWith("#") Then
			MsgBox("Your " & cmLit & " name cannot be ""All"", ""[New]"" Or Start() with ""#""", vbOKOnly, appTitle)
		Else
			If med Is Nothing OrElse med.findClass(name) Is Nothing Then Return True
			MsgBox("Class " & name & " already exists in the " & med.Name & " medium", vbOKOnly, appTitle)
		End If
		Return False
	End Function

	Friend Function pcsEntryUrl() As String
		Return optPCSServer & "?" & optOrgID
    End Function

	''' <summary>
	''' Asks for a parent folder, starting at the old competition's parent, unless parentFolder is
	''' passed in. A folder that does not exist is created and used. An empty one, as judged by
	''' diIsEmpty, is used if the user agrees. Otherwise a subfolder named after the competition is
	''' used, with a new name asked for while that subfolder exists and is not empty. Returns False
	''' only on cancel; currComp must be set.
	''' </summary>
	Friend Function GetCompetitionFolder(Optional oldcomp As clsCompetition = Nothing, Optional parentFolder As String = "") As Boolean

		Dim oldPath As String = ""
		If oldcomp IsNot Nothing Then oldPath = Path.GetDirectoryName(oldcomp.directory)

		'new comp may be in new directory
        If parentFolder = "" Then parentFolder = getFolder(setCompOrEx("Choose a folder to contain your competition folder"), True, oldPath)
		If parentFolder = "" Then Return False

		' '&' is removed as well, in line with getCompName rejecting it.
		Dim compName As String = getLegalFileName(currComp.Name, "_").Replace("&", "")
		'remove possible illegal folder characters

        Dim cDirInfo As DirectoryInfo
        Dim dmyDirInfo As New DirectoryInfo(parentFolder)
        If Not dmyDirInfo.Exists Then
            dmyDirInfo.Create()
            cDirInfo = dmyDirInfo
        ElseIf diIsEmpty(dmyDirInfo) AndAlso MsgBox("This folder is empty - do you want to use it for the competition?", vbYesNo, appTitle) = vbYes Then
            cDirInfo = dmyDirInfo
        Else
            Dim useName As String = getLegalFileName(compName, "_")
            Do
                cDirInfo = New DirectoryInfo(Path.Combine(parentFolder, useName))
                If Not cDirInfo.Exists OrElse diIsEmpty(cDirInfo) Then Exit Do
                useName = InputBox(
                "This folder already contains a folder called " & useName & vbCr & "Enter a new name or click cancel", appTitle, "")
                If useName = "" Then Return False
            Loop
        End If
		If Not cDirInfo.Exists Then cDirInfo.Create()
		' The competition file is {folder}\{name}.pcss, and the name is passed through
		' getLegalFileName again with its extension.
		currComp.CompFilePath = Path.Combine(cDirInfo.FullName, getLegalFileName(compName & ".pcss", "_"))
		'must use a legal filename

		Dim iDirInfo As DirectoryInfo = New DirectoryInfo(Path.Combine(cDirInfo.FullName, "Images"))
		' DirectoryInfo.Create does nothing when Images already exists, so reusing a folder keeps
		' its images.
		iDirInfo.Create()
		currComp.ImageFolder = iDirInfo.FullName

		Return True

	End Function

	Private Function showFolderDialog() As String
		Return getFolder(setCompOrEx("Each competiton needs a separate folder." & vbCr &
										"Use the 'Make new folder' button Or choose a folder to contain your competition folder"), True, "")
	End Function

	''' <summary>
	''' A folder counts as empty when it has no files and either no subfolders or only an Images
	''' subfolder. A folder that GetCompetitionFolder prepared but never filled therefore still
	''' qualifies.
	''' </summary>
	Private Function diIsEmpty(di As DirectoryInfo) As Boolean
		If di.GetFiles.Length > 0 Then Return False
		If di.GetDirectories.Length = 0 Then Return True
		Dim iDi As New DirectoryInfo(Path.Combine(di.FullName, "Images"))
		Return iDi.Exists AndAlso di.GetDirectories.Length = 1
	End Function

	''' <summary>
	''' source is read as the list itself when it contains a carriage return, and otherwise as a
	''' file path. Line feeds are dropped and lines are split on CR, with empty lines skipped. A
	''' one-line string that is not an existing file, or empty content, gives the built-in default
	''' list.
	''' </summary>
	Friend Sub setHonoursList(source As String)
		honoursList.Clear()
		Dim hText As String = ""
        If source.Contains(vbCr) Then
            hText = source.Replace(vbLf, "")
        ElseIf FileIO.FileSystem.FileExists(source) Then
            'multi-line content is in a file, not in source string
            hText = FileIO.FileSystem.ReadAllText(source, System.Text.Encoding.Default).Replace(vbLf, "")
        End If

        If hText <> "" Then
            For Each hLine As String In hText.Split({vbCr}, StringSplitOptions.RemoveEmptyEntries)
                honoursList.Add(hLine)
            Next
        Else
            honoursList.Add("LRPS")
            honoursList.Add("ARPS")
            honoursList.Add("FRPS")
			honoursList.Add("HonFRPS")
			honoursList.Add("AFIAP")
			honoursList.Add("EFIAP")
			honoursList.Add("MFIAP")
			honoursList.Add("EFIAP/b")
			honoursList.Add("EFIAP/s")
			honoursList.Add("EFIAP/g")
			honoursList.Add("EFIAP/p")
			honoursList.Add("CPAGB")
            honoursList.Add("DPAGB")
            honoursList.Add("MPAGB")
            honoursList.Add("APAGB")
            honoursList.Add("HonPAGB")
            honoursList.Add("BPE1*")
            honoursList.Add("BPE2*")
            honoursList.Add("BPE3*")
            honoursList.Add("BPE4*")
            honoursList.Add("BPE5*")
            honoursList.Add("ABPE")
            honoursList.Add("FBPE")
            honoursList.Add("PPSA")
            honoursList.Add("EPSA")
            honoursList.Add("APSA")
            honoursList.Add("FPSA")
        End If
	End Sub

	Friend Function getImage(fPath As String) As Image
		' The file is copied into a MemoryStream and the image is built from that. The file closes
		' when Using ends, while the Image keeps the stream it needs for its lifetime. Unreadable
		' data shows a message and returns the placeholder. A missing or locked file throws from
		' FileStream before the Try, to the caller.
		Using fs = New System.IO.FileStream(fPath, FileMode.Open, FileAccess.Read)
			Try
				Dim ms As New MemoryStream()
				fs.CopyTo(ms)
				ms.Position = 0
				Return Image.FromStream(ms, True)
			Catch ex As Exception
				MsgBox("This image file cannot be read:  " & vbCr & fPath & ex.Message, vbOKOnly, appTitle)
				Return nullImage()
			End Try
		End Using
	End Function

    ''' <summary>
    ''' A 30×30 light-grey square with a red cross, used to mark an unreadable image; the caller
    ''' owns the returned Bitmap.
    ''' </summary>
    Friend Function nullImage() As Image
        Dim bm As New Bitmap(30, 30)
		Using g As Graphics = Graphics.FromImage(bm)
            g.FillRectangle(Brushes.LightGray, New Rectangle(0, 0, bm.Width, bm.Height))
            g.DrawLine(Pens.Red, New Point(0, 0), New Point(bm.Width, bm.Height))
            g.DrawLine(Pens.Red, New Point(bm.Width, 0), New Point(0, bm.Height))
        End Using
        Return bm
    End Function

	Friend Function isImageFileType(ext As String) As Boolean
		' Accepts either an extension or a path; anything not starting with '.' is cut down to its
		' extension. Example: "photo.JPG" becomes ".JPG", then ".jpg", which matches. Input with
		' no extension becomes "." and matches nothing.
		If Not ext.StartsWith(".") Then ext = Path.GetExtension(ext)
		Return Array.IndexOf({".bmp", ".jpg", ".jpeg", ".gif", ".tif", ".tiff", ".png"}, IIf(ext.StartsWith("."), "", ".") & ext.ToLower) > -1
	End Function

	''' <summary>
	''' The = comparison ignores case under Option Compare Text. After that, any .jp* pair or .tif*
	''' pair counts as the same type, so "a.JPG" and "b.jpeg" match. No return type is declared, so
	''' the Boolean comes back as Object.
	''' </summary>
	Friend Function isSameFileType(f1 As String, f2 As String)
		If Path.GetExtension(f1) = Path.GetExtension(f2) Then Return True
		If isJpeg(f1) And isJpeg(f2) Then Return True
		Return isTiff(f1) And isTiff(f2)
	End Function

    ''' <summary>
    ''' If the name is taken, tries stem_0, stem_1, and so on in the same folder until one is free.
    ''' Example: with pic.jpg and pic_0.jpg present the result is pic_1.jpg. The suffix is always
    ''' built from the original stem, so numbers don't pile up.
    ''' </summary>
    Friend Function getUniqueName(fPath As String) As String
        'if fPath already exists, add a suffix to make it unique
        Dim i As Integer = 0
        Dim tempPath As String = FileIO.FileSystem.GetName(fPath)
        Do While FileIO.FileSystem.FileExists(Path.Combine(My.Computer.FileSystem.GetParentPath(fPath), tempPath))
            tempPath = Path.GetFileNameWithoutExtension(fPath) & "_" & CStr(i) & Path.GetExtension(tempPath)
            i += 1
        Loop
        Return Path.Combine(My.Computer.FileSystem.GetParentPath(fPath), tempPath)
    End Function

    ''' <summary>
    ''' Thumbnails go in a Thumbnails subfolder of fld, or of the current competition's image folder
    ''' when fld is empty. Given fn, the file path inside that folder is returned instead of the
    ''' folder.
    ''' </summary>
    Friend Function getThumbPath(Optional fld As String = "", Optional fn As String = "") As String

        Dim tFld As String
        If fld = "" Then
            tFld = IO.Path.Combine(currComp.ImageFolder, "Thumbnails")
        Else
            tFld = IO.Path.Combine(fld, "Thumbnails")
        End If
        If fn = "" Then
            getThumbPath = tFld
        Else
            getThumbPath = Path.Combine(tFld, fn)
        End If
    End Function


    Public ReadOnly Property pathToThumbnail(er As clsEntry) As String
		Get
			' The thumbnail name is the image's stem plus .jpg, the same name makeThumbnail
			' writes.
			Return getThumbPath(fn:=Path.GetFileNameWithoutExtension(er.ImageFileName) & ".jpg")
		End Get
	End Property

    ''' <summary>
    ''' Creates a 100-pixel thumbnail, and its folder if needed, the first time one is asked for.
    ''' Returns "" when makeThumbnail fails, for a missing or unreadable image. An existing
    ''' thumbnail file is returned as it is.
    ''' </summary>
    Public ReadOnly Property getThumbnail(er As clsEntry) As String
        Get
            Dim thbPath As String = pathToThumbnail(er)
            If Not FileIO.FileSystem.FileExists(thbPath) Then
                Dim thbDir As New DirectoryInfo(getThumbPath())
                If Not thbDir.Exists Then thbDir.Create()
                If Not makeThumbnail(er.imageFilePath, thbDir.FullName, 100) Then Return ""
            End If
            Return thbPath
        End Get
    End Property

	''' <summary>
	''' txt gets the chosen path, or "" on cancel; the dialog opens in the user's Documents folder.
	''' </summary>
	Friend Function getShowLogo(ByRef txt As String) As Boolean
		Dim ofd As New OpenFileDialog() With {
			.CheckFileExists = True,
			.DereferenceLinks = True,
			.Filter = "Image files|*.jpg;*.jpeg;*.tif;*.tiff;*.bmp;*.gif;*.png",
			.Title = My.Application.Info.Title,
			.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
		}
		If ofd.ShowDialog = DialogResult.OK Then
			txt = ofd.FileName
			Return True
		Else
			txt = ""
			Return False
		End If
	End Function

	''' <summary>
	''' Copies the logo into the competition's image folder under its own file name. The same path
	''' returns True at once. An existing target asks Yes (overwrite), No (keep it, still True) or
	''' Cancel (False). A missing source only shows a message and returns True. With no current
	''' competition nothing happens and the result is True.
	''' </summary>
	Friend Function copyShowLogoToComp(fromPath As String) As Boolean
		If currComp IsNot Nothing Then
			Dim toPath As String = IO.Path.Combine(currComp.ImageFolder, Path.GetFileName(fromPath))
			If fromPath = toPath Then Return True
			Dim ow As MsgBoxResult = MsgBoxResult.Yes
			If toPath <> fromPath AndAlso FileIO.FileSystem.FileExists(toPath) Then
				ow = MsgBox("The file " & Path.GetFileName(fromPath) & setCompOrEx(" already exists in the competition folder - replace it?"), vbYesNoCancel)
				If ow = MsgBoxResult.Cancel Then Return False
			End If
			If ow = MsgBoxResult.Yes Then
                If FileIO.FileSystem.FileExists(fromPath) Then
                    ' False when fileInUse reports the target busy, and then no copy is made.
                    If fileInUse(toPath, True, False) Then Return False
                    FileIO.FileSystem.CopyFile(fromPath, toPath, True)
                Else
                    MsgBox("The logo file " & fromPath & " does Not exist", vbOKOnly, appTitle)
                End If
            End If
		End If
		Return True
	End Function

	''' <summary>
	''' Returns False without touching NetCredentials when the competition has no FTP user. The
	''' stored password is decrypted with the user ID passed as Decrypt's second argument.
	''' </summary>
	Friend Function setNetCredentials() As Boolean
		With currComp
			If .PCSEntryFTPUserID = "" Then Return False
			NetCredentials = New NetworkCredential(.PCSEntryFTPUserID, Decrypt(.PCSEntryFTPPassword, .PCSEntryFTPUserID))
		End With
		Return True
	End Function

	''' <summary>
	''' address holds '|'-separated lines, and the home country is dropped. When a country remains,
	''' the lines are packed to maxLines and the country goes on an extra line, unless the text
	''' already ends with it. With no country they are packed to maxLines-1. Example: maxLines 4
	''' gives four address lines plus the country abroad, or three lines at home.
	''' </summary>
	Friend Function makeFullAddress(address As String, country As String, maxLines As Integer, Optional delim As String = vbCrLf, Optional addCtry As Boolean = True) As String
		If address = "" Then Return ""
        If country = currComp.HomeCountry Then country = "" 'don't add homecountry to address

        Dim lines() As String = address.Split({"|"}, StringSplitOptions.RemoveEmptyEntries)
        Dim ml As Integer = IIf(country <> "", maxLines, maxLines - 1)
        Dim fullAdd As String = getAddressLines(lines, ml, delim)
        Return fullAdd & IIf(addCtry AndAlso country <> "" AndAlso Not fullAdd.EndsWith(country), delim & country, "")
    End Function

	''' <summary>
	''' CRLF-separated text is joined with '|' and packed to maxlines, then passed with ctry to
	''' formatAddress.
	''' </summary>
	Friend Function getPostalAddress(txt As String, maxlines As Integer, ctry As String) As String
		Dim fLines() As String = {vbCrLf}
		Dim lines() As String = txt.Split(fLines, StringSplitOptions.RemoveEmptyEntries)

		Return formatAddress(getAddressLines(lines, maxlines, "|"), ctry)
	End Function

    ''' <summary>
    ''' The first maxLines-1 gaps get delim and every later gap a space, so the result has at most
    ''' maxLines lines. Example: five lines with maxLines 3 give "L1|L2|L3 L4 L5". Blank lines are
    ''' skipped but still count toward the index.
    ''' </summary>
    Private Function getAddressLines(lines() As String, maxLines As Integer, delim As String) As String
        Dim fullAdd As String = ""
        For n As Integer = 0 To lines.Length - 1
            If lines(n).Trim = "" Then Continue For
            fullAdd &= lines(n).Trim
            If n < lines.Length - 1 Then fullAdd &= IIf(n < maxLines - 1, delim, " ")
        Next

        Return fullAdd
    End Function

    ''' <summary>
    ''' Non-numeric input gives "INV" and zero gives blank. Integer values print without decimals
    ''' and any other numeric type with two, for example a Single 2.5 gives "2.50".
    ''' </summary>
    Friend Function zeroSupp(amt As Object) As String
		If Not IsNumeric(amt) Then Return "INV"
		If amt = 0 Then Return ""
		If TypeOf amt Is Integer Then Return CStr(amt)
		Return Format(amt, "0.00")
	End Function

	''' <summary>
	''' Only the last space-separated word is used. '½' becomes ".5" and the '*', '+' and '-'
	''' markers are removed, so "Score 7½*" gives 7.5. A word still non-numeric after that gives -1.
	''' </summary>
	Friend Function getScore(scoreText As String) As Single
		Dim vals() As String = Split(scoreText.Trim, " ")
		Dim score As String = vals(vals.Length - 1).Replace("½", ".5").Replace("*", "").Replace("+", "").Replace("-", "").Trim
		If score = "" Or IsNumeric(score) Then Return parseSng(score)
		Return -1.0
	End Function

	''' <summary>
	''' Spellings such as "jpeg", "JPG" or "tiff" are reduced to jpg or tif, which then becomes the
	''' new extension. With a size limit in Mb the image is re-encoded to the projector resolution
	''' within that limit; otherwise it is only converted when its extension differs. The return
	''' value is the new size in Mb, or 0 when nothing was done or the file is missing.
	''' </summary>
	Friend Function convertImage(er As clsEntry, prefType As String, Optional newFileSize As Single = 0.0) As Single
        'newFilesize in Mb
		Dim result As Single = 0.0
		With er
			If FileIO.FileSystem.FileExists(.imageFilePath) Then
				If prefType.StartsWith("jp", StringComparison.OrdinalIgnoreCase) Then prefType = "jpg"
				If prefType.StartsWith("tif", StringComparison.OrdinalIgnoreCase) Then prefType = "tif"
				Dim newPath As String = Path.ChangeExtension(.imageFilePath, prefType)
                If newFileSize > 0.0 Then
                    result = resizeImageToLimit(.imageFilePath, newPath, New SizeF(currComp.ProjectorResolutionX, currComp.ProjectorResolutionY), newFileSize, 100)
                Else
                    If Path.GetExtension(.imageFilePath).ToLower <> "." & prefType Then      'convert image file type
                        result = convertImageFile(.imageFilePath, newPath, New SizeF(), 100)
                    End If
                End If

                'remove original file if replaced
                If newPath <> .imageFilePath AndAlso result > 0.0 Then FileIO.FileSystem.DeleteFile(.imageFilePath, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
			End If
		End With
		Return result
    End Function

	''' <summary>
	''' A file already within the limit is only copied to savePath, and its size is returned.
	''' Otherwise it is re-encoded into a temp file at quality 100, 90, and so on, stopping when
	''' under the limit or after the quality-20 pass. The last attempt is copied to savePath even if
	''' still too large. Only JPEG output uses quality, so for other types each pass gives the same
	''' size.
	''' </summary>
	Friend Function resizeImageToLimit(imageFile As String, savePath As String, newImageSize As SizeF, limit As Single, Optional quality As Integer = 100) As Single
		'limit is Mb
		Dim tstSize As Single = FileIO.FileSystem.GetFileInfo(imageFile).Length / 1024 / 1024
        If tstSize <= limit Then
            If imageFile <> savePath Then FileIO.FileSystem.CopyFile(imageFile, savePath, True)       'do this to ensure that the file ends up in the images folder where it is required
        Else
			Dim newPath As String = Path.Combine(Path.GetTempPath, Path.ChangeExtension(Path.GetRandomFileName, Path.GetExtension(savePath)))
			Do While quality > 10 And tstSize > limit
				If FileIO.FileSystem.FileExists(newPath) Then FileIO.FileSystem.DeleteFile(newPath, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
				tstSize = convertImageFile(imageFile, newPath, newImageSize, quality)
				quality -= 10
			Loop
			FileIO.FileSystem.CopyFile(newPath, savePath, True)
			FileIO.FileSystem.DeleteFile(newPath, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
		End If
		Return tstSize
	End Function

	''' <summary>
	''' Reads the file with validation and copies it into a new Bitmap so the stream can be closed.
	''' It then resizes to fit newBMSize (an empty size means convert only) and copies every
	''' property item, such as EXIF, across. If saveBitmap reports failure it rebuilds the output
	''' and saves once more. Returns the saved size in Mb, or 0 when the source cannot be read.
	''' </summary>
	Friend Function convertImageFile(imageFile As String, savePath As String, newBMSize As SizeF, Optional quality As Integer = 100) As Single
		Dim img As Image = Nothing
		Dim fs As System.IO.FileStream = Nothing
		Dim bmp As Bitmap
		Dim newBmp As Bitmap
		Try
            fs = New System.IO.FileStream(imageFile, FileMode.Open, FileAccess.Read)
            img = Image.FromStream(fs, True, True)
            bmp = New Bitmap(img)
        Catch ex As Exception
			Return 0.0
		Finally
			If fs IsNot Nothing Then fs.Close()
		End Try

		If FileIO.FileSystem.FileExists(savePath) Then FileIO.FileSystem.DeleteFile(savePath, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)

        If newBMSize.IsEmpty Then 'eg. if performing conversion only
            newBmp = bmp
        Else
            newBmp = resizeBmap(bmp, newBMSize)
        End If
		'copy exif data to bmp
        For Each p As PropertyItem In img.PropertyItems
			newBmp.SetPropertyItem(p)
		Next

		If Not saveBitmap(newBmp, savePath, quality) Then
			'save failed - try again
			If newBMSize.IsEmpty Then 'eg. if performing conversion only
                newBmp = bmp
            Else
                newBmp = resizeBmap(bmp, newBMSize)
            End If
            saveBitmap(newBmp, savePath, quality)
        End If

		bmp.Dispose()
        newBmp.Dispose()
		img.Dispose()


        Return FileIO.FileSystem.GetFileInfo(savePath).Length / 1024 / 1024

    End Function

	''' <summary>
	''' Any existing file is deleted first, and the format follows the extension: JPEG at the given
	''' quality, TIFF with LZW compression, and BMP, GIF or PNG in their own formats. Any other
	''' extension writes nothing but still returns True. Only the JPEG save is guarded; its
	''' exception gives False, which convertImageFile takes as a cue to retry.
	''' </summary>
	Friend Function saveBitmap(ByRef bmp As Bitmap, savePath As String, Optional quality As Integer = 100) As Boolean
		If FileIO.FileSystem.FileExists(savePath) Then FileIO.FileSystem.DeleteFile(savePath)
		Dim jParams As New EncoderParameters(1)
		If isJpeg(savePath) Then
			Dim qualEncoder As System.Drawing.Imaging.Encoder = System.Drawing.Imaging.Encoder.Quality
			jParams.Param(0) = New EncoderParameter(qualEncoder, CLng(quality))
			Try  'sometimes file is saved but exception is raised
				bmp.Save(savePath, getCodec(savePath), jParams)
			Catch ex As Exception
				jParams.Dispose()
				Return False
			End Try
		ElseIf isTiff(savePath) Then
			Dim encoder As System.Drawing.Imaging.Encoder = System.Drawing.Imaging.Encoder.Compression
			jParams.Param(0) = New EncoderParameter(encoder, CLng(EncoderValue.CompressionLZW))
			bmp.Save(savePath, getCodec(savePath), jParams)
		Else
			Select Case Path.GetExtension(savePath).ToLower
				Case ".bmp"
					bmp.Save(savePath, Imaging.ImageFormat.Bmp)
				Case ".gif"
					bmp.Save(savePath, Imaging.ImageFormat.Gif)
				Case ".png"
					bmp.Save(savePath, Imaging.ImageFormat.Png)
			End Select
        End If
		jParams.Dispose()
		Return True
	End Function

	''' <summary>
	''' Scales to fit inside targetSize with the aspect ratio kept (via setImageSize). It keeps the
	''' source resolution when that is set and draws with bicubic interpolation. The caller owns
	''' both bitmaps.
	''' </summary>
	Friend Function resizeBmap(oldBmap As Bitmap, targetSize As SizeF) As Bitmap

		Dim imsize As SizeF = setImageSize(oldBmap, targetSize)
		Dim newW As Integer = imsize.Width
		Dim newH As Integer = imsize.Height

		Dim newBMap As New Bitmap(newW, newH)
		If oldBmap.HorizontalResolution > 0 Then newBMap.SetResolution(oldBmap.HorizontalResolution, oldBmap.VerticalResolution)
		Dim g As Graphics = Graphics.FromImage(newBMap)
		g.InterpolationMode = InterpolationMode.HighQualityBicubic
		g.DrawImage(oldBmap, 0, 0, newW, newH)

		g.Dispose()

		Return newBMap
    End Function

    ''' <summary>
    ''' An image relatively wider than the target takes the full target width; otherwise it takes
    ''' the full height. Example: 3000×2000 (1.5) into 1920×1080 (1.78) uses height 1080 and width
    ''' CInt(1080×1.5) = 1620. Images smaller than the target are scaled up.
    ''' </summary>
    Friend Function setImageSize(bitmap As Bitmap, imgSize As SizeF) As SizeF

        If aspectRatio(bitmap) > imgSize.Width / imgSize.Height Then
            'use max width
            setImageSize.Width = imgSize.Width
            setImageSize.Height = CInt(setImageSize.Width / aspectRatio(bitmap))
        Else
            'use max height
            setImageSize.Height = imgSize.Height
            setImageSize.Width = CInt(setImageSize.Height * aspectRatio(bitmap))
        End If

    End Function

	''' <summary>
	''' Returns 0 when the file cannot be opened as a bitmap. The bitmap is disposed at the end,
	''' which releases the lock it holds on the file.
	''' </summary>
	Friend Function getAspectRatio(imagefile As String) As Single
		Dim bMap As Bitmap
		Try
			bMap = New Bitmap(imagefile)
		Catch ex As Exception
			Return 0F
		End Try
		Dim ar As Single = aspectRatio(bMap)
		bMap.Dispose()
		Return ar
    End Function

    ''' <summary>
    ''' Width divided by height as a Single, so a value above 1 means landscape.
    ''' </summary>
    Friend Function aspectRatio(bitmap As Bitmap) As Single
        Return bitmap.Width / bitmap.Height
    End Function

    Friend Function isJpeg(fName As String) As Boolean
		' Any extension starting ".jp" counts, so .jpg, .jpeg and .jpe all match.
		Return Path.GetExtension(fName).ToLower.StartsWith(".jp")
    End Function

    Friend Function isTiff(fName As String) As Boolean
		Return Path.GetExtension(fName).ToLower.StartsWith(".tif")
    End Function

    ''' <summary>
    ''' The extension is mapped to a MIME subtype: jp* to jpeg, tif* to tiff, anything else as
    ''' written (".png" gives image/png). The GDI+ encoder with that MIME type is returned, or
    ''' Nothing when there is none.
    ''' </summary>
    Friend Function getCodec(imageFile As String) As ImageCodecInfo
        'returns null if filename is null or has odd extension
        Dim fType As String = Path.GetExtension(imageFile).ToLower
        If isJpeg(imageFile) Then fType = "jpeg"
		If isTiff(imageFile) Then fType = "tiff"
		If fType.StartsWith(".") Then fType = fType.Substring(1)
        For Each codec As ImageCodecInfo In ImageCodecInfo.GetImageEncoders()
            If codec.MimeType = "image/" & fType Then Return codec
        Next
		'unknown filetype
		Return Nothing
    End Function

    Friend Function getJpegCodec() As ImageCodecInfo
        For Each codec As ImageCodecInfo In ImageCodecInfo.GetImageEncoders()
            If codec.MimeType = "image/jpeg" Then Return codec
        Next
		Return Nothing
    End Function

	''' <summary>
	''' Fits the image into a thumbSize square by its longer side, so 4000×3000 with size 100 gives
	''' 100×75, and a square image takes the else branch. The source orientation is applied to the
	''' new bitmap, which is saved as a quality-100 JPEG named stem.jpg in thumbFolder, replacing
	''' any older one. Returns False when the file is missing or cannot be loaded.
	''' </summary>
	Friend Function makeThumbnail(imageFile As String, thumbFolder As String, thumbSize As Integer) As Boolean

		'create any missing thumbnails
		If Not FileIO.FileSystem.FileExists(imageFile) Then Return False
		Dim OriginalImage As Bitmap = Nothing
		Try
			OriginalImage = CType(Image.FromFile(imageFile), Bitmap)
		Catch
			'Eg. unsupported file type
		End Try
		If OriginalImage Is Nothing Then Return False

		Dim thbPath As String = Path.Combine(thumbFolder, Path.GetFileNameWithoutExtension(imageFile) & ".jpg")
		If FileIO.FileSystem.FileExists(thbPath) Then FileIO.FileSystem.DeleteFile(thbPath, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)

		Dim tnWidth As Integer, tnHeight As Integer
		If aspectRatio(OriginalImage) > 1 Then
			'landscape
			tnWidth = thumbSize
			tnHeight = thumbSize / aspectRatio(OriginalImage)
		Else
			tnWidth = thumbSize * aspectRatio(OriginalImage)
			tnHeight = thumbSize
        End If

        Dim TempBitmap = New Bitmap(tnWidth, tnHeight)
		TempBitmap.SetResolution(72, 72)	'need to ensure 72 ppi for jpeg thumbnail

		setOrientation(TempBitmap, OriginalImage)

		Dim thumbGraphics As Graphics = Graphics.FromImage(TempBitmap)
		thumbGraphics.DrawImage(OriginalImage, 0, 0, tnWidth, tnHeight)
		thumbGraphics.Dispose()
		OriginalImage.Dispose()

		If Not FileIO.FileSystem.DirectoryExists(thumbFolder) Then FileIO.FileSystem.CreateDirectory(thumbFolder)
		Dim myEncoderParameters As EncoderParameters = New EncoderParameters(1)
		Dim jpgEncoder As System.Drawing.Imaging.Encoder = System.Drawing.Imaging.Encoder.Quality
		myEncoderParameters.Param(0) = New EncoderParameter(jpgEncoder, 100L)
		TempBitmap.Save(thbPath, getJpegCodec(), myEncoderParameters)
		TempBitmap.Dispose()
		myEncoderParameters.Dispose()
		Return True

	End Function

	''' <summary>
	''' Draws a placeholder the size of the image control, with a filled rectangle 20 px in (black
	''' when optBlackIfMissing, otherwise dark grey). The grey style adds a black frame 30 px in and
	''' the entry's details.
	''' </summary>
	Friend Sub showMissingImage(cmImage As cmImage.CMimage, er As clsEntry)
		With cmImage

			Dim placeholder As New Bitmap(.Width, .Height)
			Dim bDr As Integer = 20	'border
			Dim tBr As New SolidBrush(IIf(optBlackIfMissing, Color.Black, Color.DarkGray))
			Dim tG As Graphics = Graphics.FromImage(placeholder)
			tG.FillRectangle(tBr, bDr, bDr, .Width - bDr * 2 - 1, .Height - bDr * 2 - 1)
			If Not optBlackIfMissing Then
				bDr += 10
				tG.DrawRectangle(Pens.Black, bDr, bDr, .Width - bDr * 2 - 1, .Height - bDr * 2 - 1)
				'write text and vertically center
				Dim yPos As Integer = bDr
				' The first setText pass draws nothing and only advances yPos, so yPos - bDr is
				' the total text height. The start is then set to centre that block. Example: a
				' height of 600 and text 180 px tall start drawing at 210.
				setText(placeholder, er, .Width - bDr * 2 - 3, yPos, False)
				yPos = (.Height - (yPos - bDr)) / 2
				setText(placeholder, er, .Width - bDr * 2 - 3, yPos, True)
			End If
			tG.Dispose()
			tBr.Dispose()
			.showBmp(placeholder)
		End With

	End Sub

	''' <summary>
	''' Draws up to three lines in order: the entry text at 36 pt, the file name in brackets at 22
	''' pt, then "Entry n" at 28 pt. Empty text and file-name lines are skipped, and ypos advances
	''' in both the measuring and drawing passes.
	''' </summary>
	Private Sub setText(ByRef bmp As Bitmap, er As clsEntry, maxW As Integer, ByRef ypos As Integer, draw As Boolean)

		With er
			If .Text <> "" Then setLine(.Text, 36, bmp, maxW, ypos, draw)
			If .ImageFileName <> "" Then setLine("(" & .ImageFileName & ")", 22, bmp, maxW, ypos, draw)
			setLine("Entry " & CStr(.ID), 28, bmp, maxW, ypos, draw)
		End With

	End Sub

	''' <summary>
	''' Shrinks the font one point at a time until the text fits maxW or the size drops to 5. The
	''' text is centred on the bitmap's horizontal middle at ypos, and ypos then moves down by 1.4
	''' line heights.
	''' </summary>
	Private Sub setLine(text As String, fsize As Integer, ByRef bmp As Bitmap, maxW As Integer, ByRef ypos As Integer, draw As Boolean)
		Dim g As Graphics = Graphics.FromImage(bmp)
		Dim tfont As New Font(New FontFamily("Tahoma"), fsize, FontStyle.Bold, GraphicsUnit.Point)
		Do While g.MeasureString(text, tfont).Width > maxW And fsize >= 6
			fsize -= 1
			tfont.Dispose()
			tfont = New Font(New FontFamily("Tahoma"), fsize, FontStyle.Bold, GraphicsUnit.Point)
		Loop
		Dim format As New StringFormat()
		format.Alignment = StringAlignment.Center
		If draw Then g.DrawString(text, tfont, Brushes.Black, bmp.Width / 2, ypos, format)
		ypos += g.MeasureString(text, tfont).Height * 1.4
		tfont.Dispose()
		format.Dispose()
		g.Dispose()
	End Sub

	''' <summary>
	''' Fills the list from allCountries and selects the first item. When a competition and an
	''' entrant are current, the entrant's Language code picks the default country. "EN" gives
	''' England or United Kingdom depending on UKasRegions, and any other code falls back to the
	''' competition's home country.
	''' </summary>
	Friend Sub addCountries(cbo As ComboBox)
		With cbo.Items
			.Clear()
			For Each aCtry As clsCountry In allCountries(True)
				.Add(aCtry.name)
			Next
		End With
		cbo.SelectedIndex = 0
        If currComp Is Nothing OrElse currEntrant Is Nothing Then Exit Sub
		Select Case currEntrant.Language
			Case "EN"
				cbo.Text = IIf(currComp.UKasRegions, "England", "United Kingdom")
			Case "DE"
				cbo.Text = "Germany"
			Case "ES"
				cbo.Text = "Spain"
            Case "FR"
                cbo.Text = "France"
            Case Else
                cbo.Text = currComp.HomeCountry
		End Select
	End Sub

	Friend Function findPostCodeCountry(add As String) As String
		' Finds the first UK-style postcode, ignoring case. The last two letters exclude C, I, K,
		' M, O and V through .NET character-class subtraction. Returns "" when there is none.
		Dim pcRE As New Regex("[A-Z]{1,2}[0-9R][0-9A-Z]? [0-9][A-Z-[CIKMOV]]{2}", RegexOptions.IgnoreCase)
		'post code format is GU1 2AB
		'Check for post code - else we could default to the current country
		Dim m As Match = pcRE.Match(add)
		If m.Value <> "" Then Return PostCodeCountry(m.Value)
		Return ""
	End Function

	''' <summary>
	''' With the space removed, codes shorter than 5 characters give "". G followed by a digit is
	''' Scotland; otherwise the first two letters pick the nation, and England is the default.
	''' Example: "GU1 2AB" gives "GU", which is England. The Select Case table ignores case, but
	''' StartsWith("G") does not.
	''' </summary>
	Private Function PostCodeCountry(pc As String) As String

		'https://en.wikipedia.org/wiki/List_of_postal_codes_in_the_United_Kingdom
		pc = pc.Replace(" ", "")
		If pc.Length < 5 Then Return ""
		If pc.StartsWith("G") And IsNumeric(pc.Substring(1, 1)) Then Return "Scotland"
		Select Case pc.Substring(0, 2)
			Case "BT"
				Return "Northern Ireland"
			Case "AB", "DD", "DG", "EH", "FK", "HS", "IV", "KA", "KW", "KY", "ML", "PA", "PH", "ZE"
				Return "Scotland"
			Case "CF", "LD", "LL", "NP", "SA", "SY"
				Return "Wales"
			Case "IM"
				Return "Isle of Man"
			Case "GY", "JE"
				Return "Channel Islands"
			Case Else
				Return "England"
		End Select

	End Function

	''' <summary>
	''' Makes sure the medium has one portfolio class, placed first. An existing one is taken out
	''' and reused; otherwise a new one copies the settings of the first remaining class. A medium
	''' with no other classes gives a warning, gets its portfolio class back and returns Nothing.
	''' </summary>
	Friend Function createPortfolioClass(pfMed As clsMedium) As clsClass

		'remove any existing portfolio class and store it - we may need to replace it
		Dim pfClass As clsClass = Nothing
		For Each ec As clsClass In pfMed.ClassList
			If ec.isPortfolio Then
				pfClass = ec
				' The loop exits right after the Remove, so enumeration doesn't continue over the
				' changed list.
				pfMed.ClassList.Remove(ec)
				Exit For
			End If
		Next

        If pfMed.ClassList.Count = 0 Then
            MsgBox("You have no classes in " & pfMed.Name, vbCritical, appTitle)
			'warn about no classes
			If pfClass IsNot Nothing Then pfMed.ClassList.Add(pfClass)
			Return Nothing
        End If

		'create a portfolio class, put it in first position and set all medium/class arrays to valid values
        If pfClass Is Nothing Then
            'create a dummy and strip out everything except the class details
            pfClass = New clsClass(pfMed)
			pfClass.updateFrom(pfMed.ClassList(0), True)
            pfClass.isPortfolio = True
            pfClass.Name = "Portfolio"
            pfClass.Description = "This class represents all the images in an entrant's portfolio, judged as a set"
        End If
		pfMed.ClassList.Insert(0, pfClass)

		' Each entrant with entries in this medium gets a portfolio class at index 0 of their own
		' medium, with its entries rebuilt from scratch.
		For Each ent As clsEntrant In currEntrantList	'don't depend on currPackage being populated
			For Each ppMed As clsMedium In ent.MediumList
				If ppMed.Name = pfMed.Name AndAlso ppMed.hasEntry Then
					'create the pf class and set it to the standard pf class
					ppMed.IsPortfolio = True   'only applies if has pf entries
					'ensure that the class arrays are consistent
					Dim pfCls As clsClass = Nothing		 'this will only be set if there are portfolio entries for the entry
					Dim entCount As Integer = 0			 'number of images in the Pf (excluding the created pf image)

                    For Each ppCls As clsClass In ppMed.ClassList
                        If ppCls.isPortfolio Then
                            pfCls = ppCls
                        Else
                            entCount += 1
                        End If
                    Next

					If pfCls Is Nothing Then
						pfCls = New clsClass(ppMed)
						pfCls.isPortfolio = True
						pfCls.Name = "Portfolio"
						ppMed.ClassList.Insert(0, pfCls)
					End If
					pfCls.EntryList.Clear()		'remains aligned with pmed.pftitle

                    ' ClassList(1) is taken as the first ordinary class, and one portfolio entry
                    ' is created for each of its entries. Each takes the next competition entry ID
                    ' and that entry's round.
                    For n As Integer = 0 To ppMed.ClassList(1).EntryList.Count - 1
                        Dim pfEr As New clsEntry(pfCls)
						With pfEr
							.ID = ppMed.ClassList(1).EntryList(n).compClass.nextEntryID(False)
							.EntrantID = ent.ID
							.Round = ppMed.ClassList(1).EntryList(n).Round

                            ' PFTitle is indexed from 1, so entry n uses PFTitle(n+1), and "."
                            ' marks a missing title. Example: with entCount 3 and no titles the
                            ' text is "The set of 3 images".
                            If n < ppMed.PFTitle.Count AndAlso ppMed.PFTitle(n + 1) <> "." Then
                                .Text = ppMed.PFTitle(n + 1)
							Else
								.Text = "The set of " & entCount & " images"
							End If
							.parent = pfCls
						End With
						pfCls.EntryList.Add(pfEr)
					Next
				End If
			Next
		Next

		pfClass.invalidateCompEntriesCache()

		Return pfClass

	End Function


	''' <summary>
	''' If the configured folder is missing, the prompt repeats until the user picks one, and it is
	''' saved to machine options at once. With a current competition the result is its BUname
	''' subfolder, or subDir inside that, created only when create is True. Otherwise the root
	''' folder is returned.
	''' </summary>
	Friend Function downloadBackupDirectory(Optional subDir As String = "", Optional create As Boolean = False) As DirectoryInfo
        If Not FileIO.FileSystem.DirectoryExists(optDownloadBackupFolder) Then
            Dim msg As String = "Select a folder for downloaded entries and backups." & vbCr &
                                "If possible, this should be on a different drive to the competiton folder."
            Do
                optDownloadBackupFolder = getFolder(msg, True, "")
				msg = "A download/backup folder is required"
			Loop Until optDownloadBackupFolder <> "" 'no longer cancelable
			exportMachineSpecific_Options(appFamilyFolder("Machine-Specific_options.xml"))
		End If
		downloadBackupDirectory = New DirectoryInfo(optDownloadBackupFolder)

        If optRemoveDB > 0 Then
            For Each cDir As DirectoryInfo In downloadBackupDirectory.GetDirectories
                ' The purge runs on every call. For example, optRemoveDB 3 deletes, with their
                ' contents, subfolders last written more than three months ago.
                If cDir.LastWriteTime < Now().AddMonths(-optRemoveDB) Then
                    cDir.Delete(True)
                End If
            Next
        End If
		If currComp IsNot Nothing Then
			downloadBackupDirectory = New DirectoryInfo(IO.Path.Combine(optDownloadBackupFolder, getLegalFileName(currComp.BUname)))
			If create AndAlso Not downloadBackupDirectory.Exists Then downloadBackupDirectory.Create()
			If subDir <> "" Then
				Dim backupSubDir As New DirectoryInfo(Path.Combine(downloadBackupDirectory.FullName, subDir))
				If create AndAlso Not backupSubDir.Exists Then backupSubDir.Create()
				Return backupSubDir
			End If
		End If
	End Function

	'recovery log file
	Friend currRecoveryLog As FileInfo = Nothing
	''' <summary>
	''' Set True whenever a line is written to the recovery log.
	''' </summary>
	Friend currRecoveryScored As Boolean = False
	Friend suspendLog As Boolean = False
	''' <summary>
	''' The header last written to the log; cleared when a log is set, so each log starts with one.
	''' </summary>
	Friend lastMedClass As String = ""

	''' <summary>
	''' Each change is appended as timestamp|entryID|type|value|pass, with a sortable timestamp. A
	''' "medium|class" header line comes first whenever the class differs from the last one written,
	''' so runs of changes in one class share one header. Nothing is written unless optRecovery is
	''' on, logging is not suspended and a log file is set.
	''' </summary>
	Friend Sub writeRecoveryLog(er As clsEntry, logType As Char, value As String, Optional passNo As Integer = 0)
		'can be suspended programatically  to prevent changes to SCs which don't apply to the current round (reverse scores, judge change)
		If optRecovery And Not suspendLog And currRecoveryLog IsNot Nothing Then
			' Nothing is logged while an entry or score pass is being made (its defaults are set
			' before it has a parent, so it names no class yet).
			If er Is Nothing OrElse er.parent Is Nothing Then Exit Sub
			With er
				Dim medClass As String = .entryClass.medium.Name & "|" & .entryClass.Name
                If lastMedClass <> medClass Then
                    writeAllText(currRecoveryLog.FullName, medClass & vbCrLf, True)
                    lastMedClass = medClass
                End If
                writeAllText(currRecoveryLog.FullName, Format(Now(), "s") & "|" & CStr(.ID) & "|" & logType & "|" & value & "|" & CStr(passNo) & vbCrLf, True)
				currRecoveryScored = True
			End With
		End If
	End Sub

	''' <summary>
	''' Rewrites each label's text in place with setGroupType.
	''' </summary>
	Friend Sub setGroupType(ParamArray lbl() As Label)
		For Each Lb As Label In lbl
			Lb.Text = setGroupType(Lb.Text)
		Next
	End Sub

	''' <summary>
	''' For competitions that are not groups, each "group", in any case, becomes "school" or "club".
	''' The lower or upper case of the first match's first letter is used for every replacement, so
	''' "Group and group" becomes "Club and Club" for a club. currComp must be set.
	''' </summary>
	Friend Function setGroupType(txt As String) As String

		With currComp
			If Not .IsGroup Then
				'convert 'group' to 'club' or 'school'
				Dim pos As Integer = txt.IndexOf("group", StringComparison.CurrentCultureIgnoreCase)
				If pos = -1 Then Return txt
				Dim lc As Boolean = Char.IsLower(txt.Chars(pos))
				Dim typ As String = ""
				If .IsSchool Then
					typ = (IIf(lc, "s", "S") & "chool")
				Else
					typ = (IIf(lc, "c", "C") & "lub")
				End If
				Do Until pos = -1
					txt = txt.Remove(pos, 5)
					txt = txt.Insert(pos, typ)
					pos = pos + typ.Length
					pos = txt.IndexOf("group", StringComparison.CurrentCultureIgnoreCase)
				Loop
			End If
		End With
		Return txt

	End Function

	''' <summary>
	''' Runs the settings move for the exhibition app first, then for the competition app.
	''' </summary>
	Friend Sub V5Conversion()
		v5MoveSettings("PhotEx")
		v5MoveSettings("PhotoComp")
	End Sub

	''' <summary>
	''' Acts only when pcsPath\{app} exists. The folder is renamed to {app}_Settings, a fresh {app}
	''' folder is created, and the renamed folder is moved inside it, ending as
	''' pcsPath\{app}\{app}_Settings.
	''' </summary>
	Private Sub v5MoveSettings(app As String)

		If FileIO.FileSystem.DirectoryExists(Path.Combine(pcsPath, app)) Then
			FileIO.FileSystem.RenameDirectory(Path.Combine(pcsPath, app), app & "_Settings")
			FileIO.FileSystem.CreateDirectory(Path.Combine(pcsPath, app))
			FileIO.FileSystem.MoveDirectory(Path.Combine(pcsPath, app & "_Settings"), Path.Combine(Path.Combine(pcsPath, app), app & "_Settings"))
		End If

	End Sub

	''' <summary>
	''' Acts only when the competition names an organisation other than Common. If this app's
	''' _Settings folder does not exist yet, the folder named by Settings is relocated there and
	''' Settings becomes the FTP user ID. If it does exist, the competition falls back to Common.
	''' </summary>
	Private Sub updateComp()
		'version 4 only
		If currComp.Settings <> "" AndAlso currComp.Settings <> "Common" Then
			Dim compOrEx As String = IIf(currComp.IsExhibition, "PhotEx", "PhotoComp")
            Dim compOrgSettings As String = Path.Combine(Path.Combine(pcsPath, IIf(currComp.IsExhibition, "PhotEx", "PhotoComp")), compOrEx & "_Settings")
            If Not FileIO.FileSystem.DirectoryExists(compOrgSettings) Then
                FileIO.FileSystem.RenameDirectory(currComp.Settings, currComp.orgID & "_Settings")
                FileIO.FileSystem.MoveDirectory(currComp.Settings, compOrgSettings)
				'now this is v5.2 the org specific settings should be stored in the _settings folder rather than the process-specific folder
				currComp.Settings = currComp.PCSEntryFTPUserID
            Else
                currComp.Settings = "Common"
			'if the renamed/moved version already exists then we can probably just forget about the old one
			'this is also a convenient way to make a competition work again after the version 4 organisation folder has been moved to this installation
			End If
		End If
    End Sub

    ''' <summary>
    ''' Gives the current entrant's Language as a culture code, or "en-gb" when there is no entrant
    ''' or no language.
    ''' </summary>
    Public Class userdata
		Public Shared ReadOnly Property cultureCode() As String
			Get
				If currEntrant Is Nothing OrElse currEntrant.Language = "" Then Return "en-gb" Else Return currEntrant.Language
			End Get
		End Property

		''' <summary>
		''' The first two characters of cultureCode, for example "en-gb" gives "en".
		''' </summary>
		Public Shared ReadOnly Property languageCode() As String
			Get
				Return cultureCode.Substring(0, 2)
			End Get
		End Property
	End Class

End Module
