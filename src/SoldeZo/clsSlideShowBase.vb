Option Compare Text
''' <summary>
''' Data class for each slide show to be included in the file
''' </summary>
''' <remarks></remarks>
Public Class clsSlideShowBase

#Region "Properties"
    ' set via XML

    Public Overridable Property Name As String = ""
    Public Overridable Property ShowContinuous As Boolean = False
    Public Overridable Property ShowLoop As Boolean = False
    ''' <summary>
    ''' writeData omits Delay when it is 5. Change this default and the check in writeData together,
    ''' or files read back with the wrong delay.
    ''' </summary>
    Public Overridable Property Delay As Integer = 5 'number seconds for delay between slides (default 5)
    Public Overridable Property ShowEntrant As Boolean = True
    ''' <summary>
    ''' Under Option Compare Text, "True" also counts as the default and is never written. It reads
    ''' back as the lower-case "true".
    ''' </summary>
    Public Overridable Property ShowTitle As String = "true" 'possible values are "true", "false" or "onscreen"
    Public Overridable Property ShowScore As String = "false" 'possible values are "true", "false" or "generic"
    Public Overridable Property ShowAward As String = "true" 'possible values are "true", "false" or "generic"
    Public Overridable Property SlideShowHeader As String = ""
    Public Overridable Property SlideShowFooter As String = ""
    Public Overridable Property Sequence As Integer = 0
    Public Overridable Property PDIonly As Boolean = True
    Public Overridable Property ShowAccOnly As Boolean = True
    ''' <summary>
    ''' Example: "Tahoma|32|NN" is font Tahoma at size 32 with style code NN. writeData compares
    ''' against this exact default, ignoring case.
    ''' </summary>
    Public Overridable Property FontSpec As String = "Tahoma|32|NN" ' Font|fontsize|Styles (BIUS)
    Public Overridable Property FontColour As String = "Black"
    Public Overridable Property FillColour As String = "Silver"
    Public Overridable Property NoHeaders As Boolean = False

    ''' <summary>
    ''' The list is created once and cannot be replaced. updateFrom adds to it and never clears it,
    ''' so copying into a non-empty instance keeps the old entries.
    ''' </summary>
    Public ReadOnly Property SlideShowClassList As New List(Of clsSlideShowClass)

    Public Property parent As Object = Nothing
#End Region

