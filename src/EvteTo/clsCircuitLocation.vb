' Represents one circuit location as a name plus the path of an exhibition file, stored as one
' tab-separated line that the constructor reads and write produces. getData fills the location in
' through shared state: it clears and refills CompetitionList and EntrantList using importComp and
' importProperties, and it saves and restores currComp around the import. It keeps a clone of the
' first imported competition and a copy of the loaded entrants. It gives up with a message if the
' exhibition is not finalised or its entrants file is missing.
Option Compare Text

Public Class clsCircuitLocation
    Public Property name As String = ""
    Public Property ExhibitionPath As String = ""
    Private _exhibition As clsCompetition
    Public ReadOnly Property exhibtion As clsCompetition
        Get
            Return _exhibition
        End Get
    End Property
    Private _entrants As List(Of clsEntrant)
    Public ReadOnly Property entrants As List(Of clsEntrant)
        Get
            Return _entrants
        End Get
    End Property

    ''' <summary>
    ''' Joins the name to the last two folders of the exhibition file's directory: for
    ''' C:\Comps\2020\Show\comp.xml, dirName is C:\Comps\2020\Show, the second backward search stops
    ''' at the backslash before 2020, and the result is "name @ 2020\Show". With no backslash at
    ''' all, pos is -1 and the whole directory is used.
    ''' </summary>
    Public ReadOnly Property ID As String
        Get
            Dim dirName As String = System.IO.Path.GetDirectoryName(_ExhibitionPath)
            Dim pos As Integer = dirName.LastIndexOf("\")
            If pos > 0 Then pos = dirName.LastIndexOf("\", pos - 1)
            Return _name & " @ " & dirName.Substring(pos + 1)
        End Get
    End Property
    ''' <summary>
    ''' A non-empty ID must contain a tab, as write produces, or reading parts(1) throws. An empty
    ''' ID leaves both properties blank.
    ''' </summary>
    Public Sub New(Optional ID As String = "")
        If ID <> "" Then
            Dim parts() As String = ID.Split(vbTab)
            _name = parts(0)
            _ExhibitionPath = parts(1)
        End If
    End Sub
    Friend Sub write(ow As outputWriter)
        ow.writeLine(_name & vbTab & _ExhibitionPath)
    End Sub
    Friend Function getData() As Boolean

        CompetitionList.Clear()
        Dim dirname As String = System.IO.Path.GetDirectoryName(_ExhibitionPath)
        ' importComp may change currComp, so it is saved here and put back after a successful
        ' import.
        Dim tempComp As clsCompetition = currComp
        If Not importComp(_ExhibitionPath) Then Return False
        currComp = tempComp

        _exhibition = CompetitionList(0).clone(Nothing, True)

        ' Returning here leaves _exhibition set but _entrants unchanged from any earlier call.
        If Not _exhibition.ScoresFinalised Then
            MsgBox("The exhibition has not been finalised", vbExclamation, appTitle)
            Return False
        End If

        ' Set comp dir to the exhibition path, replacing the one set by clone above
        _exhibition.CompFilePath = _ExhibitionPath

        ' The shared list is emptied before importProperties runs.
        EntrantList.Clear()
        If Not FileIO.FileSystem.FileExists(_exhibition.entrantsFilePath) Then
            MsgBox("The Entrants.xml file is missing", vbExclamation, appTitle)
            Return False
        End If

        If Not importProperties(_exhibition.entrantsFilePath) Then Return False

        ' Copies into a new list so a later Clear of the shared EntrantList does not empty this
        ' location's entrants; the entrant objects themselves are shared.
        _entrants = New List(Of clsEntrant)(EntrantList)

        Return True

    End Function
End Class
