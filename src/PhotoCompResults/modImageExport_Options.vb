' Holds the image-export settings as module-level variables and moves them to and from an XML
' file. Import passes each element through readXMLFile to setApplication_OptionsTags, which parses
' the text into the matching variable. Export writes mostly values that differ from their initial
' ones. An import therefore sets only the elements present and leaves every other variable at
' whatever value it already holds. The pre and post hooks around both directions contain no code.
Option Compare Text
Option Explicit On
Option Strict On

Imports System.Reflection
Imports System.Xml
Imports System.Drawing.Printing

Public Module modImageExport_Options
    'optEmptySeqHigh: Used in cmdExportImages. Ignore this option here. See comments in cmdExportImages.
    '
    ' All values save to Machine.xml and restore from machine.xml (but see notes for special cases).
    '
    'ImageExport_Options
    Friend optEIbyClass As Boolean = True   'Version 5.0
    Friend optEIimgWidth As Integer = 1400          'SimpleXML value = "1400"
    Friend optEIimgHeight As Integer = 1050         'SimpleXML value = "1050"
    Friend optEIfont As String = "Verdana"  'SimpleXML value = "Arial"
    Friend optEIfontSize As Integer = 20            'SimpleXML value = "24"
    Friend optEIfontBold As Boolean = False         'SimpleXML value = "False"
    Friend optEIshowID As Boolean = False       'SimpleXML value = "False"
    Friend optEIshowName As Boolean = True      'SimpleXML value = "False"
    Friend optEIshowHonours As Boolean = True       'SimpleXML value= "True"
    Friend optEIshowCountry As Boolean = False      'SimpleXML value = "True"
    Friend optEIshowTitle As Boolean = True         'SimpleXML value = "False"
    Friend optEIshowScore As Boolean = False    'SimpleXML value = "False"
    Friend optEIshowAward As Boolean = True     'SimpleXML value = "True"
    Friend optEIshowThumb As Boolean = True       'SimpleXML value = "False"
    Friend optEIcopyright As Boolean = False    'SimpleXML value = "False"
    Friend optEIshowClub As Boolean = False         'SimpleXML value = "True"
    Friend optEIshowClass As Boolean = False        'SimpleXML value = "True"
    Friend optEIbackColour As String = "Black"  'SimpleXML value = "DimGray"
    Friend optEItextColour As String = "White"  'SimpleXML value = "Black"
    Friend optEIkeylineColour As String = "Black"
    Friend optEIseq As Char = "F"c              'SimpleXML value = "High"
    Friend optEIseqCountry As Boolean = False
    Friend optEImaxImages As Integer = 0        'SimpleXML value = "0"
    Friend optEIportraitCaption As Char = "B"c      'SimpleXML value = "Left"
    Friend optEIlandscapeCaption As Char = "B"c
    Friend optEIthumbSize As Integer = 60
    '
    '  Export/import data<
    '
    Public Sub importImageExport_Options(ByVal fPath As String)
        '
        preImport()
        ' Nothing is passed for the parameter dictionary, and optDebug decides whether the handler
        ' traps errors on each tag.
        readXMLFile(fPath, AddressOf setApplication_OptionsTags, Nothing, optDebug, False)
        postImport()
    End Sub
    ''' <summary>
    ''' Called with each element's tag name and text. It returns True when the tag was applied,
    ''' otherwise whatever badXMLTagMessage returns. Outside debug mode, On Error routes any parse
    ''' failure to the same message, so a bad value and an unknown tag are reported alike; in debug
    ''' mode the error propagates.
    ''' </summary>
    Private Function setApplication_OptionsTags(ByVal tag As String, ByVal value As String, ByVal parms As Dictionary(Of String, String), ByVal debug As Boolean) As Boolean
        '
        If Not debug Then On Error GoTo badTag
        ' Option Compare Text makes these matches case-insensitive, so the "optEIClub" element
        ' written by export is accepted by the "optEIclub" case.
        Select Case tag
            ' These are the wrapping elements, so they are accepted with no action.
            Case "ImageExport_Options", "pcs_root"
            '
            'optEIbyClass
            Case "optEIbyClass" : optEIbyClass = parseTF(value)
            'optEIimgWidth
            'optEIimgHeight
            'optEIfont
            Case "optEIimgWidth" : optEIimgWidth = parseInt(value)
            Case "optEIimgHeight" : optEIimgHeight = parseInt(value)
            Case "optEIfont" : optEIfont = value
            Case "optEIfontSize" : optEIfontSize = parseInt(value)
            Case "optEIfontBold" : optEIfontBold = parseTF(value)
            Case "optEIshowID" : optEIshowID = parseTF(value)
            Case "optEIshowName" : optEIshowName = parseTF(value)
            Case "optEIshowHonours" : optEIshowHonours = parseTF(value)
            Case "optEIshowScore" : optEIshowScore = parseTF(value)
            Case "optEIshowThumb" : optEIshowThumb = parseTF(value)
            Case "optEIthumbSize" : optEIthumbSize = parseInt(value)
                '
                'optEIshowTitle
                'optEIshowCountry
                'optEIshowAward
                'optEIcopyright
                'optEIshowClub
            Case "optEIshowTitle" : optEIshowTitle = parseTF(value)
            Case "optEIshowCountry" : optEIshowCountry = parseTF(value)
            Case "optEIshowAward" : optEIshowAward = parseTF(value)
            Case "optEIcopyright" : optEIcopyright = parseTF(value)
            Case "optEIclub" : optEIshowClub = parseTF(value)
            Case "optEIshowClass" : optEIshowClass = parseTF(value)
            '
            'optEIbackColour
            'optEItextColour
            'optEIkeylineColour
            'optEIseq
            'optEImaxImages
            'optEIportraitCaption
            Case "optEIbackColour" : optEIbackColour = value
            Case "optEItextColour" : optEItextColour = value
            Case "optEIkeylineColour" : optEIkeylineColour = value
            ' CChar keeps only the first character of the text, so a stored value of "High" would
            ' become "H".
            Case "optEIseq" : optEIseq = CChar(value)
            Case "optEIseqCountry" : optEIseqCountry = parseTF(value)
            Case "optEImaxImages" : optEImaxImages = parseInt(value)
            ' The element name is spelled "optEIportaitCaption" both here and in the export, so
            ' the two must change together.
            Case "optEIportaitCaption" : optEIportraitCaption = CChar(value)
            Case "optEIlandscapeCaption" : optEIlandscapeCaption = CChar(value)
            Case Else : GoTo badTag
        End Select
        ' Returning here keeps a valid tag from falling through into the badTag label.
        Return True
