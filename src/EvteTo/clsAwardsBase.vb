' Keeps an ordered list of clsAward objects and moves it in and out of XML as one Awards element.
' clone and updateFrom make deep copies, cloning each award and giving it the new collection as
' its parent. writeData nests each award's own Award element inside Awards, and
' exportAwardsLibrary fills the list from allAwardsList and writes it to Awards_Library.xml.
Imports System.Collections.Generic
Imports System.Xml
Public Class clsAwardsBase
    Public ReadOnly Property AwardList As New List(Of clsAward)
    Private _Parent As Object

    Public Property parent As Object
        Get
            Return _Parent
        End Get
        Set(value As Object)
            _Parent = value
        End Set
    End Property
    Public Sub New(Optional parent As Object = Nothing)
        _Parent = parent
    End Sub

    ''' <summary>
    ''' The result is a new clsAwards whose awards are fresh clones rather than shared references.
    ''' </summary>
    Friend Function clone(parent As Object, Optional children As Boolean = True) As clsAwards
        Dim newCls As New clsAwards(parent)
        newCls.updateFrom(Me, children)
        Return newCls
    End Function
    Friend Sub updateFrom(obj As Object, Optional children As Boolean = True)
        With obj
            ' When children is False the current list is kept as it is; otherwise it is cleared
            ' and rebuilt, so awards are replaced, not merged.
            If children Then
                AwardList.Clear()
                For Each cls As clsAwardBase In .AwardList
                    AwardList.Add(cls.clone(Me, children))
                Next
            End If
        End With
    End Sub

    ''' <summary>
    ''' The collection has no settings of its own, so the hook runs but its result is not stored.
    ''' </summary>
    Friend Sub setXMLTag(tag As String, value As String, parms As Dictionary(Of String, String), debug As Boolean)
        Dim ret_val As Object = xmlPropertyValue(tag, value)
    End Sub

    Public Overridable Sub newXMLsection(cls As Object, parent As Object)
    End Sub
    Public Overridable Sub endXMLsection(cls As Object, parent As Object)
        Call AwardsList.add(cls)
    End Sub
    Public Overridable Function xmlPropertyValue(tag As String, ByRef value As String) As Object
        Return value
    End Function

    Public Overridable Sub writeData(fPath As String, Optional append As Boolean = False)
        Dim xmlwriter As New clsXMLwriter(fPath, append)
        writeData(xmlwriter)
        xmlwriter.WriteEndDocument()
    End Sub

    ''' <summary>
    ''' Awards are written in list order; a callback's extra content comes after the last award but
    ''' still inside Awards.
    ''' </summary>
    Public Overridable Sub writeData(xmlwriter As clsXMLwriter)
        With xmlwriter
            .WriteStartElement("Awards")
            For Each cls In _AwardList
                cls.writeData(xmlwriter)
            Next
            If writeDataCallback IsNot Nothing Then
                writeDataCallback(xmlwriter)
            End If

            .WriteEndElement()
        End With

    End Sub
    Friend Overridable Function xmlExportObject(tag As String, obj As Object) As Object
        Return obj
    End Function

    Public Delegate Sub writeDataCallbackDelegate(xmlwriter As clsXMLwriter)

    Public writeDataCallback As writeDataCallbackDelegate


    ''' <summary>
    ''' The backing field is reassigned because the AwardList property is read-only, which replaces
    ''' the whole list with allAwardsList before the export.
    ''' </summary>
    Friend Sub exportAwardsLibrary()
        _AwardList = allAwardsList
        Dim lst = AwardsList
        exportProperties(lst, appFamilyFolder("Awards_Library.xml"), False, False, False)
    End Sub

End Class
