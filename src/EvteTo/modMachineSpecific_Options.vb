Option Compare Text

''' <summary>
''' The options that belong to this machine rather than to the organisation: folders, logos, the
''' keyboard layout, web and debug settings (the servers optPCSServer, optFTPServer and optUseHTTPS
''' of modPCS_Common are read and written here too). Kept in appFamilyFolder("Machine-Specific_options.xml")
''' and written, like the other option files, only where a value differs from its default.
''' </summary>
Public Module modMachineSpecific_Options

    ''' <summary>
    ''' Holds this machine's options in module-level fields that the rest of the program reads
    ''' directly. importMachineSpecific_Options passes each XML element to
    ''' setMachineSpecific_OptionsTags, which converts the text and assigns the matching field.
    ''' exportMachineSpecific_Options writes a MachineSpecific_Options element that holds only the
    ''' fields whose values differ from their defaults. The defaults appear three times, in the
    ''' initializers, in setDefaults and in the export comparisons, so all three must change
    ''' together. A tag missing from a file leaves its field as it was before the read.
    ''' </summary>
    Friend Enum KBlayout
        UK = 0
        US = 1
    End Enum

    Friend optDebug As Boolean = False
    Friend optCheckForUpdates As Boolean = True
    Friend optUpdateSite As String = "www.vendor.example/downloads/"
    Friend optWebTimeout As Integer = 100
    Friend optUseOffice As Boolean = True
    Friend optDeleteDiscarded As Boolean = False
    Friend optDownloadBackupFolder As String = ""
    Friend optRemoveDB As Integer = 0
    Friend optRecoveryFolder As String = ""
    Friend optHTMLFolder As String = ""
    Friend optClubLogo As String = ""
    Friend optClubShowLogo As String = ""
    Friend optKeyboardLayout As KBlayout = KBlayout.UK
    Friend optLastPOtab As Integer = 0
    Friend optLBConstrainAR As Boolean = False
    Friend optDisplayTitleFontSize As Integer = 24
    Friend optSlideShowAutoRun As String = ""
    Friend optSlideShowMusic As String = ""
    Friend optSlideShowPlayMusic As Boolean = False
    Friend optSlideShowLoopMusic As Boolean = False
    ''' <summary>
    ''' The folder that holds the suite's installed utilities (IXRORIO_Utility\VelraRia.exe): Program
    ''' Files (x86) by default, which is empty where the system has none.
    ''' </summary>
    Friend optProgramFilesFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFilesX86)

    ''' <summary>
    ''' Sets only this module's own fields. optPCSServer, optFTPServer and optUseHTTPS are read and
    ''' written here but keep their current values.
    ''' </summary>
    Friend Sub setDefaults()
        optDebug = False
        optCheckForUpdates = True
        optUpdateSite = "www.vendor.example/downloads/"
        optWebTimeout = 100
        optUseOffice = True
        optDeleteDiscarded = False
        optDownloadBackupFolder = ""
        optRemoveDB = 0
        optRecoveryFolder = ""
        optHTMLFolder = ""
        optClubLogo = ""
        optClubShowLogo = ""
        optKeyboardLayout = KBlayout.UK
        optLastPOtab = 0
        optLBConstrainAR = False
        optDisplayTitleFontSize = 24
        optSlideShowAutoRun = ""
        optSlideShowMusic = ""
        optSlideShowPlayMusic = False
        optSlideShowLoopMusic = False
        ' This is computed again from the environment on each call, the same way the initializer
        ' and the export comparison compute it.
        optProgramFilesFolder = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFilesX86)
    End Sub

    ''' <summary>
    ''' Fields are not reset before reading, so calling setDefaults first makes the result depend on
    ''' the file alone.
    ''' </summary>
    Public Sub importMachineSpecific_Options(ByVal fPath As String)
        readXMLFile(fPath, AddressOf setMachineSpecific_OptionsTags, Nothing, optDebug, False)
    End Sub

    Private Function setMachineSpecific_OptionsTags(ByVal tag As String, ByVal value As String, ByVal parms As Dictionary(Of String, String), ByVal debug As Boolean) As Boolean
        ' Outside debug mode, a conversion error from CInt or parseTF jumps to bad_tag, and
        ' badXMLTagMessage decides the return value. Unknown tags fall through the Select and are
        ' accepted silently.
        If Not debug Then On Error GoTo bad_tag
        Select Case tag
            Case "optDebug" : optDebug = parseTF(value)
            Case "optCheckForUpdates" : optCheckForUpdates = parseTF(value)
            Case "optUpdateSite" : optUpdateSite = value
            Case "optPCSServer" : optPCSServer = value
            Case "optFTPServer" : optFTPServer = value
            Case "optUseHTTPS" : optUseHTTPS = parseTF(value)
            Case "optWebTimeout" : optWebTimeout = CInt(value)
            Case "optUseOffice" : optUseOffice = parseTF(value)
            Case "optDeleteDiscarded" : optDeleteDiscarded = parseTF(value)
            Case "optDownloadBackupFolder" : optDownloadBackupFolder = value
            Case "optRemoveDB" : optRemoveDB = CInt(value)
            Case "optRecoveryFolder" : optRecoveryFolder = value
            Case "optHTMLFolder" : optHTMLFolder = value
            Case "optClubLogo" : optClubLogo = value
            Case "optClubShowLogo" : optClubShowLogo = value
            ' The integer goes straight into the enum, so "1" gives US and "0" gives UK. Any other
            ' integer is stored as it is, without a check.
            Case "optKeyboardLayout" : optKeyboardLayout = CInt(value)
            Case "optLastPOtab" : optLastPOtab = CInt(value)
            Case "optLBConstrainAR" : optLBConstrainAR = parseTF(value)
            Case "optDisplayTitleFontSize" : optDisplayTitleFontSize = CInt(value)
            Case "optSlideShowAutoRun" : optSlideShowAutoRun = value
            Case "optSlideShowMusic" : optSlideShowMusic = value
            Case "optSlideShowPlayMusic" : optSlideShowPlayMusic = parseTF(value)
            Case "optSlideShowLoopMusic" : optSlideShowLoopMusic = parseTF(value)
            ' The text is stored as it stands, with no check that the folder exists.
            Case "optProgramFilesFolder" : optProgramFilesFolder = value
        End Select
        Return True
bad_tag:
        Return badXMLTagMessage(tag)
    End Function

    ''' <summary>
    ''' Passing False to clsXMLwriter, as exportProperties does with its append argument, writes the
    ''' file afresh rather than adding to it.
    ''' </summary>
    Public Sub exportMachineSpecific_Options(ByVal fPath As String)
        Dim xw As New clsXMLwriter(fPath, False)
        xw.WriteStartElement("MachineSpecific_Options")
        If optDebug Then xw.WriteElementString("optDebug", "True")
        If Not optCheckForUpdates Then xw.WriteElementString("optCheckForUpdates", "False")
        If optUpdateSite <> "www.vendor.example/downloads/" Then xw.WriteElementString("optUpdateSite", optUpdateSite)
        ' The three server options are compared with literal defaults written here. A server equal
        ' to "server.example" or "ftp.example" is omitted, and on the next read it keeps whatever
        ' value modPCS_Common gave it.
        If optPCSServer <> "server.example" Then xw.WriteElementString("optPCSServer", optPCSServer)
        If optFTPServer <> "ftp.example" Then xw.WriteElementString("optFTPServer", optFTPServer)
        If Not optUseHTTPS Then xw.WriteElementString("optUseHTTPS", "False")
        If optWebTimeout <> 100 Then xw.WriteElementString("optWebTimeout", CStr(optWebTimeout))
        If Not optUseOffice Then xw.WriteElementString("optUseOffice", "False")
        If optDeleteDiscarded Then xw.WriteElementString("optDeleteDiscarded", "True")
        If optDownloadBackupFolder <> "" Then xw.WriteElementString("optDownloadBackupFolder", optDownloadBackupFolder)
        If optRemoveDB <> 0 Then xw.WriteElementString("optRemoveDB", CStr(optRemoveDB))
        If optRecoveryFolder <> "" Then xw.WriteElementString("optRecoveryFolder", optRecoveryFolder)
        If optHTMLFolder <> "" Then xw.WriteElementString("optHTMLFolder", optHTMLFolder)
        If optClubLogo <> "" Then xw.WriteElementString("optClubLogo", optClubLogo)
        If optClubShowLogo <> "" Then xw.WriteElementString("optClubShowLogo", optClubShowLogo)
        ' The enum is written as its number, for example US as "1", which the CInt at the import
        ' reads back.
        If optKeyboardLayout <> KBlayout.UK Then xw.WriteElementString("optKeyboardLayout", CStr(CInt(optKeyboardLayout)))
        If optLastPOtab <> 0 Then xw.WriteElementString("optLastPOtab", CStr(optLastPOtab))
        If optLBConstrainAR Then xw.WriteElementString("optLBConstrainAR", "True")
        If optDisplayTitleFontSize <> 24 Then xw.WriteElementString("optDisplayTitleFontSize", CStr(optDisplayTitleFontSize))
        If optSlideShowAutoRun <> "" Then xw.WriteElementString("optSlideShowAutoRun", optSlideShowAutoRun)
        If optSlideShowMusic <> "" Then xw.WriteElementString("optSlideShowMusic", optSlideShowMusic)
        If optSlideShowPlayMusic Then xw.WriteElementString("optSlideShowPlayMusic", "True")
        If optSlideShowLoopMusic Then xw.WriteElementString("optSlideShowLoopMusic", "True")
        ' The comparison uses this machine's folder at export time. A value equal to it is not
        ' written, so the file follows the folder if the installation moves.
        If optProgramFilesFolder <> Environment.GetFolderPath(Environment.SpecialFolder.ProgramFilesX86) Then xw.WriteElementString("optProgramFilesFolder", optProgramFilesFolder)
        ' WriteEndElement closes MachineSpecific_Options before WriteEndDocument finishes the
        ' file.
        xw.WriteEndElement()
        xw.WriteEndDocument()
    End Sub

End Module