badTag:
        Return badXMLTagMessage(tag)
    End Function
    ''' <summary>
    ''' Writes a single ImageExport_Options element. Most variables are emitted only when they
    ''' differ from their initial values. Width, height and font size are tested against 0 instead,
    ''' so with their defaults of 1400, 1050 and 20 they are always written.
    ''' </summary>
    Public Sub exportImageExport_Options(ByVal fPath As String)
        '
        preExport()
        '
        Dim xw As New clsXMLwriter(fPath, False)
        xw.WriteStartElement("ImageExport_Options")
        ' Flags that start True are written only as "False", and those that start False only as
        ' "True", so each flag element carries the non-initial value.
        If Not optEIbyClass Then xw.WriteElementString("optEIbyClass", "False")
        If optEIimgWidth <> 0 Then xw.WriteElementString("optEIimgWidth", CStr(optEIimgWidth))
        If optEIimgHeight <> 0 Then xw.WriteElementString("optEIimgHeight", CStr(optEIimgHeight))
        If optEIfont <> "Verdana" Then xw.WriteElementString("optEIfont", optEIfont)
        If optEIfontSize <> 0 Then xw.WriteElementString("optEIfontSize", CStr(optEIfontSize))
        If optEIfontBold Then xw.WriteElementString("optEIfontBold", "True")
        If optEIshowID Then xw.WriteElementString("optEIshowID", "True")
        If Not optEIshowName Then xw.WriteElementString("optEIshowName", "False")
        If Not optEIshowHonours Then xw.WriteElementString("optEIshowHonours", "False")
        If optEIshowScore Then xw.WriteElementString("optEIshowScore", "True")
        If Not optEIshowThumb Then xw.WriteElementString("optEIshowThumb", "False")
        If optEIthumbSize <> 60 Then xw.WriteElementString("optEIthumbSize", CStr(optEIthumbSize))
        If Not optEIshowTitle Then xw.WriteElementString("optEIshowTitle", "False")
        If optEIshowCountry Then xw.WriteElementString("optEIshowCountry", "True")
        If Not optEIshowAward Then xw.WriteElementString("optEIshowAward", "False")
        If optEIcopyright Then xw.WriteElementString("optEIcopyright", "True")
        If optEIshowClub Then xw.WriteElementString("optEIClub", "True")
        If optEIshowClass Then xw.WriteElementString("optEIshowClass", "True")
        If optEIbackColour <> "Black" Then xw.WriteElementString("optEIbackColour", optEIbackColour)
        If optEItextColour <> "White" Then xw.WriteElementString("optEItextColour", optEItextColour)
        If optEIkeylineColour <> "Black" Then xw.WriteElementString("optEIkeylineColour", optEIkeylineColour)
        If optEIseq <> "F"c Then xw.WriteElementString("optEIseq", CStr(optEIseq))
        ' CStr(True) yields "True", the same text used literally for the other flags.
        If optEIseqCountry Then xw.WriteElementString("optEIseqCountry", CStr(optEIseqCountry))
        If optEImaxImages <> 0 Then xw.WriteElementString("optEImaxImages", CStr(optEImaxImages))
        If optEIportraitCaption <> "B"c Then xw.WriteElementString("optEIportaitCaption", CStr(optEIportraitCaption))
        If optEIlandscapeCaption <> "B"c Then xw.WriteElementString("optEIlandscapeCaption", CStr(optEIlandscapeCaption))
        xw.WriteEndElement()
        xw.WriteEndDocument()
        xw = Nothing

        '
        postExport()
    End Sub
    ''' <summary>
    ''' These four hooks run before and after import and export, but contain no code.
    ''' </summary>
    Private Sub preImport()

    End Sub
    Private Sub postImport()

    End Sub
    Private Sub preExport()

    End Sub
    Private Sub postExport()

    End Sub
End Module
