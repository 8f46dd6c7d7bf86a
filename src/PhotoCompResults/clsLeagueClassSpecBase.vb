' Holds the settings for one league class: score limits and scaling, whether entries rank by
' points, score or both, low and high exclusion counts, and a list of award definitions. A reader
' feeds values in one XML tag at a time through setXMLTag, and endXMLsection adds the finished
' object to the parent's LeagueClassSpecList. writeData turns the same values back into a
' LeagueClassSpec element. clone and updateFrom copy every setting field by field and, when
' children is true, rebuild the award list with the copy as its parent. xmlPropertyValue and
' xmlExportObject return values unchanged here, and are the overridable points where a value being
' read or written can be changed.
Option Compare Text
Public Class clsLeagueClassSpecBase
#Region "properties"

    Overridable Property Name As String = ""
    Overridable Property MergeWith As String = ""
    Overridable Property MaxEntries As Integer = 0
    Overridable Property Ignore As Boolean = False
    Overridable Property MinScore As Integer = 0
    Overridable Property MaxScore As Integer = 0
    Overridable Property MaxRank As Integer = 0
    Overridable Property NoAwardPoints As Integer = 0

    Overridable Property ByPoints As Boolean = True
    Overridable Property ByBoth As Boolean = False
    Overridable Property MaxClassScore As Integer = 0
    Overridable Property UseHalfMarks As Boolean = False

    Overridable Property ExcludeLowEntries As Integer = 0
    Overridable Property ExcludeLowComps As Integer = 0
    Overridable Property IncludeHighEntries As Integer = 0
    Overridable Property IncludeHighComps As Integer = 0
    Overridable Property IsUser As Boolean = False

    ''' <summary>
    ''' Only the reference is read-only; updateFrom clears and refills this list in place, and
    ''' writeData emits each award inside this spec's element.
    ''' </summary>
    ReadOnly Property LeagueAwardList As New List(Of clsLeagueAward)

    Public Property parent As Object

    ''' <summary>
    ''' Optional hook: writeData invokes it after the awards and before closing the element, so
    ''' whatever it writes nests inside LeagueClassSpec.
    ''' </summary>
    Public writeDataCallback As writeDataCallbackDelegate
