''' <summary>
''' Holds one entry's judged outcome: judge ID, climate, division, title, result, comment, an
''' entitlement flag and an owned award sequence. It moves this outcome between instances and XML.
''' The parent slide generator turns JudgeID into the judge's names, and both name properties return
''' "N/A" when no parent is set. setXMLTag stores attribute values after they pass through the
''' xmlPropertyValue hook, and endXMLsection adds the finished result to the parent's
''' resultCollection. writeData writes a Result element with its attributes, then the award
''' sequence, then any writeDataCallback output. Values are read and set through the properties
''' rather than backing fields, so subclass overrides take part.
''' </summary>
Public Class clsResultBase
    Public Overridable Property ID As String = ""
    Public Overridable Property Comment As String = ""
    Public Overridable Property JudgeID As String = ""
    Public Overridable Property SectionClimateGrouping As String = ""
    Public Overridable Property Entitled As Boolean = True
    Public Overridable Property Climate As String = ""
    Public Overridable Property Division As String = ""
    Public Overridable Property Title As String = ""
    Public Overridable Property Result As String = ""

    ''' <summary>
    ''' Created once with this result as its owner; updateFrom copies into this same instance rather
    ''' than replacing it.
    ''' </summary>
    Public ReadOnly Property AwardSequence As New clsAwardSequence(Me)

    Public Property parent As clsSlideGenerator

    Public Sub New(Optional ByVal parent As clsSlideGenerator = Nothing)
        Me.parent = parent
    End Sub

    ''' <summary>
    ''' These four split Division and Climate with strSplit, using index 0 for the first part and 1
    ''' for the second.
    ''' </summary>
    Public ReadOnly Property division1
        Get
            Return strSplit(Me.Division, 0)
        End Get
    End Property
    Public ReadOnly Property division2
        Get
            Return strSplit(Me.Division, 1)
        End Get
    End Property
    Public ReadOnly Property climate1
        Get
            Return strSplit(Me.Climate, 0)
        End Get
    End Property
    Public ReadOnly Property climate2
        Get
            Return strSplit(Me.Climate, 1)
        End Get
    End Property

    ''' <summary>
    ''' With a parent set, JudgeID is looked up in the parent's judgeCollection, and the first and
    ''' last names are joined with one space.
    ''' </summary>
    Public Overridable Property judgeName As String
        Get
            If Me.parent Is Nothing Then
                Return "N/A"
            Else
                With Me.parent.judgeCollection.item(Me.JudgeID)
                    Return .FirstName + " " + .LastName
                End With
            End If
        End Get
        Set(value As String)

        End Set
    End Property

    ''' <summary>
    ''' Delegates to the parent's judgeFullName for this JudgeID.
    ''' </summary>
    Public Overridable Property fullName As String
        Get
            If Me.parent Is Nothing Then
                Return "N/A"
            Else
                Return Me.parent.judgeFullName(Me.JudgeID)
            End If
        End Get
        Set(value As String)

        End Set
    End Property

    Friend Function clone(ByVal parent As clsSlideGenerator, Optional ByVal children As Boolean = True) As clsResult
        Dim retval As New clsResult(parent)
        retval.updateFrom(Me, children)
        Return retval
    End Function

    ''' <summary>
    ''' obj is late-bound, and VB member lookup ignores case, so judgeID and awardSequence match the
    ''' properties.
    ''' </summary>
    Friend Sub updateFrom(ByVal obj As Object, Optional ByVal children As Boolean = True)
        With obj
            Me.ID = .ID
            Me.Comment = .Comment
            Me.JudgeID = .judgeID
            Me.Entitled = .Entitled
            Me.Climate = .Climate
            Me.Division = .Division
            Me.Title = .Title
            Me.Result = .Result
            Me.AwardSequence.updateFrom(.awardSequence)
        End With
    End Sub

    ''' <summary>
    ''' NotEntitled sets Entitled to False whatever its value, and its absence leaves the default
    ''' True.
    ''' </summary>
    Friend Sub setXMLTag(ByVal tag As String, ByVal value As String, ByVal parms As Dictionary(Of String, String), ByVal debug As Boolean)
        Dim obj = Me.xmlPropertyValue(tag, value)
        Select Case tag
            Case "ID" : Me.ID = obj
            Case "Comment" : Me.Comment = obj
            Case "JudgeID" : Me.JudgeID = obj
            Case "NotEntitled" : Me.Entitled = False
            Case "Climate" : Me.Climate = obj
            Case "Division" : Me.Division = obj
            Case "Title" : Me.Title = obj
            Case "Result" : Me.Result = obj
        End Select
    End Sub

    Public Event writeDataCallback(xmlwriter As clsXMLwriter)

    Public Overridable Sub newXMLsection(cls As Object, parent As Object)

    End Sub

    Public Overridable Sub endXMLsection(cls As Object, parent As Object)
        parent.resultCollection.add(cls)
    End Sub

    Public Overridable Function xmlPropertyValue(ByVal tag As String, ByRef value As String)
        Return value
    End Function

    Public Overridable Sub writeData(ByVal fPath As String, Optional ByVal append As Boolean = False)
        Dim xmlwriter As New clsXMLwriter(fPath, append)
        Me.writeData(xmlwriter)
        xmlwriter.WriteEndDocument()
    End Sub

    Public Overridable Sub writeData(ByVal xmlwriter As clsXMLwriter)
        With xmlwriter
            .WriteStartElement("Result")
            .WriteAttributeString("ID", xmlExportObject("ID", Me.ID))
            If Me.Comment <> "" Then .WriteAttributeString("Comment", xmlExportObject("Comment", Me.Comment))
            .WriteAttributeString("JudgeID", xmlExportObject("judgeID", Me.JudgeID))
            ' Entitled is written only as a NotEntitled flag, and only when False; setXMLTag turns
            ' that flag back into False.
            If Me.Entitled = False Then .WriteAttributeString("NotEntitled", "True")
            .WriteAttributeString("Climate", xmlExportObject("Climate", Me.Climate))
            .WriteAttributeString("Division", xmlExportObject("Division", Me.Division))
            .WriteAttributeString("Title", xmlExportObject("Title", Me.Title))
            .WriteAttributeString("Result", xmlExportObject("Result", Me.Result))
            ' The award sequence is written after every attribute, so its output sits inside the
            ' Result element.
            Me.AwardSequence.writeData(xmlwriter)
            RaiseEvent writeDataCallback(xmlwriter)
            .WriteEndElement()
        End With
    End Sub

    Friend Overridable Function xmlExportObject(ByVal tag As String, ByVal obj As Object) As Object
        Return obj
    End Function
End Class
