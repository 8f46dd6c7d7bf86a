' Loads and saves trees of clsSection and clsComponent objects as XML. On import, setPropertyTags
' and setPropertyEndTags are handed to the parser in modReadWriteXML, which calls them for each
' element. They keep xmlSection and xmlParent in step, pushing on each Section or Component start
' and popping on its end, so that other tags reach the innermost open object. Export walks the
' objects with clsXMLwriter.
Option Compare Text
Option Explicit On

Imports System.Xml

Module modReadWriteProperties

    Friend SectionList As New List(Of clsSection)
    Private newSection As clsSection = Nothing
    Private newComponent As clsComponent = Nothing

    Friend Function importProperties(fPath As String) As Boolean

        Return readXMLFile(fPath, AddressOf setPropertyTags, AddressOf setPropertyEndTags,
                           optDebug)

    End Function

    Friend Function importFromXMLstring(str As String) As Boolean

        Return importPropertiesFromString(str, AddressOf setPropertyTags, AddressOf setPropertyEndTags,
                                          "", optDebug)


    End Function

    Friend Function setPropertyTags(tag As String, value As String, parms As Dictionary(Of String, String), debug As Boolean) As Boolean

        ' Errors are trapped into badXMLTagMessage only outside debug mode; in debug mode they
        ' propagate from the failing line.
        If Not debug Then On Error GoTo err_Handler

        Select Case tag.ToLower
            Case "pcs_root"
            Case "section"
                ' xmlParent.Peek is the enclosing object, or the Nothing kept at the bottom of the
                ' stack for a top-level section.
                newSection = New clsSection(xmlParent.Peek)
                newSection.Name = getXMLparm(parms, "Name")
                newSection.Seq = parseInt(getXMLparm(parms, "Seq"))
                newSection.Directory = getXMLparm(parms, "Directory")
                newSection.newXMLsection(newSection, xmlParent.Peek)
                xmlSection.Push(tag)
                xmlParent.Push(newSection)
            Case "component"
                newComponent = New clsComponent(xmlParent.Peek)
                newComponent.Name = getXMLparm(parms, "Name")
                newComponent.Seq = parseInt(getXMLparm(parms, "Seq"))
                newComponent.newXMLsection(newComponent, xmlParent.Peek)
                xmlSection.Push(tag)
                xmlParent.Push(newComponent)
            Case Else
                ' Option Compare Text makes these comparisons ignore case, so a pushed "section"
                ' matches "Section". Tags outside any open section are reported as misplaced.
                Select Case If(xmlSection.Count > 0, xmlSection.Peek, Nothing)
                    Case "Section"
                        CType(xmlParent.Peek, clsSection).setXMLTag(tag, value, parms, debug)
                    Case "Component"
                        ' This uses the most recently created component, not the stack top.
                        newComponent.setXMLTag(tag, value, parms, debug)
                    Case Else
                        Return misplacedXMLTagMessage(tag)
                End Select
        End Select

        Return True

' Reached only through On Error, since the normal path returns above.
err_Handler:

        Return badXMLTagMessage(tag)

    End Function

    Friend Sub setPropertyEndTags(tag As String)

        Select Case tag
            Case "Section"
                xmlSection.Pop()
                Dim closedSection As clsSection = CType(xmlParent.Pop(), clsSection)
                ' After the pop, Peek yields the enclosing parent, which endXMLsection receives.
                closedSection.endXMLsection(closedSection, xmlParent.Peek)
            Case "Component"
                xmlSection.Pop()
                xmlParent.Pop()
                newComponent.endXMLsection(newComponent, xmlParent.Peek)
        End Select

    End Sub

    Friend Sub exportProperties(root As Object, Optional ByRef dest As String = "",
                                Optional toString As Boolean = False, Optional append As Boolean = False,
                                Optional addPcsRoot As Boolean = False)

        Dim xml As New clsXMLwriter(dest, append)
        If addPcsRoot Then xml.WriteStartElement("pcs_root")

        ' A single object whose type name begins with the application title writes itself.
        ' Anything else is enumerated and each element is written, both through late-bound calls.
        If root.GetType.ToString.StartsWith(My.Application.Info.Title) Then
            root.writedata(xml)
        Else
            For Each mySection In root
                mySection.writeData(xml)
            Next
        End If

        If addPcsRoot Then xml.WriteEndElement()
        ' When toString is set, dest receives the text instead of a file being written. With
        ' append, the new XML is added after dest's current contents without a second declaration.
        If toString Then
            If Not append Then
                dest = "<?xml version=""1.0"" encoding=""UTF-8""?>"
            End If
            dest &= xml.xml
        Else
            xml.WriteEndDocument()
        End If

    End Sub


End Module
