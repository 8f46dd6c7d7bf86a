''' <summary>
''' Holds Symbol and Code, plus the XML read and write hooks. clsCCY adds sorting and display on
''' top.
''' </summary>
Public Class clsCCYBase
    Public Overridable Property Symbol As String = ""
    Public Overridable Property Code As String = ""

    REM add standard object-level stuff   
    REM specify what object this one's the child of (typically collection can overwrite property with a true object)     
    Public Property parent As Object

    Sub New(Optional parent As Object = Nothing)
        REM add code which should happen on object creation.  
        REM messy but for now parent needs to be reset to "real" parent object by hand after new()
        Me.parent = parent
    End Sub

    REM clone function ... but won't overwrite lists, only add to existing lists
    REM (no cloneable list properties for this class though)
    Friend Function clone(ByVal parent As Object, Optional ByVal children As Boolean = True) As clsCCY
        ' Always builds a clsCCY, even when called on a plain base instance. The children flag is
        ' passed on, but updateFrom does not read it.
        Dim newObj As New clsCCY(parent)
        newObj.updateFrom(Me, children)
        Return newObj
    End Function

    REM updateFrom function ... typically used to clone values but leaves RelID, ActualX, ActualY in curr obj unchanged
    REM this one is genuinely "update from" code - UI classes have an "edit To" function because
    REM (a) they cope with changes by owner Collection (pre-empting CollectionChanged event)
    REM (b) they allow UI components to do some validation
    Friend Sub updateFrom(ByVal obj As Object, Optional ByVal children As Boolean = True)

        REM untyped here but typed in child = tacky but quick - ultimately only exposing selected properties to override will help
        Dim newObj = obj 'direct so types can propagate 
        REM update each property
        REM include secondary keys (generally system handles - but they may add strung to object in their own code)
        REM include primary key - drop to MySelf....
        REM exclude code-dependent props like parents
        With newObj
            ' The backing fields are written directly, so overrides of the Symbol and Code setters
            ' do not run. The source is read late-bound: any object with Symbol and Code members
            ' works, and one without them fails at run time.
            Me._Symbol = .Symbol
            Me._Code = .Code
        End With
    End Sub

    REM set XML property(tag, value) callback ... enables XML-based classes to be subclassed and add attributes not otherwise coded
    REM which aren't XML-dependent - ie some classes will inherit both XML and other read options
    Friend Sub setXMLTag(ByVal tag As String, ByVal value As String, ByVal parms As Dictionary(Of String, String), ByVal debug As Boolean)
        REM for PhotocompResults CCY class (base property name is obviously a scalar)
        Dim val = xmlPropertyValue(tag, value)
    End Sub

    REM xml sing callbacks - should be coded in custom variant, superfluous in base variant
    Public Overridable Sub newXMLsection(ByVal cls As Object, ByVal parent As Object)
        REM add code which should happen on xml new section assuing there are special vars for that - need coding in base variant to work
    End Sub

    REM add code which should happen on xml new section assuing there are special vars for that
    Public Overridable Sub endXMLsection(ByVal cls As Object, ByVal parent As Object)
        REM by default create a sub-object in the parent's list of them
        REM tacky as thinkL some versions of following code translate to - CCYBase.CCYList.Add(1234) - which would crash but always seem to work for now
        REM including parent - ie CCY.CCYList.Add(1234, parent:=CCY)
        parent.CCYList.add(cls)
    End Sub

    ''' <summary>
    ''' Returns the value unchanged. Overrides can convert it per tag before it is stored.
    ''' </summary>
    Public Overridable Function xmlPropertyValue(ByVal tag As String, ByRef value As String) As Object
        REM custom code would add type cast/array etc
        REM default code ignores the tag and bungs 
        Return value
    End Function

    REM add dataname into properties and add code + output routine
    REM typically these procedures are common
    REM each allows for the possibility of extra bespoke add-on data

    REM under current architecture, export function in xml writer calls export (CCY) and passes itself in, 
    REM so we can update xmlWriter to create subfolders on demand to export eg outfolder/CCY/CCY save outside exportCCY function

    Public Overridable Sub writeData(ByVal fPath As String, Optional ByVal append As Boolean = False) REM universal export function
        REM write this element from a separate process
        Dim xmlWriter As New clsXMLwriter(fPath, append)
        ' Opens a writer of its own on fPath, writes this one element, then ends the document.
        writeData(xmlWriter)
        xmlWriter.WriteEndDocument()
    End Sub
    Public Overridable Sub writeData(ByVal xmlwriter As clsXMLwriter)
        REM write this element from a right-justified xmlwriter process - ie not necessarily from an outer xmlwriter.Save() procedure        
        With xmlwriter
            ' Written as a single element: <CCY Symbol="..." Code="...">. Both attributes are
            ' always present, even when empty.
            .WriteStartElement("CCY")
            .WriteAttributeString("Symbol", xmlExportObject("Symbol", _Symbol))
            .WriteAttributeString("Code", xmlExportObject("Code", _Code))

            REM code to add customer properties goes here
            If writeDataCallback IsNot Nothing Then REM custom routine can be very specific - eg to write/save compound property eg CCY=gbp
                ' Runs after the attributes and before the end tag, so whatever it writes lands
                ' inside this CCY element.
                writeDataCallback.Invoke(xmlwriter)
            End If
            .WriteEndElement()
        End With
    End Sub

    REM each object code file in the main ET to have paired clsOBJBase and clsOBJ files - as the "FirstLast has 5 files (and nested classes have additional files
    REM low level classes to have clsOBJ and clsOBJBase - low level implies low level obj only - can't nest classes in base object
    REM add directionality to muni-way interfaces eg xmlWriter

    REM add callback event subscription calls
    Public writeDataCallback As writeDataCallbackDelegate
    REM add callback delegation handles
    Public Delegate Sub writeDataCallbackDelegate(ByVal xmlwriter As clsXMLwriter)
    ''' <summary>
    ''' Identity by default. Overrides can change how a value is rendered before it is written.
    ''' </summary>
    Friend Overridable Function xmlExportObject(ByVal tag As String, ByVal obj As Object) As Object
        REM specify how 1B objects modified for export as xml.  eg bool else "1".
        Return obj
    End Function

End Class
