' Extends the medium base with roll-up totals, display names and XML output. recalcTotals clears
' its counters, makes each class recalculate, and sums the class figures. The count properties
' only return those stored sums, so they hold whatever the last recalcTotals left. NameLit picks a
' label for the user's language, falling back to the base label and then to Name, and Abbrev is
' built from it. writeData defers to the base writer when the parent is a competition and
' otherwise writes its own Medium element with nested classes.
Option Compare Text
Partial Public Class clsMedium : Inherits clsMediumBase : Implements IComparable(Of clsMedium)

    ''' <summary>
    ''' Position in the parent's mediumList, found by a case-insensitive name match. When no name
    ''' matches it returns 0, the same as for the first medium.
    ''' </summary>
    Public ReadOnly Property index
        Get
            For i As Integer = 0 To parent.mediumList.Count - 1
                If parent.mediumList(i).Name = Name Then Return i
            Next
            Return 0
        End Get
    End Property
    Private _ClassCount As Integer
    Public ReadOnly Property ClassCount() As Integer
        Get
            Return _ClassCount
        End Get
    End Property
    Private _EntryCount As Integer
    Public ReadOnly Property EntryCount() As Integer
        Get
            Return _EntryCount
        End Get
    End Property
    Private _AcceptanceCount As Integer
    Public ReadOnly Property AcceptanceCount() As Integer
        Get
            Return _AcceptanceCount
        End Get
    End Property
    Private _MedalCount As Integer
    Public ReadOnly Property MedalCount() As Integer
        Get
            Return _MedalCount
        End Get
    End Property
    Private _CommendCount As Integer
    Public ReadOnly Property CommendCount() As Integer
        Get
            Return _CommendCount
        End Get
    End Property
    Public ReadOnly Property AwardCount() As Integer
        Get
            Return _MedalCount + _CommendCount
        End Get
    End Property
    Private _TotalScore As Single
    Public ReadOnly Property TotalScore() As Single
        Get
            Return _TotalScore
        End Get
    End Property
    Private _TotalPoints As Integer
    Public ReadOnly Property TotalPoints() As Integer
        Get
            Return _TotalPoints
        End Get
    End Property
    Private _MailBackCount As Integer
    Public ReadOnly Property MailBackCount() As Integer
        Get
            Return _MailBackCount
        End Get
    End Property
    Private _DestroyCount As Integer
    Public ReadOnly Property DestroyCount() As Integer
        Get
            Return _DestroyCount
        End Get
    End Property
    Private _HoldCount As Integer
    Public ReadOnly Property HoldCount() As Integer
        Get
            Return _HoldCount
        End Get
    End Property
    Private _ForwardCount As Integer
    Public ReadOnly Property ForwardCount() As Integer
        Get
            Return _ForwardCount
        End Get
    End Property
    ''' <summary>
    ''' Totals are zeroed first, so each call gives the true totals. Each class recalculates before
    ''' its totals are read.
    ''' </summary>
    Friend Sub recalcTotals()
        _ClassCount = 0 : _EntryCount = 0 : _AcceptanceCount = 0 : _MedalCount = 0 : _CommendCount = 0 : _TotalScore = 0 : _TotalPoints = 0 : _MailBackCount = 0 : _DestroyCount = 0 : _HoldCount = 0 : _ForwardCount = 0
        For Each c As clsClass In ClassList
            With c
                .recalcTotals()
                ' A class counts only if it has entries. For example, classes with 5, 0 and 2
                ' entries give ClassCount 2 and EntryCount 7.
                If c.EntryCount > 0 Then _ClassCount += 1
                _EntryCount += .EntryCount
                _AcceptanceCount += .AcceptanceCount
                _MedalCount += .MedalCount
                _CommendCount += .CommendCount
                _TotalScore += .TotalScore
                _TotalPoints += .TotalPoints
                _MailBackCount += .MailBackCount
                _DestroyCount += .DestroyCount
                _HoldCount += .HoldCount
                _ForwardCount += .ForwardCount
            End With
        Next
    End Sub
    '============================================================================
    ' Special Events.
    Public Sub New(Optional ByVal parent As Object = Nothing)
        MyBase.New(parent)
    End Sub
    ''' <summary>
    ''' Sorts on IsPrint alone, so media of the same kind compare equal whatever their names.
    ''' </summary>
    Public Function SortKey()
        Return IsPrint
    End Function
    Public Overloads Overrides Function ToString() As String
        Return Name
    End Function
    Public Function CompareTo(other As clsMedium) As Integer Implements IComparable(Of clsMedium).CompareTo
        Return If(SortKey() = other.SortKey, 0, IIf(other.SortKey > SortKey, -1, +1))
    End Function
    Public Overloads Property NameLit(Optional translate As Boolean = False) As String
        Get
            Dim nLit As String = ""
            If translate Then
                ' Only de, es, fr, it and tr have translated labels. Any other code, or an empty
                ' translation, falls back to the base NameLit and then to Name.
                Select Case userdata.languageCode
                    Case "de" : nLit = NameLit_de
                    Case "es" : nLit = NameLit_es
                    Case "fr" : nLit = NameLit_fr
                    Case "it" : nLit = NameLit_it
                    Case "tr" : nLit = NameLit_tr
                End Select
            End If
            If nLit = "" Then nLit = MyBase.NameLit
            Return If(nLit = "", Name, nLit)
        End Get
        Set(value As String)
            ' Writes only the base label; the per-language labels are left as they are.
            MyBase.NameLit = value
        End Set
    End Property
    ''' <summary>
    ''' The short form of the medium's name: the initials of a name of several words ("Projected
    ''' Digital Images" gives "PDI"), otherwise the name itself.
    ''' </summary>
    Public ReadOnly Property Abbrev(Optional translate As Boolean = False) As String
        Get
            ' Splitting drops repeated spaces and each initial is upper-cased, so "digital
            ' prints" gives "DP". A single word comes back whole.
            Dim words() As String = NameLit(translate).Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            If words.Length < 2 Then Return NameLit(translate)
            Return String.Concat(words.Select(Function(w) Char.ToUpper(w(0))))
        End Get
    End Property
    Public Overrides Sub writeData(xmlwriter As clsXMLwriter)
        ' A medium whose parent is a competition is written by the base writer. Every other parent
        ' gets the form below.
        If TypeOf parent Is clsCompetition Then
            MyBase.writeData(xmlwriter)
            Exit Sub
        End If
        With xmlwriter
            .WriteStartElement("Medium")
            .WriteAttributeString("Name", xmlExportObject("Name", Name))
            ' Each flag is written only when True: the first five as attributes, the last three as
            ' child elements. A missing flag therefore reads as False.
            If IsPrint Then .WriteAttributeString("IsPrint", "True")
            If IsBoth Then .WriteAttributeString("IsBoth", "True")
            If PDIreqd Then .WriteAttributeString("PDIreqd", "True")
            If ViewAsPDI Then .WriteAttributeString("ViewAsPDI", "True")
            If IsPortfolio Then .WriteAttributeString("IsPortfolio", "True")
            If IsSlide Then .WriteElementString("IsSlide", "True")
            If IsAV Then .WriteElementString("IsAV", "True")
            If ByCD Then .WriteElementString("ByCD", "True")
            ' Classes are nested inside the Medium element ahead of the PFTitle elements.
            ' WriteEndElement has to stay after both loops.
            For Each aClass As clsClass In ClassList
                aClass.writeData(xmlwriter)
            Next
            For Each element In PFTitle
                .WriteElementString("PFTitle", xmlExportObject("PFTitle", element))
            Next
            .WriteEndElement()
        End With
    End Sub
End Class
