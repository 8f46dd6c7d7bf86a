' Holds one award's settings, classifies the award as a medal, place, ribbon or commendation from
' its name, and moves those settings in and out of XML. A loader reads values through setXMLTag,
' with xmlPropertyValue able to rewrite each raw value first, and hands the finished object to
' endXMLsection, which adds it to the parent's AwardList. writeData writes the settings back as an
' Award element, leaving out any field still at its default, and xmlExportObject and
' writeDataCallback let callers adjust or extend the output. Option Compare Text makes the tag
' matching and the empty-Citation test case-insensitive.
Option Compare Text
Imports System.Collections.Generic
Imports System.Linq
Imports System.Xml

Public Class clsAwardBase
    ''' <summary>
    ''' Name is the only input to isMedal, isPlace and isRibbon, and one of the two inputs to
    ''' isCommended.
    ''' </summary>
    Public Overridable Property Name As String = ""
    Public Overridable Property ReportSeq As Integer = 0
    Public Overridable Property ScoreValue As Single = 0

    Public Overridable Property Commended As Boolean = False
    Public Overridable Property Citation As String = ""
    ''' <summary>
    ''' Defaults of 1 here and -1 for Available are the values writeData treats as unset, so a
    ''' changed default would change which elements get written.
    ''' </summary>
    Public Overridable Property MaxAwards As Integer = 1
    Public Overridable Property Available As Integer = -1
    Public Overridable Property Qualified As Boolean = False
    Public Overridable Property NotQualified As Boolean = False
    Public Overridable Property Member As Boolean = False
    Public Overridable Property NonMember As Boolean = False
    Public Overridable Property UnderAgeLimit As Boolean = False
    Public Overridable Property NotUnderAgeLimit As Boolean = False

    Private _Parent As Object

    Public Property parent As Object
        Get
            Return _Parent
        End Get
        Set(value As Object)
            _Parent = value
        End Set
    End Property

    ''' <summary>
    ''' Contains is a .NET method and ignores Option Compare, so the name is lower-cased first; for
    ''' example "Gold Cup" and "Best Medal" both return True.
    ''' </summary>
    Public ReadOnly Property isMedal As Boolean
        Get
            Return _Name.ToLower.Contains("medal") OrElse
            _Name.ToLower.Contains("gold") OrElse
            _Name.ToLower.Contains("silver") OrElse
            _Name.ToLower.Contains("bronze")
        End Get
    End Property

    ''' <summary>
    ''' A name that also matches a medal word is never a place; for example "Silver Runner-up" is a
    ''' medal, while "Second Place" is a place.
    ''' </summary>
    Public ReadOnly Property isPlace As Boolean
        Get
            Return Not isMedal And
                (_Name.ToLower.Contains("first") OrElse
                _Name.ToLower.Contains("second") OrElse
                _Name.ToLower.Contains("third") OrElse
                _Name.ToLower.Contains("runner"))
        End Get
    End Property
    Public ReadOnly Property isRibbon As Boolean
        Get
            Return _Name.ToLower.Contains("ribbon")
        End Get
    End Property

    ''' <summary>
    ''' True when the flag is set or the name contains "commended", so an award can be a
    ''' commendation without the flag.
    ''' </summary>
    Public ReadOnly Property isCommended As Boolean
        Get
            Return _Commended OrElse _Name.ToLower.Contains("commended")
        End Get
    End Property

    Public Sub New(Optional parent As Object = Nothing)
        _Parent = parent
    End Sub

    ''' <summary>
    ''' The copy is a new clsAward attached to the given parent, with every setting copied from this
    ''' object through updateFrom.
    ''' </summary>
    Friend Function clone(parent As Object, Optional children As Boolean = True) As clsAward
        Dim newCls As New clsAward(parent)
        newCls.updateFrom(Me, children)
        Return newCls
    End Function
    ''' <summary>
    ''' obj is late-bound, so any object exposing these property names can be copied from; a missing
    ''' member fails only at run time.
    ''' </summary>
    Friend Sub updateFrom(obj As Object, Optional children As Boolean = True)
        With obj
            _Name = .Name
            _ReportSeq = .ReportSeq
            _ScoreValue = .ScoreValue
            _Commended = .Commended
            _Citation = .Citation
            _MaxAwards = .MaxAwards
            _Available = .Available
            _Qualified = .Qualified
            _NotQualified = .NotQualified
            _Member = .Member
            _NonMember = .NonMember
            _UnderAgeLimit = .UnderAgeLimit
            _NotUnderAgeLimit = .NotUnderAgeLimit
        End With
    End Sub

    ''' <summary>
    ''' Only element tags are handled here; tags that match no case, Name and ReportSeq among them,
    ''' leave the object unchanged.
    ''' </summary>
    Friend Sub setXMLTag(tag As String, value As String, parms As Dictionary(Of String, String), debug As Boolean)
        Dim ret_val As Object = xmlPropertyValue(tag, value)
        ' Under Option Compare Text, "scorevalue" and "ScoreValue" select the same case.
        Select Case tag
            Case "ScoreValue"
                _ScoreValue = parseSng(ret_val)
            Case "Commended"
                _Commended = parseTF(ret_val)
            Case "Citation"
                _Citation = ret_val
            Case "MaxAwards"
                _MaxAwards = parseInt(ret_val)
            Case "Available"
                _Available = parseInt(ret_val)
            Case "Qualified"
                _Qualified = modCommon.parseTF(ret_val)
            Case "NotQualified"
                _NotQualified = parseTF(ret_val)
            Case "Member"
                _Member = parseTF(ret_val)
            Case "NonMember"
                _NonMember = parseTF(ret_val)
            Case "UnderAgeLimit"
                _UnderAgeLimit = parseTF(ret_val)
            Case "NotUnderAgeLimit"
                _NotUnderAgeLimit = parseTF(ret_val)
        End Select
    End Sub

    Public Overridable Sub newXMLsection(cls As Object, parent As Object)
    End Sub
    Public Overridable Sub endXMLsection(cls As Object, parent As Object)
        ' The parent is expected to expose an AwardList with an add method, as clsAwardsBase does.
        Call parent.AwardList.add(cls)
    End Sub
    ''' <summary>
    ''' Hook for rewriting a raw XML string before it is parsed; the base version returns it
    ''' unchanged.
    ''' </summary>
    Public Overridable Function xmlPropertyValue(tag As String, ByRef value As String) As Object
        Return value
    End Function


    ''' <summary>
    ''' Opens a writer on the path, or appends to it when append is True, writes this one award,
    ''' then closes the document.
    ''' </summary>
    Public Overridable Sub writeData(fPath As String, Optional append As Boolean = False)

        Dim xmlwriter As New clsXMLwriter(fPath, append)
        writeData(xmlwriter)
        xmlwriter.WriteEndDocument()
    End Sub


    ''' <summary>
    ''' Name and ReportSeq are always written as attributes, and other settings only when they
    ''' differ from their defaults.
    ''' </summary>
    Public Overridable Sub writeData(xmlwriter As clsXMLwriter)
        With xmlwriter
            .WriteStartElement("Award")
            .WriteAttributeString("Name", xmlExportObject("Name", _Name))
            .WriteAttributeString("ReportSeq", xmlExportObject("ReportSeq", _ReportSeq))
            ' Skipping default values keeps the file short, and a reader that does not find an
            ' element keeps the same default, so the round trip is unchanged.
            If _ScoreValue <> 0 Then
                .WriteElementString("ScoreValue", xmlExportObject("ScoreValue", _ScoreValue))
            End If

            If _Commended Then
                .WriteElementString("Commended", "True")
            End If

            If _Citation <> "" Then
                .WriteElementString("Citation", xmlExportObject("Citation", _Citation))
            End If

            If _MaxAwards <> 1 Then
                .WriteElementString("MaxAwards", xmlExportObject("MaxAwards", _MaxAwards))
            End If

            If _Available <> -1 Then
                .WriteElementString("Available", xmlExportObject("Available", _Available))
            End If

            If _Qualified Then
                .WriteElementString("Qualified", "True")
            End If

            If _NotQualified Then
                .WriteElementString("NotQualified", "True")
            End If

            If _Member Then
                .WriteElementString("Member", "True")
            End If

            If _NonMember Then
                .WriteElementString("NonMember", "True")
            End If

            If _UnderAgeLimit Then
                .WriteElementString("UnderAgeLimit", "True")
            End If

            If _NotUnderAgeLimit Then
                .WriteElementString("NotUnderAgeLimit", "True")
            End If

            ' The callback runs before WriteEndElement, so anything it writes lands inside this
            ' Award element.
            If writeDataCallback IsNot Nothing Then
                writeDataCallback(xmlwriter)
            End If

            .WriteEndElement()
        End With

    End Sub
    ''' <summary>
    ''' Export hook for changing a value before it is written; the base version passes it through
    ''' unchanged.
    ''' </summary>
    Friend Overridable Function xmlExportObject(tag As String, obj As Object) As Object
        Return obj
    End Function

    Public Delegate Sub writeDataCallbackDelegate(xmlwriter As clsXMLwriter)

    Public writeDataCallback As writeDataCallbackDelegate
End Class
