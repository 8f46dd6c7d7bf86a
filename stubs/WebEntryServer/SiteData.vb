' Part of the stand-in for the web entry site's SOAP services: the site's data and the operations
' that the suite calls, worked out from their callers. Everything is read from and written to the
' data folder, which the local FTP server serves, laid out as:
'   <orgID>/                       the FTP home of the competition's PCSEntryFTPUserID
'     <compDir>/                   comp.webCompetitionFolder (PCSEntryDirectory)
'       *.pcss                     the specification that uploadPCSStoWeb sends by FTP
'       Entrants.xml               the entrant data sent by FTP for the web review
'       Images/                    image files: the review's (sent by FTP) and the web entrants'
'       Entries/                   web entrants not yet downloaded, one suite entrant file each
'       Entries/Downloaded/        entrants whose download was confirmed
'       Entries/Deleted/           entrants withdrawn on the web (deletedEntrantsList)
'       Site/                      the site's loaded copies: Competition.pcss, Entrants.xml,
'                                  TestMode.txt, LastDownload.txt
'     Themes/<theme>.css           addUpdateTheme
'   Members/                       the member service's members, suite entrant files
Imports System.Globalization
Imports System.IO
Imports System.Xml.Linq

Friend Class SiteData

    Friend ReadOnly Root As String

    Friend Sub New(root As String)
        Me.Root = root
        Directory.CreateDirectory(root)
    End Sub

    ''' <summary>
    ''' Runs one operation. For operations that answer text, a failure is the text itself, which the
    ''' callers show ("ERR|..." for checkCompName); others raise a SOAP fault.
    ''' </summary>
    Friend Function Invoke(service As String, op As String, p As Dictionary(Of String, String)) As Object
        Dim arg = Function(name As String) If(p.ContainsKey(name), p(name), "")
        Try
            Select Case service.ToLowerInvariant() & "." & op
                Case "wsentrant.download" : Return download(comp(arg("orgID"), arg("compDir")))
                Case "wsentrant.downloadImage" : Return downloadImage(comp(arg("orgID"), arg("compDir")), arg("imageFileName"))
                Case "wsentrant.confirmDownload" : Return confirmDownload(comp(arg("orgID"), arg("compDir")), toBool(arg("deleteImages")))
                Case "wsentrant.deletedEntrantsList" : Return deletedEntrantsList(comp(arg("orgID"), arg("compDir")))
                Case "wsentrant.checkCompName" : Return checkCompName(org(arg("orgID")), arg("name"))
                Case "wsentrant.deleteComp" : Return deleteComp(comp(arg("orgID"), arg("compDir")))
                Case "wsentrant.refreshCompetition" : Return refreshCompetition(comp(arg("orgID"), arg("compDir")))
                Case "wsentrant.reloadEntrants" : Return reloadEntrants(comp(arg("orgID"), arg("compDir")))
                Case "wsentrant.clearEntrants" : Return clearEntrants(comp(arg("orgID"), arg("compDir")))
                Case "wsentrant.setTestMode" : Return setTestMode(comp(arg("orgID"), arg("compDir")), toBool(arg("tf")))
                Case "wsentrant.getEntrants" : Return getEntrants(comp(arg("orgID"), arg("compDir")))
                Case "wsentrant.removeImageFiles" : Return removeImageFiles(comp(arg("orgID"), arg("compDir")))
                Case "wsentrant.resetReview" : Return resetReview(comp(arg("orgID"), arg("compDir")))
                Case "wsentrant.addUpdateTheme" : Return addUpdateTheme(org(arg("orgID")), arg("themeName"), arg("themeData"))
                Case "wsmember.getMembersAsEntrants" : Return entrantsXml(members())
                Case "wsmember.memberDataByEmail" : Return member(Function(m) String.Equals(field(m, "Email"), arg("email"), StringComparison.OrdinalIgnoreCase))
                Case "wsmember.memberDataByEmailID" : Return member(Function(m) emailID(m) = arg("emailID"))
                Case "wsmember.byEmailID" : Return members().Any(Function(m) emailID(m) = arg("emailID"))
            End Select
        Catch ex As SiteError When op <> "downloadImage" AndAlso op <> "byEmailID"
            Return If(op = "checkCompName", "ERR|", "") & ex.Message
        End Try
        Throw New ArgumentException("Unknown operation " & service & "." & op)
    End Function

    Private Shared Function toBool(value As String) As Boolean
        Return Xml.XmlConvert.ToBoolean(value.Trim())
    End Function

    ' ---------------- folders ----------------

    Private Shared Function plainName(name As String, what As String) As String
        If name = "" OrElse name = "." OrElse name = ".." OrElse name <> Path.GetFileName(name) Then Throw New SiteError("Invalid " & what & " """ & name & """")
        Return name
    End Function

    Private Function org(orgID As String) As String
        Dim folder As String = Path.Combine(Root, plainName(orgID, "organisation"))
        If Not Directory.Exists(folder) Then Throw New SiteError("Unknown organisation " & orgID)
        Return folder
    End Function

    Private Function comp(orgID As String, compDir As String) As String
        Dim folder As String = Path.Combine(org(orgID), plainName(compDir, "competition folder"))
        If Not Directory.Exists(folder) Then Throw New SiteError("Competition " & compDir & " not found on the web")
        Return folder
    End Function

    Private Shared Function inside(folder As String, ParamArray names() As String) As String
        Return Path.Combine({folder}.Concat(names).ToArray())
    End Function

    ' ---------------- the suite's entrant XML ----------------

    ''' <summary>
    ''' The elements of a suite data file: an XML declaration followed by one or more elements, as
    ''' Entrants.xml and Entrant.pcse are written.
    ''' </summary>
    Private Shared Function readElements(file As String) As List(Of XElement)
        Dim text As String = IO.File.ReadAllText(file).Trim()
        If text.StartsWith("<?") Then text = text.Substring(text.IndexOf("?>") + 2)
        Try
            Return XElement.Parse("<root>" & text & "</root>").Elements.ToList()
        Catch ex As Xml.XmlException
            Throw New SiteError(Path.GetFileName(file) & " is not valid XML: " & ex.Message)
        End Try
    End Function

    Private Shared Function entrantFiles(folder As String) As List(Of String)
        If Not Directory.Exists(folder) Then Return New List(Of String)
        Return Directory.GetFiles(folder).Where(Function(f) {".xml", ".pcse"}.Contains(Path.GetExtension(f).ToLowerInvariant())).OrderBy(Function(f) f, StringComparer.Ordinal).ToList()
    End Function

    Private Shared Function entrantsIn(files As IEnumerable(Of String)) As List(Of XElement)
        Return files.SelectMany(Function(f) readElements(f)).Where(Function(e) e.Name.LocalName = "Entrant").ToList()
    End Function

    ''' <summary>The entrants as the suite writes Entrants.xml: a declaration, then each Entrant.</summary>
    Private Shared Function entrantsXml(entrants As IEnumerable(Of XElement)) As String
        Return "<?xml version=""1.0"" encoding=""UTF-8""?>" & vbCrLf & String.Join(vbCrLf, entrants.Select(Function(e) e.ToString()))
    End Function

    Private Shared Function field(e As XElement, name As String) As String
        Dim f As XElement = e.Element(name)
        Return If(f Is Nothing, "", f.Value)
    End Function

    ''' <summary>The suite's unique form of an entrant's e-mail address: dots become '[' and a suffix follows ']'.</summary>
    Private Shared Function emailID(entrant As XElement) As String
        Dim email As String = field(entrant, "Email").Replace(".", "[")
        Dim suffix As String = field(entrant, "Suffix")
        If email.Contains("]") OrElse suffix = "" Then Return email
        Return email & "]" & suffix
    End Function

    Private Shared Function imageNames(entrant As XElement) As IEnumerable(Of String)
        Return entrant.Descendants("Entry").Select(Function(e) field(e, "ImageFileName")).Where(Function(n) n <> "")
    End Function

    Private Shared Sub writeEntrants(file As String, entrants As IEnumerable(Of XElement))
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        IO.File.WriteAllText(file, entrantsXml(entrants))
    End Sub

    ' ---------------- download of web entries (modDownload) ----------------

    ''' <summary>
    ''' The web entrants not yet downloaded. An entry whose image waits in Images is marked NewImage,
    ''' so that the program fetches it. The files sent are noted for confirmDownload.
    ''' </summary>
    Private Function download(folder As String) As String
        Dim files As List(Of String) = entrantFiles(inside(folder, "Entries"))
        Dim entrants As List(Of XElement) = entrantsIn(files)
        For Each entry In entrants.SelectMany(Function(e) e.Descendants("Entry"))
            Dim image As String = field(entry, "ImageFileName")
            If image <> "" AndAlso entry.Element("NewImage") Is Nothing AndAlso IO.File.Exists(inside(folder, "Images", Path.GetFileName(image))) Then
                entry.Add(New XElement("NewImage", "True"))
            End If
        Next
        Directory.CreateDirectory(inside(folder, "Site"))
        IO.File.WriteAllLines(inside(folder, "Site", "LastDownload.txt"), files.Select(Function(f) Path.GetFileName(f)))
        Return entrantsXml(entrants)
    End Function

    Private Function downloadImage(folder As String, imageFileName As String) As Byte()
        Dim file As String = inside(folder, "Images", plainName(imageFileName, "image file name"))
        ' A missing image answers Nothing, which the program lists as not downloaded.
        If Not IO.File.Exists(file) Then Return Nothing
        Return IO.File.ReadAllBytes(file)
    End Function

    ''' <summary>
    ''' Marks the entrants of the last download as downloaded, and with deleteImages removes their
    ''' images from the web.
    ''' </summary>
    Private Function confirmDownload(folder As String, deleteImages As Boolean) As String
        Dim list As String = inside(folder, "Site", "LastDownload.txt")
        If Not IO.File.Exists(list) Then Return ""
        Dim done As String = inside(folder, "Entries", "Downloaded")
        Directory.CreateDirectory(done)
        For Each name In IO.File.ReadAllLines(list).Where(Function(n) n <> "")
            Dim file As String = inside(folder, "Entries", name)
            If IO.File.Exists(file) Then
                If deleteImages Then
                    For Each image In entrantsIn({file}).SelectMany(AddressOf imageNames)
                        IO.File.Delete(inside(folder, "Images", Path.GetFileName(image)))
                    Next
                End If
                IO.File.Delete(inside(done, name))
                IO.File.Move(file, inside(done, name))
            End If
        Next
        IO.File.Delete(list)
        Return ""
    End Function

    ''' <summary>The emailIDs of the entrants withdrawn on the web, separated by '|'.</summary>
    Private Function deletedEntrantsList(folder As String) As String
        Return String.Join("|", entrantsIn(entrantFiles(inside(folder, "Entries", "Deleted"))).Select(AddressOf emailID))
    End Function

    ' ---------------- competitions (uploadPCSStoWeb, frmChkDupComp, Options) ----------------

    ''' <summary>
    ''' Empty when the organisation has no competition of this name loaded; else its judging date,
    ''' number of web entries and folder, separated by '|'.
    ''' </summary>
    Private Function checkCompName(orgFolder As String, name As String) As String
        For Each folder In Directory.GetDirectories(orgFolder).OrderBy(Function(f) f, StringComparer.Ordinal)
            Dim spec As String = inside(folder, "Site", "Competition.pcss")
            If IO.File.Exists(spec) Then
                Dim competition As XElement = readElements(spec).First()
                If String.Equals(CStr(competition.Attribute("Name")), name, StringComparison.OrdinalIgnoreCase) Then
                    Dim judged As String = field(competition, "CompDate")
                    If judged <> "" Then judged = Date.ParseExact(judged, "d-MM-yyyy HH:mm:ss", CultureInfo.InvariantCulture).ToString("d-MMM-yyyy", CultureInfo.InvariantCulture)
                    Dim entries As Integer = entrantsIn(entrantFiles(inside(folder, "Entries")).Concat(entrantFiles(inside(folder, "Entries", "Downloaded")))) _
                                             .Sum(Function(e) e.Descendants("Entry").Count())
                    Return If(judged = "", "not set", judged) & "|" & entries & "|" & Path.GetFileName(folder)
                End If
            End If
        Next
        Return ""
    End Function

    Private Function deleteComp(folder As String) As String
        Directory.Delete(folder, True)
        Return ""
    End Function

    ''' <summary>Loads the specification last sent by FTP into the site.</summary>
    Private Function refreshCompetition(folder As String) As String
        Dim spec As String = Directory.GetFiles(folder, "*.pcss").OrderByDescending(Function(f) IO.File.GetLastWriteTimeUtc(f)).FirstOrDefault()
        If spec Is Nothing Then Return "No competition specification (.pcss) in " & Path.GetFileName(folder)
        Dim elements As List(Of XElement) = readElements(spec)
        If elements.Count <> 1 OrElse elements(0).Name.LocalName <> "Competition" Then Return Path.GetFileName(spec) & " is not a competition specification"
        Directory.CreateDirectory(inside(folder, "Site"))
        IO.File.Copy(spec, inside(folder, "Site", "Competition.pcss"), True)
        Return ""
    End Function

    ''' <summary>Loads the entrant data sent by FTP (Entrants.xml) into the site, when there is one.</summary>
    Private Function reloadEntrants(folder As String) As String
        Dim file As String = inside(folder, "Entrants.xml")
        If IO.File.Exists(file) Then writeEntrants(inside(folder, "Site", "Entrants.xml"), entrantsIn({file}))
        Return ""
    End Function

    ''' <summary>Deletes the web entries, the site's entrant data and the images.</summary>
    Private Function clearEntrants(folder As String) As String
        For Each d In {inside(folder, "Entries"), inside(folder, "Images")}
            If Directory.Exists(d) Then Directory.Delete(d, True)
        Next
        IO.File.Delete(inside(folder, "Site", "Entrants.xml"))
        IO.File.Delete(inside(folder, "Site", "LastDownload.txt"))
        Return ""
    End Function

    Private Function setTestMode(folder As String, tf As Boolean) As String
        Directory.CreateDirectory(inside(folder, "Site"))
        IO.File.WriteAllText(inside(folder, "Site", "TestMode.txt"), tf.ToString())
        Return ""
    End Function

    Private Function addUpdateTheme(orgFolder As String, themeName As String, themeData As String) As String
        Directory.CreateDirectory(inside(orgFolder, "Themes"))
        IO.File.WriteAllText(inside(orgFolder, "Themes", plainName(themeName, "theme name") & ".css"), themeData)
        Return ""
    End Function

    ' ---------------- web review (modReviewSupport, frmResetReload) ----------------

    Private Function getEntrants(folder As String) As String
        Dim file As String = inside(folder, "Site", "Entrants.xml")
        If Not IO.File.Exists(file) Then Return "No entrant data has been uploaded for " & Path.GetFileName(folder)
        Return entrantsXml(entrantsIn({file}))
    End Function

    Private Function removeImageFiles(folder As String) As String
        Dim images As String = inside(folder, "Images")
        If Directory.Exists(images) Then
            For Each f In Directory.GetFiles(images)
                IO.File.Delete(f)
            Next
        End If
        Return ""
    End Function

    ''' <summary>Drops the reviewers' ratings and comments from the site's entrant data.</summary>
    Private Function resetReview(folder As String) As String
        Dim file As String = inside(folder, "Site", "Entrants.xml")
        If Not IO.File.Exists(file) Then Return ""
        Dim entrants As List(Of XElement) = entrantsIn({file})
        entrants.SelectMany(Function(e) e.Descendants("Review")).ToList().ForEach(Sub(r) r.Remove())
        writeEntrants(file, entrants)
        Return ""
    End Function

    ' ---------------- member service ----------------

    Private Function members() As List(Of XElement)
        Return entrantsIn(entrantFiles(inside(Root, "Members")))
    End Function

    ''' <summary>The first member that fits, as entrant XML; empty when none does.</summary>
    Private Function member(fits As Func(Of XElement, Boolean)) As String
        Dim found As XElement = members().FirstOrDefault(fits)
        Return If(found Is Nothing, "", entrantsXml({found}))
    End Function

End Class

''' <summary>A failure that the site reports to the caller as text.</summary>
Friend Class SiteError
    Inherits Exception
    Friend Sub New(message As String)
        MyBase.New(message)
    End Sub
End Class
