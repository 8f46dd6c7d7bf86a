Option Compare Text
''' <summary>
''' Offer text in four languages, plus Fee and FeeHome lists held in 1-based VB Collections.
''' </summary>
Public Class clsOfferBase
    Public Overridable Property Text As String = ""
    Public Overridable Property Text_fr As String = ""
    Public Overridable Property Text_de As String = ""
    Public Overridable Property Text_tr As String = ""
    ''' <summary>
    ''' Every instance starts with its own empty collection.
    ''' </summary>
    Public Overridable Property Fee As New Collection
    Public Overridable Property FeeHome As New Collection

    REM add standard object-level stuff   
    REM specify what object this one's the child of (typically collection can overwrite property with a true object)     
    Public Property parent As Object

    REM this is business logic rather than data
    Friend Function getText() As String
        ' Fallback order is Text, Text_tr, Text_fr, Text_de. It returns "" when all are empty, and
        ' a Nothing value counts as empty here.
        If Text <> "" Then
            getText = Text
        ElseIf Text_tr <> "" Then
            getText = Text_tr
        ElseIf Text_fr <> "" Then
            getText = Text_fr
        ElseIf Text_de <> "" Then
            getText = Text_de
        Else
            getText = ""
        End If

    End Function

    Sub New(Optional parent As Object = Nothing)
        REM add code which should happen on object creation.  
        REM messy but for now parent needs to be reset to "real" parent object by hand after new()
        Me.parent = parent
    End Sub

    REM clone function
    Friend Function clone(ByVal parent As Object, Optional ByVal children As Boolean = True) As clsOffer
        ' Always builds a clsOffer with the given parent. The children flag is passed on, but
        ' updateFrom does not read it.
        Dim newObj As New clsOffer(parent)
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
            Me._Text = .Text
            Me._Text_fr = .Text_fr
            Me._Text_de = .Text_de
            Me._Text_tr = .Text_tr
            ' The collections are copied item by item, so a clone has its own Fee and FeeHome
            ' lists. Adding a fee to one does not change the other.
            Me._Fee = New Collection
            For Each o In .Fee
                Me._Fee.Add(o)
            Next
            Me._FeeHome = New Collection
            For Each o In .FeeHome
                Me._FeeHome.Add(o)
            Next
        End With
    End Sub

    REM set XML property(tag, value) callback ... enables XML-based classes to be subclassed and add attributes not otherwise coded
    REM which aren't XML-dependent - ie some classes will inherit both XML and other read options
    REM NB create setXMLTag callback on newXMLsection event (not endXMLsection) so we can do stuff with attributes (before sub-elements)
    REM children become properties of a new element of the parent object. 
    REM We need to pass the parent in as the context for the new element -
    REM the element ends up as a member of the parent's object list
    Friend Sub setXMLTag(ByVal tag As String, ByVal value As String, ByVal parms As Dictionary(Of String, String), ByVal debug As Boolean)
        REM for PhotocompResults Offer class
        Dim val = xmlPropertyValue(tag, value)

        With Me
            ' Under Option Compare Text the tags match regardless of case. Unknown tags are
            ' ignored. A repeated text tag overwrites the earlier value, while repeated Fee or
            ' FeeHome tags append in order.
            Select Case tag ' top-level tags with custom code
                Case "Text"
                    ._Text = val
                Case "Text_fr"
                    ._Text_fr = val
                Case "Text_de"
                    ._Text_de = val
                Case "Text_tr"
                    ._Text_tr = val
                Case "Fee"
                    ._Fee.Add(val)
                Case "FeeHome"
                    ._FeeHome.Add(val)
            End Select
        End With
    End Sub

    REM xml sing callbacks - should be coded in custom variant, superfluous in base variant
    Public Overridable Sub newXMLsection(ByVal cls As Object, ByVal parent As Object)
        REM add code which should happen on xml new section assuing there are special vars for that - need coding in base variant to work
    End Sub

    REM add code which should happen on xml new section assuing there are special vars for that
    Public Overridable Sub endXMLsection(ByVal cls As Object, ByVal parent As Object)
        REM by default create a sub-object in the parent's list of them
        REM tacky as thinkL some versions of following code translate to - OfferBase.OfferList.Add(1234) - which would crash but always seem to work for now
        REM including parent - ie Offer.OfferList.Add(1234, parent:=Offer)
        parent.OfferList.add(cls)
    End Sub

    ''' <summary>
    ''' Returns the value unchanged. Overrides can convert it per tag before setXMLTag stores it.
    ''' </summary>
    Public Overridable Function xmlPropertyValue(ByVal tag As String, ByRef value As String) As Object
        REM custom code would add type cast/array etc
        REM default code ignores the tag and bungs 
        Return value
    End Function

    REM add dataname into properties and add code + output routine
    REM typically these procedures are common
    REM each allows for the possibility of extra bespoke add-on data

    REM under current architecture, export function in xml writer calls export (Offer) and passes itself in, 
    REM so we can update xmlWriter to create subfolders on demand to export eg outfolder/Offer/Offer save outside export Offer function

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
            .WriteStartElement("Offer")
            ' Empty texts are omitted. On reading back, those properties keep their default "".
            If _Text <> "" Then .WriteElementString("Text", xmlExportObject("Text", _Text))
            If _Text_fr <> "" Then .WriteElementString("Text_fr", xmlExportObject("Text_fr", _Text_fr))
            If _Text_de <> "" Then .WriteElementString("Text_de", xmlExportObject("Text_de", _Text_de))
            If _Text_tr <> "" Then .WriteElementString("Text_tr", xmlExportObject("Text_tr", _Text_tr))

            ' One Fee element per collection item, in order. setXMLTag appends them back in the
            ' same order.
            For Each o In _Fee
                .WriteElementString("Fee", xmlExportObject("Fee", o))
            Next

            For Each o In _FeeHome
                .WriteElementString("FeeHome", xmlExportObject("FeeHome", o))
            Next

            REM code to add customer properties goes here
            If writeDataCallback IsNot Nothing Then REM custom routine can be very specific - eg to write/save compound property eg CCY=gbp
                ' Runs after the fees and before the end tag, so whatever it writes lands inside
                ' this Offer element.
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
