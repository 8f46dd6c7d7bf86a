' Holds one circuit location, which is a name plus the path to an exhibition file. The constructor
' and write round-trip it as a single tab-separated line. getData loads that exhibition into the
' shared CompetitionList, keeps a clone of it and checks that it is finalised. It then loads the
' exhibition's entrants into the shared EntrantList and keeps its own copy. exhibtion and entrants
' stay Nothing until getData succeeds.
Option Compare Text
Option Infer On

Imports System.IO
Imports VelraRia.clsIxmelix.ToStringExtensionsModule
Imports VelraRia.modApplicationSpecific_Options
Imports VelraRia.modCommon
Imports VelraRia.modReadWriteProperties
Imports VelraRia.modPCS_Common
Imports VelraRia.clsOptions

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

    Public ReadOnly Property ID As String
        Get
            ' The ID takes the last two folders of the directory. For example,
            ' C:\Comps\Club\Spring\exh.xml gives "name @ Club\Spring". With no backslash, ndx is
            ' -1 and the whole directory is used.
            Dim exh As String = Path.GetDirectoryName(_ExhibitionPath)
            Dim ndx As Integer = exh.LastIndexOf("\")
            If ndx > 0 Then ndx = exh.LastIndexOf("\", ndx - 1)
            Return _name & " @ " & exh.Substring(ndx + 1)
        End Get
    End Property

    Public Sub New(Optional ByVal ID As String = "")
        If ID = "" Then Exit Sub
        ' The ID must contain a tab, as write produces; without one, x(1) is out of range.
        Dim x() As String = ID.Split(vbTab)
        _name = x(0) : _ExhibitionPath = x(1)
    End Sub

    Friend Sub write(ow As outputWriter)
        ow.writeLine(_name & vbTab & _ExhibitionPath)
    End Sub

    Friend Function getData() As Boolean
        ' The list is cleared first so that index 0 below is the exhibition just imported.
        CompetitionList.Clear()
        Dim exhDir As String = Path.GetDirectoryName(_ExhibitionPath)
        ' currComp is saved and restored around the import, but only when importComp succeeds.
        Dim t As clsCompetition = currComp
        If Not importComp(_ExhibitionPath) Then Return False
        currComp = t
        _exhibition = CompetitionList(0).clone(Nothing, True)

        If Not _exhibition.ScoresFinalised Then
            MsgBox("The exhibition has not been finalised", vbExclamation, appTitle) : Return False
        End If

        _exhibition.CompFilePath = _ExhibitionPath

        EntrantList.Clear()
        If Not FileIO.FileSystem.FileExists(_exhibition.entrantsFilePath) Then
            MsgBox("The Entrants.xml file is missing", vbExclamation, appTitle) : Return False
        End If
        If Not importProperties(_exhibition.entrantsFilePath, False) Then
            Return False
        End If

        ' This copies the entries into a new list, so later clearing of the shared EntrantList
        ' leaves this location's entrants intact.
        _entrants = New List(Of clsEntrant)(EntrantList)

        Return True
    End Function
End Class
