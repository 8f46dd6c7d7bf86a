Option Compare Text
Imports System.IO

''' <summary>
''' The status page of a competition's entries, made on download (PhotoCompEntries) and tested or
''' reset from the competition's data (BelneNia), which compiles this file too.
''' </summary>
Module modStatusPage

    ''' <summary>
    ''' Writes the status page (Status.html in the competition folder): each entrant with the number
    ''' of entries in each class, whether all images have arrived and whether the fee is paid. test
    ''' writes a page that only says when it was made; reset writes the table with no entrants.
    ''' </summary>
    Friend Function makeStatusPage(test As Boolean, reset As Boolean) As String
        Dim html As New Text.StringBuilder
        html.AppendLine("<!DOCTYPE html><html><head><meta charset=""utf-8""><title>" & htmlText(currComp.DisplayName) & "</title></head><body>")
        html.AppendLine("<h1>" & htmlText(currComp.DisplayName) & "</h1>")
        If test Then
            html.AppendLine("<p>Test web page created " & Format(Now, "d-MMM-yyyy HH:mm") & "</p>")
        Else
            html.AppendLine("<p>Entries received as at " & Format(Now, "d-MMM-yyyy HH:mm") & "</p>")
            html.Append("<table border=""1""><tr><th>Entrant</th>")
            Dim classes As New List(Of clsClass)
            For Each med As clsMedium In currComp.MediumList
                For Each cls As clsClass In med.ClassList
                    classes.Add(cls)
                    html.Append("<th>" & htmlText(cls.className) & "</th>")
                Next
            Next
            html.AppendLine("<th>Images</th><th>Paid</th></tr>")
            If Not reset Then
                clsEntrant.setSortKey(cskName)
                currEntrantList.Sort()
                For Each ent As clsEntrant In currEntrantList
                    Dim allImages As Boolean = True
                    html.Append("<tr><td>" & htmlText(ent.ShortName) & "</td>")
                    For Each cls In classes
                        Dim n As Integer = 0
                        Dim med As clsMedium = ent.findMedium(cls.medium.Name)
                        Dim eCls As clsClass = If(med Is Nothing, Nothing, med.findClass(cls.Name))
                        If eCls IsNot Nothing Then
                            For Each er As clsEntry In eCls.EntryList
                                n += 1
                                If cls.medium.hasImages AndAlso Not FileIO.FileSystem.FileExists(er.imageFilePath) Then allImages = False
                            Next
                        End If
                        html.Append("<td>" & IIf(n = 0, "", CStr(n)) & "</td>")
                    Next
                    html.AppendLine("<td>" & IIf(allImages, "Yes", "No") & "</td><td>" & IIf(ent.FeePaid > 0 Or ent.PPAccepted, "Yes", "No") & "</td></tr>")
                Next
            End If
            html.AppendLine("</table>")
        End If
        html.AppendLine("</body></html>")
        writeAllText(statusPagePath, html.ToString, False)
        Return statusPagePath
    End Function

    Private Function htmlText(t As String) As String
        Return Net.WebUtility.HtmlEncode(t)
    End Function

    ''' <summary>
    ''' Uploads the status page to the organisation's web folder as Status/orgID.html, making the
    ''' Status folder the first time.
    ''' </summary>
    Friend Function uploadStatusPage() As Boolean
        If Not setNetCredentials() Then Return False
        Dim folder As String = currComp.webOrganisationFolder & "/Status"
        If Not FTPFolderExists(folder) Then makeFTPFolder(folder)
        Return uploadFile(statusPagePath, folder, currComp.orgID & ".html")
    End Function

    Private ReadOnly Property statusPagePath As String
        Get
            Return Path.Combine(currComp.directory, "Status.html")
        End Get
    End Property

End Module
