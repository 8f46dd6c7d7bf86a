' Holds one league entrant's identity, honours, member and paid-up flags, and a list of class-move
' records, and carries them through cloning and XML. While loading, each child element goes to
' setXMLTag, and endXMLsection adds the entrant to the parent's LeagueEntrantList. Saving writes
' ID and both names as attributes and the remaining fields as elements that are skipped when they
' hold their defaults. shortName and sortName build display and sort strings from the two name
' fields.
Option Compare Text
Public Class clsLeagueEntrantBase
    Private _ID As Integer = 0
    Public Overridable Property ID() As Integer
        Get
            Return _ID
        End Get
        Set(ByVal value As Integer)
            _ID = value
        End Set
    End Property
    Private _LastName As String = ""
    Public Overridable Property LastName() As String
        Get
            Return _LastName
        End Get
        Set(ByVal value As String)
            _LastName = value
        End Set
    End Property
    Private _FirstName As String = ""
    Public Overridable Property FirstName() As String
        Get
            Return _FirstName
        End Get
        Set(ByVal value As String)
            _FirstName = value
        End Set
    End Property
    Private _Honours As String = ""
    Public Overridable Property Honours() As String
        Get
            Return _Honours
        End Get
        Set(ByVal value As String)
            _Honours = value
        End Set
    End Property
    ''' <summary>
    ''' IsMember and IsPaidUp both default to True and are written only when False, so an entrant
    ''' with neither element in the file loads as a paid-up member.
    ''' </summary>
    Private _IsMember As Boolean = True
    Public Overridable Property IsMember() As Boolean
        Get
            Return _IsMember
        End Get
        Set(ByVal value As Boolean)
            _IsMember = value
        End Set
    End Property
    Private _IsPaidUp As Boolean = True
    Public Overridable Property IsPaidUp() As Boolean
        Get
            Return _IsPaidUp
        End Get
        Set(ByVal value As Boolean)
            _IsPaidUp = value
        End Set
    End Property
    ''' <summary>
    ''' Empty by default. writeData writes Aname and Honours only when non-empty, and under Option
    ''' Compare Text the comparison with "" is a text comparison.
    ''' </summary>
    Private _Aname As String = ""
    Public Overridable Property Aname() As String
        Get
            Return _Aname
        End Get
        Set(ByVal value As String)
            _Aname = value
        End Set
    End Property
    Private _LeagueEntrantMoveClassList As New List(Of clsLeagueEntrantMoveClass)
    Public ReadOnly Property LeagueEntrantMoveClassList() As List(Of clsLeagueEntrantMoveClass)
        Get
            Return _LeagueEntrantMoveClassList
        End Get
    End Property
    Private _Parent As Object
    Public Property parent() As Object
        Get
            Return _Parent
        End Get
        Set(ByVal value As Object)
            _Parent = value
        End Set
    End Property
    ''' <summary>
    ''' Joins first then last name with one space: FirstName "X" and LastName "Y" give "X Y". An
    ''' empty FirstName still leaves the space, giving " Y".
    ''' </summary>
    Public ReadOnly Property shortName() As String
        Get
            Return _FirstName & " " & _LastName
        End Get
    End Property
    ''' <summary>
    ''' Puts the last name first so entrants order by surname: the same fields give "Y X", and
    ''' entrants with equal last names then order by first name.
    ''' </summary>
    Public ReadOnly Property sortName() As String
        Get
            Return _LastName & " " & _FirstName
        End Get
    End Property
    Public Sub New(Optional ByVal parent As Object = Nothing)
        _Parent = parent
    End Sub
    ''' <summary>
    ''' Returns a clsLeagueEntrant owned by parent and populated by updateFrom; move-class records
    ''' are cloned only when children is True.
    ''' </summary>
    Friend Function clone(ByVal parent As Object, Optional ByVal children As Boolean = True) As clsLeagueEntrant
        Dim newClone As New clsLeagueEntrant(parent)
        newClone.updateFrom(Me, children)
        Return newClone
    End Function
    ''' <summary>
    ''' Copies every scalar field from the late-bound source, including ID, so the copy keeps the
    ''' same identity number. Move-class records are cloned with Me as parent after the list is
    ''' cleared, so calling this twice leaves one copy of each record, not two.
    ''' </summary>
    Friend Sub updateFrom(ByVal obj As Object, Optional ByVal children As Boolean = True)
        With obj
            _ID = .ID
            _LastName = .LastName
            _FirstName = .FirstName
            _Honours = .Honours
            _IsMember = .IsMember
            _IsPaidUp = .IsPaidUp
            _Aname = .Aname
            If children Then
                LeagueEntrantMoveClassList.Clear()
                For Each lemcb As clsLeagueEntrantMoveClassBase In .LeagueEntrantMoveClassList
                    LeagueEntrantMoveClassList.Add(lemcb.clone(Me, children))
                Next
            End If
        End With
    End Sub
    ''' <summary>
    ''' ID, LastName and FirstName are not handled here, since they are written as attributes. Tags
    ''' match case-insensitively, and unknown tags are ignored.
    ''' </summary>
    Friend Sub setXMLTag(ByVal tag As String, ByVal value As String, ByVal parms As Dictionary(Of String, String), ByVal debug As Boolean)
        Dim xmlValue = xmlPropertyValue(tag, value)
        Select Case tag
            Case "Honours"
                _Honours = xmlValue
            Case "IsMember"
                _IsMember = parseTF(xmlValue)
            Case "IsPaidUp"
                _IsPaidUp = parseTF(xmlValue)
            Case "Aname"
                _Aname = xmlValue
        End Select
    End Sub
    Overridable Sub newXMLsection(ByVal cls As Object, ByVal parent As Object)
    End Sub
    Overridable Sub endXMLsection(ByVal cls As Object, ByVal parent As Object)
        parent.LeagueEntrantList.add(cls)
    End Sub
    Overridable Function xmlPropertyValue(ByVal tag As String, ByRef value As String) As Object
        Return value
    End Function
    Overridable Sub writeData(ByVal fPath As String, Optional ByVal append As Boolean = False)
        Dim xmlwriter As New clsXMLwriter(fPath, append)
        writeData(xmlwriter)
        xmlwriter.WriteEndDocument()
    End Sub
    ''' <summary>
    ''' Produces one LeagueEntrant element: ID, LastName and FirstName as attributes, then Honours,
    ''' IsMember, IsPaidUp and Aname only when they differ from their defaults. Each move-class
    ''' record and any callback output follow before the element closes.
    ''' </summary>
    Overridable Sub writeData(ByVal xmlwriter As clsXMLwriter)
        With xmlwriter
            .WriteStartElement("LeagueEntrant")
            .WriteAttributeString("ID", xmlExportObject("ID", _ID))
            .WriteAttributeString("LastName", xmlExportObject("LastName", _LastName))
            .WriteAttributeString("FirstName", xmlExportObject("FirstName", _FirstName))
            If Not _Honours = "" Then
                .WriteElementString("Honours", xmlExportObject("Honours", _Honours))
            End If
            If Not _IsMember Then
                .WriteElementString("IsMember", "False")
            End If
            If Not _IsPaidUp Then
                .WriteElementString("IsPaidUp", "False")
            End If
            If Not _Aname = "" Then
                .WriteElementString("Aname", xmlExportObject("Aname", _Aname))
            End If
            For Each child In _LeagueEntrantMoveClassList
                child.writeData(xmlwriter)
            Next
            If Not writeDataCallback Is Nothing Then
                writeDataCallback(xmlwriter)
            End If
            .WriteEndElement()
        End With
    End Sub
    Friend Overridable Function xmlExportObject(ByVal tag As String, ByVal obj As Object) As Object
        Return obj
    End Function
    Public Delegate Sub writeDataCallbackDelegate(ByVal xmlwriter As clsXMLwriter)
    Public writeDataCallback As writeDataCallbackDelegate
End Class
