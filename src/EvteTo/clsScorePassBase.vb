' Holds the result of one scoring pass: a score that may carry a half point, star and held flags,
' an optional user-set rank and a list of judge scores. Rank falls back from the user rank to the
' computed score rank, and the formatted properties turn these into display text. Scores are read
' from typed text and checked against the parent's class maximum. Values are copied between
' passes, loaded from XML tag by tag, and written back as a ScorePass element.
Option Compare Text

Public Class clsScorePassBase

    Public Overridable Property Score As Single = 0
    Public Overridable Property HasStar As Boolean = False
    Public Overridable Property Held As Boolean = False
    Public Overridable Property UserRank As Integer = 0
    Public Overridable Property JudgeScores As New Collection

    Public Property parent As Object

    Private _scoreRank As Integer
    Property ScoreRank() As Integer
        Get
            Return _scoreRank
        End Get
        Set(value As Integer)
            _scoreRank = value
        End Set
    End Property
    ReadOnly Property Rank As Integer
        Get
            ' A user rank above zero wins over the computed one; with UserRank 0 and ScoreRank 3
            ' the result is 3.
            Return IIf(_UserRank > 0, UserRank, _scoreRank)
        End Get
    End Property

    ReadOnly Property formattedScore()
        Get
            ' Any fractional part shows as a half, so 7.5 gives "7½" and 7.25 also gives "7½".
            Dim strScore As String = Math.Truncate(_Score)
            If Math.Truncate(_Score) <> _Score Then
                strScore &= "½"
            End If
            Return strScore
        End Get
    End Property

    ReadOnly Property formattedRank()
        Get
            ' Integer.MaxValue marks an unranked pass and is shown as blank.
            Return IIf(Rank = Integer.MaxValue, "", Rank)
        End Get
    End Property

    ReadOnly Property formattedUserRank()
        Get
            Return IIf(_UserRank = Integer.MaxValue, "", _UserRank)
        End Get
    End Property


    ''' <summary>
    ''' For "7½*" the half adds 0.5, the marks are stripped, "7" is checked against 0 to the
    ''' parent's maxscore, and Score becomes 7.5; on failure it returns False and Score is
    ''' untouched.
    ''' </summary>
    Friend Function setScoreFromString(ByVal s As String) As Boolean
        Dim newScore As Single = 0
        If s.Contains("½") Then
            newScore += 0.5
        End If
        s = s.Replace("½", "").Replace("*", "")

        If modCommon.isInvalid(s, "The score", True, False, , 0, parent.compclass.maxscore) Then Return False

        ' A bare "½" leaves an empty string here, so the score is just 0.5.
        If s.Trim <> "" Then newScore += Single.Parse(s)

        _Score = newScore

        Return True

    End Function


    ReadOnly Property hasJudgeMaxScore As Boolean
        Get
            ' True if any judge gave exactly the configured maximum judge score.
            For Each JudgeScore As Single In JudgeScores
                If JudgeScore = modPresentation_Options.optJudgeMaxScore Then Return True
            Next
            Return False
        End Get
    End Property

    Sub New(Optional parent As Object = Nothing)
        _Parent = parent
    End Sub

    Friend Function clone(ByVal parent As Object, Optional ByVal children As Boolean = True) As clsScorePass
        Dim ret As New clsScorePass(parent, 0)
        ret.updateFrom(Me, children)
        Return ret
    End Function

    Friend Sub updateFrom(ByVal obj As Object, Optional ByVal children As Boolean = True)
        With obj
            _Score = .Score
            _HasStar = .HasStar
            _Held = .Held
            _UserRank = .UserRank
            ' The Collection is shared, not copied, so later additions show in both passes.
            _JudgeScores = .JudgeScores
        End With

    End Sub

    Friend Sub reset()
        _Score = 0
        _HasStar = False
        _Held = False
        _UserRank = 0
        ' A new Collection is made rather than clearing, so a pass that shared the old one keeps
        ' its scores.
        _JudgeScores = New Collection
    End Sub


    Friend Sub setXMLTag(ByVal tag As String, ByVal value As String, ByVal parms As Dictionary(Of String, String), ByVal debug As Boolean)
        Dim v As Object = xmlPropertyValue(tag, value)
        Select Case tag

            Case "Score" : _Score = parseSng(v)
            Case "HasStar" : _HasStar = parseTF(v)
            Case "Held" : _Held = parseTF(v)
            Case "UserRank" : _UserRank = parseInt(v)

            Case "JudgeScores"
                ' Each JudgeScores element appends, so repeated tags rebuild the list in file
                ' order; unknown tags are ignored.
                _JudgeScores.Add(v)

        End Select

    End Sub

    Overridable Sub newXMLsection(ByVal cls As Object, ByVal parent As Object)
    End Sub

    Overridable Sub endXMLsection(ByVal cls As Object, ByVal parent As Object)
        ' Adds the finished pass to the parent's ScorePassList once its XML section closes.
        parent.ScorePassList.add(cls)
    End Sub

    Overridable Function xmlPropertyValue(ByVal tag As String, ByRef value As String) As Object
        Return value
    End Function


    Public Delegate Sub writeDataCallbackDelegate(ByVal xmlwriter As clsXMLwriter)
    Public writeDataCallback As writeDataCallbackDelegate

    Overridable Sub writeData(ByVal fPath As String, Optional append As Boolean = False)
        Dim x As New clsXMLwriter(fPath, append)
        writeData(x)
        x.WriteEndDocument()
    End Sub

    Overridable Sub writeData(ByVal xmlwriter As clsXMLwriter)

        With xmlwriter

            .WriteStartElement("ScorePass")

            ' Zero and False values are left out, so loading relies on the field defaults to
            ' restore them.
            If _Score Then .WriteElementString("Score", xmlExportObject("Score", _Score))
            If _HasStar Then .WriteElementString("HasStar", "True")
            If _Held Then .WriteElementString("Held", "True")
            If _UserRank Then .WriteElementString("UserRank", xmlExportObject("UserRank", _UserRank))

            For Each o In _JudgeScores
                .WriteElementString("JudgeScores", xmlExportObject("JudgeScores", o))
            Next

            ' Lets a caller write extra elements inside ScorePass before it is closed.
            If writeDataCallback IsNot Nothing Then
                writeDataCallback(xmlwriter)
            End If

            .WriteEndElement()

        End With

    End Sub


    ''' <summary>
    ''' Returns the value unchanged; subclasses can override it to change what gets exported.
    ''' </summary>
    Friend Overridable Function xmlExportObject(ByVal tag As String, ByVal obj As Object) As Object
        Return obj
    End Function


End Class