#Region "Methods"
    Public Sub New(Optional parent As Object = Nothing)
        Me.parent = parent
    End Sub

    ''' <summary>
    ''' create a new instance and copy all properties to that instance
    ''' </summary>
    ''' <param name="parent"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function clone(parent As Object, Optional children As Boolean = True) As clsSlideShow
        Dim newObject As New clsSlideShow(parent)
        newObject.updateFrom(Me, children)
        Return newObject
    End Function

    ''' <summary>
    ''' update this object with the properties from a different object
    ''' </summary>
    ''' <param name="obj"></param>
    ''' <remarks></remarks>
    Friend Sub updateFrom(obj As Object, Optional children As Boolean = True)
        Dim c = obj
        Name = c.Name
        ShowContinuous = c.ShowContinuous
        ShowLoop = c.ShowLoop
        Delay = c.Delay
        ShowEntrant = c.ShowEntrant
        ShowTitle = c.ShowTitle
        ShowScore = c.ShowScore
        ShowAward = c.ShowAward
        SlideShowHeader = c.SlideShowHeader
        SlideShowFooter = c.SlideShowFooter
        Sequence = c.Sequence
        PDIonly = c.PDIonly
        ShowAccOnly = c.ShowAccOnly
        FontSpec = c.FontSpec
        FontColour = c.FontColour
        FillColour = c.FillColour
        NoHeaders = c.NoHeaders

        If children Then
            ' Each class entry is cloned into a new object, so the two shows do not share class
            ' objects. Every item must be a clsSlideShowClassBase, or the loop fails at run time.
            For Each ssc As clsSlideShowClassBase In c.SlideShowClassList
                SlideShowClassList.Add(ssc.clone(Me, children))
            Next
        End If
        c = Nothing
    End Sub

    ''' <summary>
    ''' Set attributes of this object from the XML data
    ''' </summary>
    ''' <param name="tag"></param>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Friend Sub setXMLTag(tag As String, value As String, parms As Dictionary(Of String, String), debug As Boolean)
        Dim v As Object = Me.xmlPropertyValue(tag, value)

        ' Matching ignores case under Option Compare Text, and unknown tags are ignored.
        Select Case tag
            Case "ShowContinuous" : ShowContinuous = parseTF(v)
            Case "ShowLoop" : ShowLoop = parseTF(v)
            Case "Delay" : Delay = parseInt(v)
            Case "ShowEntrant" : ShowEntrant = parseTF(v)
            ' ShowTitle, ShowScore and ShowAward are stored as read. Nothing here checks them
            ' against their listed allowed values.
            Case "ShowTitle" : ShowTitle = v
            Case "ShowScore" : ShowScore = v
            Case "ShowAward" : ShowAward = v
            Case "SlideShowHeader" : SlideShowHeader = v
            Case "SlideShowFooter" : SlideShowFooter = v
            Case "Sequence" : Sequence = parseInt(v)
            Case "PDIonly" : PDIonly = parseTF(v)
            Case "ShowAccOnly" : ShowAccOnly = parseTF(v)
            Case "FontSpec" : FontSpec = v
            Case "FontColour" : FontColour = v
            Case "FillColour" : FillColour = v
            Case "NoHeaders" : NoHeaders = parseTF(v)
        End Select
    End Sub

    ''' <summary>
    ''' create a new class instance and set local properties to that instance
    ''' </summary>
    ''' <param name="cls"></param>
    ''' <remarks></remarks>
    Overridable Sub newXMLsection(cls As Object, parent As Object)

    End Sub
    ''' <summary>
    ''' transfer properties of this class (now reading from XML) up to the parent object
    ''' </summary>
    ''' <param name="parent"></param>
    ''' <remarks></remarks>
    Overridable Sub endXMLsection(cls As Object, parent As Object)
        ' parent is late-bound and must expose SlideShowList. Shows are appended in the order they
        ' are read.
        parent.SlideShowList.add(cls)
    End Sub
    ''' <summary>
    ''' Override this procedure if the field in the XML object is to be produced (or calculated)
    ''' Otherwise just return the value being input
    ''' </summary>
    ''' <param name="tag"></param>
    ''' <param name="value"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Overridable Function xmlPropertyValue(tag As String, ByRef value As String) As Object
        Return value
    End Function

    Overridable Sub writeData(fPath As String, Optional append As Boolean = False)
        Dim xmlwriter As New clsXMLwriter(fPath, append)
        writeData(xmlwriter)
        xmlwriter.WriteEndDocument()
    End Sub

    ''' <summary>
    ''' write this XML object only
    ''' </summary>
    ''' <param name="xmlwriter"></param>
    ''' <remarks></remarks>
    Overridable Sub writeData(xmlwriter As clsXMLwriter)
        Dim x = xmlwriter

        x.WriteStartElement("SlideShow")
        x.WriteAttributeString("Name", xmlExportObject("Name", Name))
        If ShowContinuous Then x.WriteElementString("ShowContinuous", "True")
        If ShowLoop Then x.WriteElementString("ShowLoop", "True")
        ' Delay and Sequence are Integers passed where the writer takes a string, so they are
        ' converted at run time.
        If Delay <> 5 Then x.WriteElementString("Delay", xmlExportObject("Delay", Delay))
        If Not ShowEntrant Then x.WriteElementString("ShowEntrant", "False")
        If ShowTitle <> "true" Then x.WriteElementString("ShowTitle", xmlExportObject("ShowTitle", ShowTitle))
        If ShowScore <> "false" Then x.WriteElementString("ShowScore", xmlExportObject("ShowScore", ShowScore))
        If ShowAward <> "true" Then x.WriteElementString("ShowAward", xmlExportObject("ShowAward", ShowAward))
        If SlideShowHeader <> "" Then x.WriteElementString("SlideShowHeader", xmlExportObject("SlideShowHeader", SlideShowHeader))
        If SlideShowFooter <> "" Then x.WriteElementString("SlideShowFooter", xmlExportObject("SlideShowFooter", SlideShowFooter))
        If Sequence <> 0 Then x.WriteElementString("Sequence", xmlExportObject("Sequence", Sequence))
        If Not PDIonly Then x.WriteElementString("PDIonly", "False")
        If Not ShowAccOnly Then x.WriteElementString("ShowAccOnly", "False")
        If FontSpec <> "Tahoma|32|NN" Then x.WriteElementString("FontSpec", xmlExportObject("FontSpec", FontSpec))
        If FontColour <> "Black" Then x.WriteElementString("FontColour", xmlExportObject("FontColour", FontColour))
        If FillColour <> "Silver" Then x.WriteElementString("FillColour", xmlExportObject("FillColour", FillColour))
        If NoHeaders Then x.WriteElementString("NoHeaders", "True")

        ' The class entries are written inside the SlideShow element, in list order, after the
        ' show's own settings and before the callback output.
        For Each ssClass In _SlideShowClassList
            ssClass.writeData(xmlwriter)
        Next

        ' The callback runs before the end element, so its output belongs to this SlideShow.
        If Me.writeDataCallback IsNot Nothing Then
            Me.writeDataCallback(xmlwriter)
        End If

        x.WriteEndElement()

        x = Nothing
    End Sub

    ''' <summary>
    ''' overload this method to test the value in an XML field (or to just return the value)
    ''' </summary>
    ''' <param name="tag"></param>
    ''' <param name="obj"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Overridable Function xmlExportObject(tag As String, obj As Object) As Object
        Return obj
    End Function

    Public Delegate Sub writeDataCallbackDelegate(xmlwriter As clsXMLwriter)
    ''' <summary>
    ''' optional code to be executed during the writeData method 
    ''' </summary>
    Public writeDataCallback As writeDataCallbackDelegate

#End Region

End Class