#End Region
#Region "Constructor"

    Public Sub New(Optional parent As Object = Nothing)
        _Parent = parent
    End Sub

    ''' <summary>
    ''' Always returns the derived clsLeagueClassSpec type, even when called on a base instance, and
    ''' gives it the new parent before copying.
    ''' </summary>
    Friend Function clone(parent As Object, Optional children As Boolean = True) As clsLeagueClassSpec
        Dim k = New clsLeagueClassSpec(parent)
        k.updateFrom(Me, children)
        Return k
    End Function
    ''' <summary>
    ''' obj is late-bound, so it can be any object that exposes these members by name; a missing
    ''' member fails at run time. Backing fields are assigned directly, so any override of the
    ''' property setters does not run.
    ''' </summary>
    Friend Sub updateFrom(obj As Object, Optional children As Boolean = True)
        With obj
            Me._Name = .Name
            Me._MergeWith = .MergeWith
            Me._MaxEntries = .MaxEntries
            Me._Ignore = .Ignore
            Me._MinScore = .MinScore
            Me._MaxScore = .MaxScore
            Me._MaxRank = .MaxRank
            Me._NoAwardPoints = .NoAwardPoints
            Me._ByPoints = .ByPoints
            Me._ByBoth = .ByBoth
            Me._MaxClassScore = .MaxClassScore
            Me._UseHalfMarks = .UseHalfMarks
            Me._ExcludeLowEntries = .ExcludeLowEntries
            Me._ExcludeLowComps = .ExcludeLowComps
            Me._IncludeHighEntries = .IncludeHighEntries
            Me._IncludeHighComps = .IncludeHighComps
            Me._IsUser = .IsUser

            ' Each award is re-created through its own clone with Me as parent; when children is
            ' false, the existing awards are left as they are.
            If children Then
                Me.LeagueAwardList.Clear()
                For Each s As clsLeagueAwardBase In .LeagueAwardList
                    Me.LeagueAwardList.Add(s.clone(Me, children))
                Next
            End If
        End With

    End Sub
#End Region
#Region "reading writing"

    Delegate Sub writeDataCallbackDelegate(xmlwriter As clsXMLwriter)

    ''' <summary>
    ''' Tag names match case-insensitively under Option Compare Text, and any tag not listed leaves
    ''' the object unchanged, including Name, which writeData emits as an attribute. Each value
    ''' passes through xmlPropertyValue before parseInt or parseTF.
    ''' </summary>
    Friend Sub setXMLTag(tag As String, value As String, parms As Dictionary(Of String, String), debug As Boolean)
        Dim v = xmlPropertyValue(tag, value)
        Select Case tag
            Case "MergeWith"
                Me._MergeWith = v
            Case "MaxEntries"
                Me._MaxEntries = parseInt(v)
            Case "Ignore"
                Me._Ignore = parseTF(v)
            Case "MinScore"
                Me._MinScore = parseInt(v)
            Case "MaxScore"
                Me._MaxScore = parseInt(v)
            Case "MaxRank"
                Me._MaxRank = parseInt(v)
            Case "NoAwardPoints"
                Me._NoAwardPoints = parseInt(v)
            Case "ByPoints"
                Me._ByPoints = parseTF(v)
            Case "ByBoth"
                Me._ByBoth = parseTF(v)
            Case "MaxClassScore"
                Me._MaxClassScore = parseInt(v)
            Case "UseHalfMarks"
                Me._UseHalfMarks = parseTF(v)
            Case "ExcludeLowEntries"
                Me._ExcludeLowEntries = parseInt(v)
            Case "ExcludeLowComps"
                Me._ExcludeLowComps = parseInt(v)
            Case "IncludeHighEntries"
                Me._IncludeHighEntries = parseInt(v)
            Case "IncludeHighComps"
                Me._IncludeHighComps = parseInt(v)
            Case "IsUser"
                Me._IsUser = parseTF(v)

        End Select
    End Sub

    Overridable Sub newXMLsection(cls As Object, parent As Object)

    End Sub
    Overridable Sub endXMLsection(cls As Object, parent As Object)

        ' parent is late-bound and must expose a LeagueClassSpecList with an add method.
        parent.LeagueClassSpecList.add(cls)

    End Sub
    Overridable Function xmlPropertyValue(tag As String, ByRef value As String) As Object
        Return value
    End Function

    ''' <summary>
    ''' Gives the element a document of its own: it opens a writer on fPath (appending if asked),
    ''' writes this spec, then ends the document.
    ''' </summary>
    Overridable Sub writeData(fPath As String, Optional append As Boolean = False)

        Dim xmlwriter As New clsXMLwriter(fPath, append)
        Me.writeData(xmlwriter)
        xmlwriter.WriteEndDocument()
    End Sub
    ''' <summary>
    ''' A child element is written only when its value differs from the property default, so reading
    ''' the output into a fresh instance restores the same values. For example, MaxEntries 0 emits
    ''' nothing, and the reader leaves it at 0. ByPoints is the reverse case: it is written only
    ''' when False, because its default is True.
    ''' </summary>
    Overridable Sub writeData(xmlwriter As clsXMLwriter)

        With xmlwriter

            .WriteStartElement("LeagueClassSpec")
            .WriteAttributeString("Name", xmlExportObject("Name", Me._Name))
            If Me._MergeWith <> "" Then .WriteElementString("MergeWith", xmlExportObject("MergeWith", Me._MergeWith))
            If Me._MaxEntries <> 0 Then .WriteElementString("MaxEntries", xmlExportObject("MaxEntries", Me._MaxEntries))
            If Me._Ignore Then .WriteElementString("Ignore", "True")
            If Me._MinScore <> 0 Then .WriteElementString("MinScore", xmlExportObject("MinScore", Me._MinScore))
            If Me._MaxScore <> 0 Then .WriteElementString("MaxScore", xmlExportObject("MaxScore", Me._MaxScore))
            If Me._MaxRank <> 0 Then .WriteElementString("MaxRank", xmlExportObject("MaxRank", Me._MaxRank))
            If Me._NoAwardPoints <> 0 Then .WriteElementString("NoAwardPoints", xmlExportObject("NoAwardPoints", Me._NoAwardPoints))
            If Not Me._ByPoints Then .WriteElementString("ByPoints", "False")
            If Me._ByBoth Then .WriteElementString("ByBoth", "True")
            If Me._MaxClassScore <> 0 Then .WriteElementString("MaxClassScore", xmlExportObject("MaxClassScore", Me._MaxClassScore))
            If Me._UseHalfMarks Then .WriteElementString("UseHalfMarks", "True")
            If Me._ExcludeLowEntries <> 0 Then .WriteElementString("ExcludeLowEntries", xmlExportObject("ExcludeLowEntries", Me._ExcludeLowEntries))
            If Me._ExcludeLowComps <> 0 Then .WriteElementString("ExcludeLowComps", xmlExportObject("ExcludeLowComps", Me._ExcludeLowComps))
            If Me._IncludeHighEntries <> 0 Then .WriteElementString("IncludeHighEntries", xmlExportObject("IncludeHighEntries", Me._IncludeHighEntries))
            If Me._IncludeHighComps <> 0 Then .WriteElementString("IncludeHighComps", xmlExportObject("IncludeHighComps", Me._IncludeHighComps))

            If Me._IsUser Then .WriteElementString("IsUser", "True")
            For Each s In _LeagueAwardList
                s.writeData(xmlwriter)
            Next

            If Me.writeDataCallback IsNot Nothing Then Me.writeDataCallback.Invoke(xmlwriter)

            .WriteEndElement()

        End With

    End Sub

    Friend Overridable Function xmlExportObject(tag As String, obj As Object) As Object
        Return obj
    End Function
#End Region

End Class
