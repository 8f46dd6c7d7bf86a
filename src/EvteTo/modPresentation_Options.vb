' Holds the presentation settings in module-level fields, moves them to and from an XML options
' file, and copies them between those fields and the controls of a host options form. Import hands
' each XML tag to setApplication_OptionsTags and then rebuilds the keypad assignment arrays from
' their comma lists. Export first re-joins those arrays into the lists and then writes only the
' values that differ from their declared defaults. The set routines fill the form from the fields
' and the apply routines validate and copy the form back, all through the late-bound _host, which
' must be assigned through UpdatePresentationOptionsHost first. identifyScreens shows one marker
' window per attached screen and waits, pumping messages, until a second call ends the wait.
' Option Compare Text makes every string comparison here case-insensitive, including the tag
' Select Case.
Option Compare Text

Imports Ookii.Dialogs
Imports System.IO
Imports System.Xml
Imports System.Runtime.InteropServices

Public Module modPresentation_Options
    ''' <summary>
    ''' Options form given through UpdatePresentationOptionsHost. It is kept as Object so that its
    ''' controls (btnTopNbyRank, txtJudgeCount and so on) are reached by late binding. A control
    ''' name that the form lacks fails only at run time, when a With _host block reaches it.
    ''' </summary>
    Private _host As Object
    ''' <summary>
    ''' Windows opened by identifyScreens, one per screen. closeForms closes them and
    ''' identifyScreens clears the collection afterwards. The field stays Nothing until the first
    ''' identify run, which closeForms allows for.
    ''' </summary>
    Private idForms As Collection
    ''' <summary>
    ''' Each initializer here is also the value that exportPresentation_Options compares against and
    ''' that setDefaults restores. Changing a default means changing all three places. If only the
    ''' initializer changes, a value equal to the old default is no longer written, and an import
    ''' then leaves the new default in place.
    ''' </summary>
    Friend optRecovery As Boolean = True
    Friend optTopN As Integer = 3
    Friend optTopNbyRank As Boolean = False
    Friend optTopNbyLimit As Boolean = False
    Friend optShowDelay As Integer = 5
    Friend optBeepOnError As Boolean = True
    Friend optJudgeCount As Integer = 3
    Friend optJudgeMaxScore As Integer = 5
    Friend optJudgeByRound As Boolean = True
    Friend optUnselectedScore As Integer = 0
    Friend optKeypadKeyPadScoring As Boolean = True
    Friend optKeypadInOut As Boolean = True
    Friend optKeypadInOutSpec As Integer = 13
    Friend optKeypadPrompt As Boolean = True
    Friend optKeypadAverageScores As Boolean = False
    Friend optKeypadZero As Boolean = False
    Friend optKeypadAnonScoring As Boolean = True
    Friend optKeypadAutoAdvance As Boolean = False
    ''' <summary>
    ''' Comma-joined form of optKeypadKeyAssignments, used only for the XML file. preExport rebuilds
    ''' it from the array and postImport splits it back. optKeypadScoreList and optKeypadInOutList
    ''' pair with their arrays in the same way.
    ''' </summary>
    Friend optKeypadKeyList As String = ""
    Friend optKeypadScoreList As String = ""
    Friend optKeypadInOutList As String = ""
    Friend optKeyPadAnnounce As String = ""
    Friend optWebScoring As Boolean = False
    Friend optAnnounceDelay As Single = 0
    ''' <summary>
    ''' Startup display choice: "L", "B" or "N", matched to btnShowLogo, btnShowBlack and
    ''' btnShowNothing by setGenStartup and applyGenStartup. Under Option Compare Text a stored "b"
    ''' also selects btnShowBlack.
    ''' </summary>
    Friend optShowAtStartup As String = "L"
    ''' <summary>
    ''' "&amp;null" is stored when the user leaves the startup text blank (see applyGenStartup).
    ''' setGenStartup then leaves txtStartUp untouched rather than showing the marker.
    ''' </summary>
    Friend optStartUpText As String = "&club"
    Friend optSetupImage As String = ""
    Friend optPDIISimageCount As Boolean = False
    Friend optPDIISclock As Boolean = False
    Friend optPDIIStimer As Boolean = False
    Friend optPDICSimageCount As Boolean = True
    Friend optPDICSclock As Boolean = True
    Friend optPDICStimer As Boolean = False
    Friend optBlackIfMissing As Boolean = False
    Friend optPDIAllShowRank As Boolean = False
    Friend optPDIAllShowScore As Boolean = True
    Friend optPDIAllShowTitle As Boolean = True
    Friend optPDIAllShowEntrant As Boolean = False
    Friend optPDIAllShowClub As Boolean = False
    Friend optPDIAllShowFileName As Boolean = False
    Friend optPDIAllShowID As Boolean = False
    ''' <summary>
    ''' Radio index 0, 1 or 2 for the ID, rank and low-rank sequence buttons, as read back by
    ''' setSequence. optPDITopSequence uses the same scale.
    ''' </summary>
    Friend optPDIAllSequence As Integer = 0
    Friend optPDIAllSuperimpose As Boolean = True
    ''' <summary>
    ''' Index into the five fade choices that setFadeLiterals lists. 0 is "Fade in, fade out", and 1
    ''' (the Top default) is "Snap in, Snap out".
    ''' </summary>
    Friend optPDIAllFadeInOut As Integer = 0
    Friend optPDIAllFadeTime As Integer = 5
    ''' <summary>
    ''' -1 stands for the spacebar choice. For -1, setPDIShowAllTab shows an empty hide-after box
    ''' and ticks the spacebar button, and applyPDI stores -1 whenever that button is ticked.
    ''' optPDITopHideTime follows the same rule and defaults to -1.
    ''' </summary>
    Friend optPDIAllHideTime As Integer = 10
    Friend optPDITopShowRank As Boolean = False
    Friend optPDITopShowScore As Boolean = True
    Friend optPDITopShowTitle As Boolean = True
    Friend optPDITopShowEntrant As Boolean = True
    Friend optPDITopShowClub As Boolean = False
    Friend optPDITopShowFileName As Boolean = False
    Friend optPDITopShowID As Boolean = False
    Friend optPDITopSequence As Integer = 3
    Friend optPDITopSuperimpose As Boolean = False
    Friend optPDITopFadeInOut As Integer = 1
    Friend optPDITopFadeTime As Integer = 0
    Friend optPDITopHideTime As Integer = -1
    Friend optPDITopPFcompositeOnly As Boolean = True
    Friend optPDIuseSmartScoring As Boolean = False
    Friend optPDIresizeLargeImage As Boolean = True
    Friend optPDIresizeSmallImage As Boolean = False
    Friend optPDIcolourManage As Boolean = True
    ''' <summary>
    ''' Zero-based indexes into the two-entry screen lists built by setScreenLiterals, so 1 selects
    ''' "Screen 2" and 0 selects "Screen 1". The control and results screens use the same scale.
    ''' </summary>
    Friend optPDIimageScreen As Integer = 1
    Friend optPDIcontrolScreen As Integer = 0
    Friend optPDIresultsScreen As Integer = 1
    Friend optPDIPFcompositeFirst As Boolean = False
    Friend optPDIPFindividualImages As Boolean = True
    Friend optPDIPFcompositeLast As Boolean = True
    Friend optPDIAllowCrop As Boolean = False
    Friend optPDITopNafterScore As Boolean = False
    Friend optPrintImageCount As Boolean = False
    Friend optPrintClock As Boolean = False
    Friend optPrintTimer As Boolean = False
    Friend optPrintUseSmartScoring As Boolean = False
    Friend optPrintPFcompositeFirst As Boolean = False
    Friend optPrintPFindividualImages As Boolean = True
    Friend optPrintPFcompositeLast As Boolean = True
    Friend optPrintTopPFcompositeOnly As Boolean = True
    Friend optLBAssign As Integer = 0
    Friend optLBMaxImagesPerRow As Integer = 6
    Friend optLBShowScoreFromPass As Integer = 0
    Friend optLBShowFullScreen As Boolean = False
    Friend optLBShowEntrant As Boolean = False
    Friend optLBTitleElem As Char = "T"
    Friend optLBRemoveImage As Boolean = False
    Friend optLBResequence As Boolean = True
    Friend optLBNoControl As Boolean = False
    Friend optLBDragDisable As Boolean = False
    Friend optLBFSblack As Boolean = False
    Friend optLBFStitle As Boolean = True
    Friend optUseGenres As Boolean = False
    Friend optPreviewPDI As Boolean = False
    Friend optPreviewAsPDI As Boolean = False
    Friend optOSRspec As Char = "E"
    Friend optPrintScoreFormX As Integer = -1
    Friend optPrintScoreFormY As Integer = -1
    Friend optKeyFormX As Integer = -1
    Friend optKeyFormY As Integer = -1
    Friend optKOscore As Boolean = False
    Friend optAnnounceTitle As Boolean = False
    ''' <summary>
    ''' Working form of the keypad lists. Because these start as {""}, a first export without an
    ''' import makes preExport write "," as the list. A later import splits that back to a
    ''' zero-length array, because empty entries are removed.
    ''' </summary>
    Friend optKeypadKeyAssignments() As String = {""}
    Friend optKeypadScoreAssignments() As String = {""}
    Friend optKeypadInOutAssignments() As String = {""}

    ''' <summary>
    ''' Late-bound window that applyGenStartup asks to refresh its logo text when one is held.
    ''' identifyScreens takes a parameter of the same name, which hides this field inside that
    ''' method.
    ''' </summary>
    Private blackForm As Object = Nothing
    ''' <summary>
    ''' Ends the wait loop in identifyScreens. A second call to identifyScreens while the loop runs
    ''' sets it True. Friend access lets other code in the project end the wait too.
    ''' </summary>
    Friend identifyComplete As Boolean = False

    ''' <summary>
    ''' Runs three steps in fixed order: preImport, the XML read with setApplication_OptionsTags as
    ''' the tag handler, then postImport. postImport must come last because it builds the keypad
    ''' arrays from list strings the read may just have replaced. Options whose tags are absent from
    ''' the file keep the values they held before the call.
    ''' </summary>
    Public Sub importPresentation_Options(ByVal fPath As String)
        preImport()
        readXMLFile(fPath, AddressOf setApplication_OptionsTags, Nothing, optDebug, False)
        postImport()
    End Sub

    ''' <summary>
    ''' Handler for one tag/value pair from the options file. Tags are matched case-insensitively
    ''' because of Option Compare Text. A tag with no matching Case leaves every field unchanged and
    ''' still returns True. Boolean, Integer and Single values go through parseTF, parseInt and
    ''' parseSng, while string options take the raw value.
    ''' </summary>
    Private Function setApplication_OptionsTags(ByVal tag As String, ByVal value As String, _
        ByVal parms As Dictionary(Of String, String), ByVal debug As Boolean) As Boolean
        ' Outside debug mode, a run-time error in any conversion below jumps to badTag, and the
        ' function returns whatever badXMLTagMessage gives for the tag. In debug mode the error is
        ' not trapped here.
        If Not debug Then On Error GoTo badTag
        Select Case tag
            ' The enclosing element that exportPresentation_Options writes around all options; it
            ' carries no value of its own.
            Case "Presentation_Options"
                ' empty tag
            Case "optRecovery" : optRecovery = parseTF(value)
            Case "optTopN" : optTopN = parseInt(value)
            Case "optTopNbyRank" : optTopNbyRank = parseTF(value)
            Case "optTopNbyLimit" : optTopNbyLimit = parseTF(value)
            Case "optShowDelay" : optShowDelay = parseInt(value)
            Case "optBeepOnError" : optBeepOnError = parseTF(value)
            Case "optJudgeCount" : optJudgeCount = parseInt(value)
            Case "optJudgeMaxScore" : optJudgeMaxScore = parseInt(value)
            Case "optJudgeByRound" : optJudgeByRound = parseTF(value)
            Case "optUnselectedScore" : optUnselectedScore = parseInt(value)

            Case "optKeypadKeyPadScoring" : optKeypadKeyPadScoring = parseTF(value)
            Case "optKeypadInOut" : optKeypadInOut = parseTF(value)
            Case "optKeypadInOutSpec" : optKeypadInOutSpec = parseInt(value)
            Case "optKeypadPrompt" : optKeypadPrompt = parseTF(value)
            Case "optKeypadAverageScores" : optKeypadAverageScores = parseTF(value)
            Case "optKeypadZero" : optKeypadZero = parseTF(value)
            Case "optKeypadAnonScoring" : optKeypadAnonScoring = parseTF(value)
            Case "optKeypadAutoAdvance" : optKeypadAutoAdvance = parseTF(value)
            Case "optKeypadKeyList" : optKeypadKeyList = value
            Case "optKeypadScoreList" : optKeypadScoreList = value
            Case "optKeypadInOutList" : optKeypadInOutList = value
            Case "optKeyPadAnnounce" : optKeyPadAnnounce = value
            Case "optWebScoring" : optWebScoring = parseTF(value)
            ' The one Single option, read through parseSng.
            Case "optAnnounceDelay" : optAnnounceDelay = parseSng(value)
            Case "optShowAtStartup" : optShowAtStartup = value
            Case "optStartUpText" : optStartUpText = value
            Case "optSetupImage" : optSetupImage = value
            Case "optPDIISimageCount" : optPDIISimageCount = parseTF(value)
            Case "optPDIISclock" : optPDIISclock = parseTF(value)
            Case "optPDIIStimer" : optPDIIStimer = parseTF(value)
            Case "optPDICSimageCount" : optPDICSimageCount = parseTF(value)
            Case "optPDICSclock" : optPDICSclock = parseTF(value)
            Case "optPDICStimer" : optPDICStimer = parseTF(value)
            Case "optBlackIfMissing" : optBlackIfMissing = parseTF(value)
            Case "optPDIAllShowRank" : optPDIAllShowRank = parseTF(value)
            Case "optPDIAllShowScore" : optPDIAllShowScore = parseTF(value)
            Case "optPDIAllShowTitle" : optPDIAllShowTitle = parseTF(value)
            Case "optPDIAllShowEntrant" : optPDIAllShowEntrant = parseTF(value)
            Case "optPDIAllShowClub" : optPDIAllShowClub = parseTF(value)
            Case "optPDIAllShowFileName" : optPDIAllShowFileName = parseTF(value)
            Case "optPDIAllShowID" : optPDIAllShowID = parseTF(value)
            Case "optPDIAllSequence" : optPDIAllSequence = parseInt(value)
            Case "optPDIAllSuperimpose" : optPDIAllSuperimpose = parseTF(value)
            Case "optPDIAllFadeInOut" : optPDIAllFadeInOut = parseInt(value)
            Case "optPDIAllFadeTime" : optPDIAllFadeTime = parseInt(value)
            Case "optPDIAllHideTime" : optPDIAllHideTime = parseInt(value)
            Case "optPDITopShowRank" : optPDITopShowRank = parseTF(value)
            Case "optPDITopShowScore" : optPDITopShowScore = parseTF(value)
            Case "optPDITopShowTitle" : optPDITopShowTitle = parseTF(value)
            Case "optPDITopShowEntrant" : optPDITopShowEntrant = parseTF(value)
            Case "optPDITopShowClub" : optPDITopShowClub = parseTF(value)
            Case "optPDITopShowFileName" : optPDITopShowFileName = parseTF(value)
            Case "optPDITopShowID" : optPDITopShowID = parseTF(value)
            Case "optPDITopSequence" : optPDITopSequence = parseInt(value)
            Case "optPDITopSuperimpose" : optPDITopSuperimpose = parseTF(value)
            Case "optPDITopFadeInOut" : optPDITopFadeInOut = parseInt(value)
            Case "optPDITopFadeTime" : optPDITopFadeTime = parseInt(value)
            Case "optPDITopHideTime" : optPDITopHideTime = parseInt(value)
            Case "optPDITopPFcompositeOnly" : optPDITopPFcompositeOnly = parseTF(value)
            Case "optPDIuseSmartScoring" : optPDIuseSmartScoring = parseTF(value)
            Case "optPDIresizeLargeImage" : optPDIresizeLargeImage = parseTF(value)
            Case "optPDIresizeSmallImage" : optPDIresizeSmallImage = parseTF(value)
            Case "optPDIcolourManage" : optPDIcolourManage = parseTF(value)
            Case "optPDIimageScreen" : optPDIimageScreen = parseInt(value)
            Case "optPDIcontrolScreen" : optPDIcontrolScreen = parseInt(value)
            Case "optPDIresultsScreen" : optPDIresultsScreen = parseInt(value)
            Case "optPDIPFcompositeFirst" : optPDIPFcompositeFirst = parseTF(value)
            Case "optPDIPFindividualImages" : optPDIPFindividualImages = parseTF(value)
            Case "optPDIPFcompositeLast" : optPDIPFcompositeLast = parseTF(value)
            Case "optPDIAllowCrop" : optPDIAllowCrop = parseTF(value)
            Case "optPDITopNafterScore" : optPDITopNafterScore = parseTF(value)
            Case "optPrintImageCount" : optPrintImageCount = parseTF(value)
            Case "optPrintClock" : optPrintClock = parseTF(value)
            Case "optPrintTimer" : optPrintTimer = parseTF(value)
            Case "optPrintUseSmartScoring" : optPrintUseSmartScoring = parseTF(value)
            Case "optPrintPFcompositeFirst" : optPrintPFcompositeFirst = parseTF(value)
            Case "optPrintPFindividualImages" : optPrintPFindividualImages = parseTF(value)
            Case "optPrintPFcompositeLast" : optPrintPFcompositeLast = parseTF(value)
            Case "optPrintTopPFcompositeOnly" : optPrintTopPFcompositeOnly = parseTF(value)
            Case "optLBAssign" : optLBAssign = parseInt(value)
            Case "optLBMaxImagesPerRow" : optLBMaxImagesPerRow = parseInt(value)
            Case "optLBShowScoreFromPass" : optLBShowScoreFromPass = parseInt(value)

            Case "optLBShowFullScreen" : optLBShowFullScreen = parseTF(value)
            Case "optLBShowEntrant" : optLBShowEntrant = parseTF(value)
            ' Assigning the String to the Char field keeps only its first character, so a value of
            ' "Title" stores "T".
            Case "optLBTitleElem" : optLBTitleElem = value
            Case "optLBRemoveImage" : optLBRemoveImage = parseTF(value)
            Case "optLBResequence" : optLBResequence = parseTF(value)
            Case "optLBNoControl" : optLBNoControl = parseTF(value)
            Case "optLBDragDisable" : optLBDragDisable = parseTF(value)
            Case "optLBFSblack" : optLBFSblack = parseTF(value)
            Case "optLBFStitle" : optLBFStitle = parseTF(value)
            Case "optUseGenres" : optUseGenres = parseTF(value)
            Case "optPreviewPDI" : optPreviewPDI = parseTF(value)
            Case "optPreviewAsPDI" : optPreviewAsPDI = parseTF(value)
            ' The same String-to-Char narrowing as optLBTitleElem: only the first character of the
            ' value is kept.
            Case "optOSRspec" : optOSRspec = value
            Case "optPrintScoreFormX" : optPrintScoreFormX = parseInt(value)
            Case "optPrintScoreFormY" : optPrintScoreFormY = parseInt(value)
            Case "optKeyFormX" : optKeyFormX = parseInt(value)
            Case "optKeyFormY" : optKeyFormY = parseInt(value)
            Case "optKOscore" : optKOscore = parseTF(value)
            Case "optAnnounceTitle" : optAnnounceTitle = parseTF(value)
        End Select
        ' Normal exit. The badTag label below is reached only through the error handler.
        Return True

badTag:
        Return badXMLTagMessage(tag)
    End Function

    ''' <summary>
    ''' Writes a Presentation_Options element containing only the options whose values differ from
    ''' their initializers, so a file written with all defaults holds just the empty element.
    ''' preExport runs first because the keypad list strings are rebuilt from the arrays there.
    ''' Without that step, the file would carry whatever lists were last imported rather than the
    ''' current arrays.
    ''' </summary>
    Public Sub exportPresentation_Options(ByVal fPath As String)
        preExport()
        Dim xmlWriter = New clsXMLwriter(fPath, False)
        xmlWriter.WriteStartElement("Presentation_Options")
        If Not optRecovery Then xmlWriter.WriteElementString("optRecovery", "False")
        ' Integer values are passed straight to WriteElementString and converted to text
        ' implicitly. For example, optTopN = 5 writes an optTopN element containing 5, while the
        ' default 3 writes nothing.
        If optTopN <> 3 Then xmlWriter.WriteElementString("optTopN", optTopN)
        If optTopNbyRank Then xmlWriter.WriteElementString("optTopNbyRank", "True")
        If optTopNbyLimit Then xmlWriter.WriteElementString("optTopNbyLimit", "True")
        If optShowDelay <> 5 Then xmlWriter.WriteElementString("optShowDelay", optShowDelay)
        If Not optBeepOnError Then xmlWriter.WriteElementString("optBeepOnError", "False")
        If optJudgeCount <> 3 Then xmlWriter.WriteElementString("optJudgeCount", optJudgeCount)
        If optJudgeMaxScore <> 5 Then xmlWriter.WriteElementString("optJudgeMaxScore", optJudgeMaxScore)
        If Not optJudgeByRound Then xmlWriter.WriteElementString("optJudgeByRound", "False")
        If optUnselectedScore <> 0 Then xmlWriter.WriteElementString("optUnselectedScore", optUnselectedScore)

        If Not optKeypadKeyPadScoring Then xmlWriter.WriteElementString("optKeypadKeyPadScoring", "False")
        If Not optKeypadInOut Then xmlWriter.WriteElementString("optKeypadInOut", "False")
        If optKeypadInOutSpec <> 13 Then xmlWriter.WriteElementString("optKeypadInOutSpec", optKeypadInOutSpec)
        If Not optKeypadPrompt Then xmlWriter.WriteElementString("optKeypadPrompt", "False")
        If optKeypadAverageScores Then xmlWriter.WriteElementString("optKeypadAverageScores", "True")
        If optKeypadZero Then xmlWriter.WriteElementString("optKeypadZero", "True")
        If Not optKeypadAnonScoring Then xmlWriter.WriteElementString("optKeypadAnonScoring", "False")
        If optKeypadAutoAdvance Then xmlWriter.WriteElementString("optKeypadAutoAdvance", "True")
        ' After preExport these lists end in a comma whenever the array has entries; for example,
        ' {"1","2"} becomes "1,2,". So they are written even for a one-element array holding an
        ' empty string.
        If optKeypadKeyList <> "" Then xmlWriter.WriteElementString("optKeypadKeyList", optKeypadKeyList)
        If optKeypadScoreList <> "" Then xmlWriter.WriteElementString("optKeypadScoreList", optKeypadScoreList)
        If optKeypadInOutList <> "" Then xmlWriter.WriteElementString("optKeypadInOutList", optKeypadInOutList)
        If optKeyPadAnnounce <> "" Then xmlWriter.WriteElementString("optKeyPadAnnounce", optKeyPadAnnounce)
        If optWebScoring Then xmlWriter.WriteElementString("optWebScoring", "True")
        If optAnnounceDelay <> 0 Then xmlWriter.WriteElementString("optAnnounceDelay", optAnnounceDelay)
        If optShowAtStartup <> "L" Then xmlWriter.WriteElementString("optShowAtStartup", optShowAtStartup)
        ' Under Option Compare Text this comparison is case-insensitive, so "&CLUB" counts as the
        ' default and is not written. The blank-text marker "&null" differs from the default and
        ' is written.
        If optStartUpText <> "&club" Then xmlWriter.WriteElementString("optStartUpText", optStartUpText)
        If optSetupImage <> "" Then xmlWriter.WriteElementString("optSetupImage", optSetupImage)
        If optPDIISimageCount Then xmlWriter.WriteElementString("optPDIISimageCount", "True")
        If optPDIISclock Then xmlWriter.WriteElementString("optPDIISclock", "True")
        If optPDIIStimer Then xmlWriter.WriteElementString("optPDIIStimer", "True")
        If Not optPDICSimageCount Then xmlWriter.WriteElementString("optPDICSimageCount", "False")
        If Not optPDICSclock Then xmlWriter.WriteElementString("optPDICSclock", "False")
        If optPDICStimer Then xmlWriter.WriteElementString("optPDICStimer", "True")
        If optBlackIfMissing Then xmlWriter.WriteElementString("optBlackIfMissing", "True")
        If optPDIAllShowRank Then xmlWriter.WriteElementString("optPDIAllShowRank", "True")
        If Not optPDIAllShowScore Then xmlWriter.WriteElementString("optPDIAllShowScore", "False")
        If Not optPDIAllShowTitle Then xmlWriter.WriteElementString("optPDIAllShowTitle", "False")
        If optPDIAllShowEntrant Then xmlWriter.WriteElementString("optPDIAllShowEntrant", "True")
        If optPDIAllShowClub Then xmlWriter.WriteElementString("optPDIAllShowClub", "True")
        If optPDIAllShowFileName Then xmlWriter.WriteElementString("optPDIAllShowFileName", "True")
        If optPDIAllShowID Then xmlWriter.WriteElementString("optPDIAllShowID", "True")
        If optPDIAllSequence <> 0 Then xmlWriter.WriteElementString("optPDIAllSequence", optPDIAllSequence)
        If Not optPDIAllSuperimpose Then xmlWriter.WriteElementString("optPDIAllSuperimpose", "False")
        If optPDIAllFadeInOut <> 0 Then xmlWriter.WriteElementString("optPDIAllFadeInOut", optPDIAllFadeInOut)
        If optPDIAllFadeTime <> 5 Then xmlWriter.WriteElementString("optPDIAllFadeTime", optPDIAllFadeTime)
        If optPDIAllHideTime <> 10 Then xmlWriter.WriteElementString("optPDIAllHideTime", optPDIAllHideTime)
        If optPDITopShowRank Then xmlWriter.WriteElementString("optPDITopShowRank", "True")
        If Not optPDITopShowScore Then xmlWriter.WriteElementString("optPDITopShowScore", "False")
        If Not optPDITopShowTitle Then xmlWriter.WriteElementString("optPDITopShowTitle", "False")
        If Not optPDITopShowEntrant Then xmlWriter.WriteElementString("optPDITopShowEntrant", "False")
        If optPDITopShowClub Then xmlWriter.WriteElementString("optPDITopShowClub", "True")
        If optPDITopShowFileName Then xmlWriter.WriteElementString("optPDITopShowFileName", "True")
        If optPDITopShowID Then xmlWriter.WriteElementString("optPDITopShowID", "True")
        If optPDITopSequence <> 3 Then xmlWriter.WriteElementString("optPDITopSequence", optPDITopSequence)
        If optPDITopSuperimpose Then xmlWriter.WriteElementString("optPDITopSuperimpose", "True")
        If optPDITopFadeInOut <> 1 Then xmlWriter.WriteElementString("optPDITopFadeInOut", optPDITopFadeInOut)
        If optPDITopFadeTime <> 0 Then xmlWriter.WriteElementString("optPDITopFadeTime", optPDITopFadeTime)
        ' The Top hide time defaults to -1 (spacebar), so unlike the All value with its default of
        ' 10, it is written only when a timed hide is chosen.
        If optPDITopHideTime <> -1 Then xmlWriter.WriteElementString("optPDITopHideTime", optPDITopHideTime)
        If Not optPDITopPFcompositeOnly Then xmlWriter.WriteElementString("optPDITopPFcompositeOnly", "False")
        If optPDIuseSmartScoring Then xmlWriter.WriteElementString("optPDIuseSmartScoring", "True")
        If Not optPDIresizeLargeImage Then xmlWriter.WriteElementString("optPDIresizeLargeImage", "False")
        If optPDIresizeSmallImage Then xmlWriter.WriteElementString("optPDIresizeSmallImage", "True")
        If Not optPDIcolourManage Then xmlWriter.WriteElementString("optPDIcolourManage", "False")
        If optPDIimageScreen <> 1 Then xmlWriter.WriteElementString("optPDIimageScreen", optPDIimageScreen)
        If optPDIcontrolScreen <> 0 Then xmlWriter.WriteElementString("optPDIcontrolScreen", optPDIcontrolScreen)
        If optPDIresultsScreen <> 1 Then xmlWriter.WriteElementString("optPDIresultsScreen", optPDIresultsScreen)
        If optPDIPFcompositeFirst Then xmlWriter.WriteElementString("optPDIPFcompositeFirst", "True")
        If Not optPDIPFindividualImages Then xmlWriter.WriteElementString("optPDIPFindividualImages", "False")
        If Not optPDIPFcompositeLast Then xmlWriter.WriteElementString("optPDIPFcompositeLast", "False")
        If optPDIAllowCrop Then xmlWriter.WriteElementString("optPDIAllowCrop", "True")
        If optPDITopNafterScore Then xmlWriter.WriteElementString("optPDITopNafterScore", "True")
        If optPrintImageCount Then xmlWriter.WriteElementString("optPrintImageCount", "True")
        If optPrintClock Then xmlWriter.WriteElementString("optPrintClock", "True")
        If optPrintTimer Then xmlWriter.WriteElementString("optPrintTimer", "True")
        If optPrintUseSmartScoring Then xmlWriter.WriteElementString("optPrintUseSmartScoring", "True")
        If optPrintPFcompositeFirst Then xmlWriter.WriteElementString("optPrintPFcompositeFirst", "True")
        If Not optPrintPFindividualImages Then xmlWriter.WriteElementString("optPrintPFindividualImages", "False")
        If Not optPrintPFcompositeLast Then xmlWriter.WriteElementString("optPrintPFcompositeLast", "False")
        If Not optPrintTopPFcompositeOnly Then xmlWriter.WriteElementString("optPrintTopPFcompositeOnly", "False")
        If optLBAssign <> 0 Then xmlWriter.WriteElementString("optLBAssign", optLBAssign)
        If optLBMaxImagesPerRow <> 6 Then xmlWriter.WriteElementString("optLBMaxImagesPerRow", optLBMaxImagesPerRow)
        If optLBShowScoreFromPass <> 0 Then xmlWriter.WriteElementString("optLBShowScoreFromPass", optLBShowScoreFromPass)
        If optLBShowFullScreen Then xmlWriter.WriteElementString("optLBShowFullScreen", "True")
        If optLBShowEntrant Then xmlWriter.WriteElementString("optLBShowEntrant", "True")
        If optLBTitleElem <> "T" Then xmlWriter.WriteElementString("optLBTitleElem", optLBTitleElem)
        If optLBRemoveImage Then xmlWriter.WriteElementString("optLBRemoveImage", "True")
        If Not optLBResequence Then xmlWriter.WriteElementString("optLBResequence", "False")
        If optLBNoControl Then xmlWriter.WriteElementString("optLBNoControl", "True")
        If optLBDragDisable Then xmlWriter.WriteElementString("optLBDragDisable", "True")
        If optLBFSblack Then xmlWriter.WriteElementString("optLBFSblack", "True")
        If Not optLBFStitle Then xmlWriter.WriteElementString("optLBFStitle", "False")
        If optUseGenres Then xmlWriter.WriteElementString("optUseGenres", "True")
        If optPreviewPDI Then xmlWriter.WriteElementString("optPreviewPDI", "True")
        If optPreviewAsPDI Then xmlWriter.WriteElementString("optPreviewAsPDI", "True")
        If optOSRspec <> "E" Then xmlWriter.WriteElementString("optOSRspec", optOSRspec)
        If optPrintScoreFormX <> -1 Then xmlWriter.WriteElementString("optPrintScoreFormX", optPrintScoreFormX)
        If optPrintScoreFormY <> -1 Then xmlWriter.WriteElementString("optPrintScoreFormY", optPrintScoreFormY)
        If optKeyFormX <> -1 Then xmlWriter.WriteElementString("optKeyFormX", optKeyFormX)
        If optKeyFormY <> -1 Then xmlWriter.WriteElementString("optKeyFormY", optKeyFormY)
        If optKOscore Then xmlWriter.WriteElementString("optKOscore", "True")
        If optAnnounceTitle Then xmlWriter.WriteElementString("optAnnounceTitle", "True")


        ' Closes the Presentation_Options element and then the document. The writer reference is
        ' dropped before postExport runs.
        xmlWriter.WriteEndElement()
        xmlWriter.WriteEndDocument()
        xmlWriter = Nothing
        postExport()
    End Sub

    Private Sub preImport()
    End Sub

    ''' <summary>
    ''' Splits the three comma lists into their assignment arrays. RemoveEmptyEntries drops the
    ''' trailing comma that preExport adds and any doubled commas. For example, "1,,2," gives
    ''' {"1","2"}, and an empty list gives a zero-length array.
    ''' </summary>
    Private Sub postImport()
        Dim splitter() As Char = {","}
        optKeypadKeyAssignments = optKeypadKeyList.Split(splitter, StringSplitOptions.RemoveEmptyEntries)
        optKeypadScoreAssignments = optKeypadScoreList.Split(splitter, StringSplitOptions.RemoveEmptyEntries)
        optKeypadInOutAssignments = optKeypadInOutList.Split(splitter, StringSplitOptions.RemoveEmptyEntries)
    End Sub

    ''' <summary>
    ''' Rebuilds each comma list from its array by appending every entry followed by a comma, so
    ''' {"A","B"} becomes "A,B," and a zero-length array gives "". Every entry is appended as it
    ''' stands, empty ones included, which is why the initial {""} array yields ",".
    ''' </summary>
    Private Sub preExport()
        optKeypadKeyList = ""
        For keyIndex As Integer = 0 To optKeypadKeyAssignments.Length - 1
            optKeypadKeyList = optKeypadKeyList & optKeypadKeyAssignments(keyIndex) & ","
        Next
        optKeypadScoreList = ""
        For scoreIndex As Integer = 0 To optKeypadScoreAssignments.Length - 1
            optKeypadScoreList = optKeypadScoreList & optKeypadScoreAssignments(scoreIndex) & ","
        Next
        optKeypadInOutList = ""
        For inoutIndex As Integer = 0 To optKeypadInOutAssignments.Length - 1
            optKeypadInOutList = optKeypadInOutList & optKeypadInOutAssignments(inoutIndex) & ","
        Next
    End Sub

    Private Sub postExport()
    End Sub

    ''' <summary>
    ''' Must be set before any set or apply routine runs, since all of them reach the form through
    ''' _host. The value is stored as Object, so nothing checks at assignment time that the form has
    ''' the controls those routines use.
    ''' </summary>
    Public WriteOnly Property UpdatePresentationOptionsHost() As Form
        Set(ByVal value As Form)
            _host = value
        End Set
    End Property

    ''' <summary>
    ''' Fills the General tab in three parts. Each part reads the module fields and writes the
    ''' matching controls.
    ''' </summary>
    Private Sub setGeneralTab()
        setGenGeneral()
        setGenStartup()
        setGenAdvanced()
    End Sub

    Private Sub setGenGeneral()
        With _host
            .btnTopNbyRank.Checked = optTopNbyRank
            .btnTopNbyLimit.Checked = optTopNbyLimit
            ' Fills the three screen lists. This must precede the SelectedIndex assignments below,
            ' which would be out of range on an empty list.
            setScreenLiterals()
            .chkBeepOnError.Checked = optBeepOnError
            ' The screen indexes are taken from the module fields.
            .cboImageScreen.SelectedIndex = optPDIimageScreen
            .cboControlScreen.SelectedIndex = optPDIcontrolScreen
            .cboResultsScreen.SelectedIndex = optPDIresultsScreen
            ' Integer fields go into text boxes by implicit conversion to String. applyGenGeneral
            ' converts them back the same way.
            .txtJudgeCount.Text = optJudgeCount
            .txtJudgeMaxScore.Text = optJudgeMaxScore
            .txtUnselectedScore.Text = optUnselectedScore
            .chkKeyPadScoring.Checked = optKeypadKeyPadScoring
            setGeneralTooltips()
        End With
    End Sub

    Private Sub setGenStartup()
        With _host
            ' Each button is ticked only when optShowAtStartup equals its letter, so any other
            ' stored value leaves all three unticked.
            .btnShowLogo.Checked = optShowAtStartup = "L"
            .btnShowBlack.Checked = optShowAtStartup = "B"
            .btnShowNothing.Checked = optShowAtStartup = "N"
            .txtLogo.Text = optClubShowLogo
            ' "&null" marks blank text saved by applyGenStartup. In that case the box keeps
            ' whatever it already holds.
            If optStartUpText.Trim <> "&null" Then
                .txtStartUp.Text = optStartUpText.Trim
            End If
        End With
    End Sub

    Private Sub setGenAdvanced()
        With _host
            .cboKeyboard.SelectedIndex = optKeyboardLayout
            .chkRecovery.Checked = optRecovery
        End With
    End Sub

    ''' <summary>
    ''' Validates the three number boxes and, only if they pass, copies the whole General tab back
    ''' into the fields. The judge count must lie in 1 to 10 and the maximum score in 1 to 100. The
    ''' unselected score is then limited to the range 0 to one less than judge count times maximum
    ''' score.
    ''' </summary>
    Private Sub applyGeneral()
        With _host
            Dim txt As String = .txtJudgeCount.Text
            ' Each check works on a local copy of the box text, which is copied back into the box
            ' afterwards.
            isInvalid(txt, "The number of judges", True, False, False, 1, 10, Nothing, Nothing, False, False, False, False, False, True)
            .txtJudgeCount.Text = txt
            txt = .txtJudgeMaxScore.Text
            isInvalid(txt, "The maximum score per judge", True, False, False, 1, 100, Nothing, Nothing, False, False, False, False, False, False)
            .txtJudgeMaxScore.Text = txt
            ' Integer.Parse below would throw on non-numeric text, so the unselected-score check
            ' runs only while hasError reports no earlier failure.
            If Not hasError Then
                txt = .txtUnselectedScore.Text
                ' Upper bound = judges × maximum score − 1. With the defaults, 3 × 5 − 1 = 14, so
                ' 0 to 14 is accepted and 15 is refused.
                Dim scoreInvalid As Boolean = isInvalid(txt, "The score for unaccepted entries", True, False, False, 0, Integer.Parse(.txtJudgeCount.Text) * Integer.Parse(.txtJudgeMaxScore.Text) - 1, Nothing, Nothing, False, False, False, False, False, False)
                .txtUnselectedScore.Text = txt
                ' The three apply steps run only when this last check passes. Otherwise nothing
                ' from the General tab reaches the fields.
                If Not scoreInvalid Then
                    applyGenGeneral()
                    applyGenStartup()
                    applyGenAdvanced()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Text box values are converted to Integer implicitly, relying on applyGeneral's range checks
    ''' having passed.
    ''' </summary>
    Private Sub applyGenGeneral()
        With _host
            optTopNbyRank = .btnTopNbyRank.Checked
            optTopNbyLimit = .btnTopNbyLimit.Checked
            optBeepOnError = .chkBeepOnError.Checked
            optJudgeCount = .txtJudgeCount.Text
            optJudgeMaxScore = .txtJudgeMaxScore.Text
            optUnselectedScore = .txtUnselectedScore.Text
            optPDIimageScreen = .cboImageScreen.SelectedIndex
            optPDIcontrolScreen = .cboControlScreen.SelectedIndex
            optPDIresultsScreen = .cboResultsScreen.SelectedIndex
            optKeypadKeyPadScoring = .chkKeyPadScoring.Checked
        End With
    End Sub

    Private Sub applyGenStartup()
        With _host
            ' The three radio buttons are tested in turn, so the last ticked one wins. If none is
            ' ticked, the previous letter is kept.
            If .btnShowLogo.Checked Then optShowAtStartup = "L"
            If .btnShowBlack.Checked Then optShowAtStartup = "B"
            If .btnShowNothing.Checked Then optShowAtStartup = "N"
            optClubShowLogo = .txtLogo.Text
            optStartUpText = .txtStartUp.Text.trim
            ' A blank entry is saved as "&null" so that setGenStartup can tell it apart from the
            ' "&club" default.
            If optStartUpText = "" Then optStartUpText = "&null"
            ' When a black window is held, its setLogoText is called late-bound after the new logo
            ' and startup text have been stored.
            If blackForm IsNot Nothing Then blackForm.setLogoText()
        End With
    End Sub

    Private Sub applyGenAdvanced()
        With _host
            optKeyboardLayout = .cboKeyboard.SelectedIndex
            optRecovery = .chkRecovery.Checked
        End With
    End Sub

    ''' <summary>
    ''' Attaches help text to the General tab controls through the form's ToolTip component.
    ''' </summary>
    Private Sub setGeneralTooltips()
        With _host.ToolTip
            .SetToolTip(_host.tabOptions, "Select the type of option you want to change. Click Apply to apply all changes.")
            .SetToolTip(_host.chkBeepOnError, "If ticked, your computer will beep if you enter an invalid score")

            .SetToolTip(_host.lblJudgeCount, "The number of judges")
            .SetToolTip(_host.lblJudgeMaxScore, "The maximum score that each judge can award")
            .SetToolTip(_host.lblUnselectedScore, "The score assigned to entries that are not accepted for the exhibition")
            .SetToolTip(_host.chkKeyPadScoring, "Tick if you want to use keypads to enter scores")
            .SetToolTip(_host.lblKeyPadSet, "Click to set up the key assignments for the keypad(s)")
            .SetToolTip(_host.lblKeyBoard, "Select your keyboard layout")
            .SetToolTip(_host.chkRecovery, "Each time an entry is scored, given a user rank, held back or starred a record is written to a disk file")
            .SetToolTip(_host.cmdRecover, "Restores the scores etc that were written to disk")
        End With
    End Sub

    ''' <summary>
    ''' Fills the three PDI sub-tabs, then enables chkSetDefaults only while currComp is not
    ''' Nothing. So the choice between applying changes to one competition or as future defaults is
    ''' offered only with a competition loaded.
    ''' </summary>
    Private Sub setPDITab()
        setPDIGeneralTab()
        setPDIShowAllTab()
        setPDIShowTopTab()
        _host.chkSetDefaults.Enabled = currComp IsNot Nothing
        setPDITooltips()
    End Sub

    Private Sub setPDIGeneralTab()
        With _host
            .chkResizeLarger.Checked = optPDIresizeLargeImage
            .chkResizeSmaller.Checked = optPDIresizeSmallImage
            .chkColourManage.Checked = optPDIcolourManage
            .chkPDISmartScoring.Checked = optPDIuseSmartScoring
            .chkPDIImgImageCount.Checked = optPDIISimageCount
            .chkPDIImgClock.Checked = optPDIISclock
            .chkPDIImgTimer.Checked = optPDIIStimer
            .chkPDICtlImageCount.Checked = optPDICSimageCount
            .chkPDICtlClock.Checked = optPDICSclock
            .chkPDICtlTimer.Checked = optPDICStimer
            .ToolTip.SetToolTip(.chkSetDefaults, "Untick the box if you want your changes to apply only to this competition" & vbCr & _
                "Leave it ticked if you want these settings to be the default for future PDI competitions")
        End With
    End Sub

    Private Sub setPDIShowAllTab()
        With _host
            ' Adds the five fade choices before SelectedIndex is set below, so indexes 0 to 4 are
            ' valid.
            setFadeLiterals(.cboPDIAllTitleFade)
            .chkPDIAllRank.Checked = optPDIAllShowRank
            .chkPDIAllScore.Checked = optPDIAllShowScore
            .chkPDIAllTitle.Checked = optPDIAllShowTitle
            .chkPDIAllEntrant.Checked = optPDIAllShowEntrant
            .chkPDIAllFileName.Checked = optPDIAllShowFileName
            .chkPDIAllID.Checked = optPDIAllShowID
            ' Exactly one sequence button is ticked for the values 0, 1 and 2. Any other value
            ' leaves all three unticked.
            .btnPDIAllSeqID.Checked = optPDIAllSequence = 0
            .btnPDIAllSeqRank.Checked = optPDIAllSequence = 1
            .btnPDIAllSeqLowRank.Checked = optPDIAllSequence = 2
            ' btnPDIAllShrink shows the opposite of optPDIAllSuperimpose.
            .btnPDIAllShrink.Checked = Not optPDIAllSuperimpose
            .cboPDIAllTitleFade.SelectedIndex = optPDIAllFadeInOut
            .txtPDIAllFadeTime.Text = optPDIAllFadeTime
            ' IIf evaluates both branches and returns Object. The box is blank for -1 and shows
            ' the number otherwise; for example, 10 shows "10".
            .txtPDIAllHideTitleAfter.Text = IIf(optPDIAllHideTime = -1, "", optPDIAllHideTime)
            .btnPDIAllHideSpacebar.Checked = optPDIAllHideTime = -1
        End With
    End Sub

    ''' <summary>
    ''' Same layout as setPDIShowAllTab, reading the Top fields into the Top controls. The Top
    ''' sequence default of 3 lies outside 0 to 2, so with defaults none of the Top sequence buttons
    ''' is ticked.
    ''' </summary>
    Private Sub setPDIShowTopTab()
        With _host
            setFadeLiterals(.cboPDITopTitleFade)
            .chkPDITopRank.Checked = optPDITopShowRank
            .chkPDITopScore.Checked = optPDITopShowScore
            .chkPDITopTitle.Checked = optPDITopShowTitle
            .chkPDITopEntrant.Checked = optPDITopShowEntrant
            .chkPDITopFilename.Checked = optPDITopShowFileName
            .chkPDITopID.Checked = optPDITopShowID
            .btnPDITopSeqID.Checked = optPDITopSequence = 0
            .btnPDITopSeqRank.Checked = optPDITopSequence = 1
            .btnPDITopSeqLowRank.Checked = optPDITopSequence = 2
            .btnPDITopShrink.Checked = Not optPDITopSuperimpose
            .cboPDITopTitleFade.SelectedIndex = optPDITopFadeInOut
            .txtPDITopFadeTime.Text = optPDITopFadeTime
            .txtPDITopHideTitleAfter.Text = IIf(optPDITopHideTime = -1, "", optPDITopHideTime)
            .btnPDITopHideSpacebar.Checked = optPDITopHideTime = -1
        End With
    End Sub

    ''' <summary>
    ''' Copies the general PDI checkboxes and both PDI sub-tabs back into the fields. It first calls
    ''' closeForms, so any identify windows still shown are closed before the values change.
    ''' </summary>
    Private Sub applyPDI()
        closeForms()
        With _host
            optPDIresizeLargeImage = .chkResizeLarger.Checked
            optPDIresizeSmallImage = .chkResizeSmaller.Checked
            optPDIcolourManage = .chkColourManage.Checked
            optPDIuseSmartScoring = .chkPDISmartScoring.Checked
            optPDIISimageCount = .chkPDIImgImageCount.Checked
            optPDIISclock = .chkPDIImgClock.Checked
            optPDIIStimer = .chkPDIImgTimer.Checked
            optPDICSimageCount = .chkPDICtlImageCount.Checked
            optPDICSclock = .chkPDICtlClock.Checked
            optPDICStimer = .chkPDICtlTimer.Checked
            optPDIAllShowRank = .chkPDIAllRank.Checked
            optPDIAllShowScore = .chkPDIAllScore.Checked
            optPDIAllShowTitle = .chkPDIAllTitle.Checked
            optPDIAllShowEntrant = .chkPDIAllEntrant.Checked
            optPDIAllShowFileName = .chkPDIAllFileName.Checked
            optPDIAllShowID = .chkPDIAllID.Checked
            ' setSequence gets the buttons in ID, rank, low-rank order, so its returned position
            ' matches the 0/1/2 scale that setPDIShowAllTab uses.
            optPDIAllSequence = setSequence(.btnPDIAllSeqID, .btnPDIAllSeqRank, .btnPDIAllSeqLowRank)
            ' This value comes from btnPDIAllSuperimpose, while setPDIShowAllTab writes its
            ' opposite to btnPDIAllShrink.
            optPDIAllSuperimpose = .btnPDIAllSuperimpose.Checked
            optPDIAllFadeInOut = .cboPDIAllTitleFade.SelectedIndex
            ' Box text is converted to Integer implicitly here, with no range check in this
            ' method.
            optPDIAllFadeTime = .txtPDIAllFadeTime.Text
            ' A ticked spacebar button stores -1 whatever the box holds. Otherwise the box text
            ' goes through parseInt.
            optPDIAllHideTime = IIf(.btnPDIAllHideSpacebar.Checked, -1, parseInt(.txtPDIAllHideTitleAfter.Text))
            optPDITopShowRank = .chkPDITopRank.Checked
            optPDITopShowScore = .chkPDITopScore.Checked
            optPDITopShowTitle = .chkPDITopTitle.Checked
            optPDITopShowEntrant = .chkPDITopEntrant.Checked
            optPDITopShowFileName = .chkPDITopFilename.Checked
            optPDITopShowID = .chkPDITopID.Checked
            optPDITopSequence = setSequence(.btnPDITopSeqID, .btnPDITopSeqRank, .btnPDITopSeqLowRank)
            optPDITopSuperimpose = .btnPDITopSuperimpose.Checked
            optPDITopFadeInOut = .cboPDITopTitleFade.SelectedIndex
            optPDITopFadeTime = .txtPDITopFadeTime.Text
            optPDITopHideTime = IIf(.btnPDITopHideSpacebar.Checked, -1, parseInt(.txtPDITopHideTitleAfter.Text))
        End With
    End Sub

    ''' <summary>
    ''' Returns the zero-based position of the first ticked button in argument order, or 0 when none
    ''' is ticked. Called with (ID, Rank, LowRank) and Rank ticked, it returns 1. With nothing
    ''' ticked it also returns 0, the same as when the first button is ticked.
    ''' </summary>
    Private Function setSequence(ByVal ParamArray btn() As RadioButton) As Integer
        For btnIndex As Integer = 0 To btn.Length - 1
            If btn(btnIndex).Checked Then
                Return btnIndex
            End If
        Next
        Return 0
    End Function

    Private Sub setPDITooltips()
        With _host.ToolTip
        End With
    End Sub

    ''' <summary>
    ''' Fills the print tab from the image count, clock and timer fields, then attaches its
    ''' tooltips.
    ''' </summary>
    Private Sub setPrintTab()
        setPrintGeneralTab()
        setPrintTooltips()
    End Sub

    Private Sub setPrintGeneralTab()
        With _host
            .chkPrintImageCount.Checked = optPrintImageCount
            .chkPrintClock.Checked = optPrintClock
            .chkPrintTimer.Checked = optPrintTimer
        End With
    End Sub

    ''' <summary>
    ''' Copies only the image count, clock and timer boxes back. The other print fields are not
    ''' touched here.
    ''' </summary>
    Private Sub applyPrint()
        With _host
            optPrintImageCount = .chkPrintImageCount.Checked
            optPrintClock = .chkPrintClock.Checked
            optPrintTimer = .chkPrintTimer.Checked
        End With
    End Sub

    Private Sub setPrintTooltips()
    End Sub

    ''' <summary>
    ''' Appends five fade choices. Their positions 0 to 4 are the values stored in
    ''' optPDIAllFadeInOut and optPDITopFadeInOut, so reordering them would change the meaning of
    ''' values already saved. Items are added to whatever the list already holds.
    ''' </summary>
    Private Sub setFadeLiterals(ByVal cbo As ComboBox)
        With cbo
            .Items.Add("Fade in, fade out")
            .Items.Add("Snap in, Snap out")
            .Items.Add("Fade in, Snap out")
            .Items.Add("Snap in, Fade out")
            .Items.Add("Spacebar")
        End With
    End Sub

    ''' <summary>
    ''' Appends "Screen 1" and "Screen 2" to each of the three screen lists, giving indexes 0 and 1
    ''' when the lists start empty.
    ''' </summary>
    Private Sub setScreenLiterals()
        With _host
            .cboControlScreen.Items.Add("Screen 1")
            .cboControlScreen.Items.Add("Screen 2")
            .cboImageScreen.Items.Add("Screen 1")
            .cboImageScreen.Items.Add("Screen 2")
            .cboResultsScreen.Items.Add("Screen 1")
            .cboResultsScreen.Items.Add("Screen 2")
        End With
    End Sub

    ''' <summary>
    ''' Toggles screen identification through the button text. From "Identify", it shows one window
    ''' per entry in Screen.AllScreens, relabels the button "Hide" and pumps messages until
    ''' identifyComplete turns True. A click that calls this method again while the button reads
    ''' "Hide" takes the Else path and sets the flag, ending the first call's loop, which then
    ''' closes and forgets the windows. Both paths leave the button reading "Identify".
    ''' </summary>
    Friend Sub identifyScreens(ByRef cmd As Button, ByVal blackForm As Object)
        If cmd.Text = "Identify" Then
            idForms = New Collection
            For screenCount As Integer = 0 To Screen.AllScreens.Length - 1
                ' The window given is the first screen's; each further screen gets one of its kind.
                If screenCount > 0 Then blackForm = Activator.CreateInstance(blackForm.GetType())
                idForms.Add(blackForm)
                With blackForm
                    ' screenIndex and identify are set through late binding before Show is called
                    ' on the window.
                    .screenIndex = screenCount
                    .identify = True
                    .Show()
                End With
            Next
            cmd.Text = "Hide"
            ' Reset before waiting, so a True left over from an earlier run does not end this wait
            ' at once.
            identifyComplete = False
            Do Until identifyComplete
                ' Keeps messages flowing while waiting, including the button click that makes the
                ' second call.
                My.Application.DoEvents()
            Loop
            closeForms()
            idForms.Clear()
        Else
            identifyComplete = True
        End If
        ' Reached on both paths. The inner call relabels the button at once, and the outer call
        ' does so again after closing its windows.
        cmd.Text = "Identify"
    End Sub

    ''' <summary>
    ''' Closes each window in idForms, and does nothing before the first identify run. Each entry is
    ''' cast to Form as the loop reaches it.
    ''' </summary>
    Private Sub closeForms()
        If idForms IsNot Nothing Then
            For Each frm As Form In idForms
                frm.Close()
            Next
        End If
    End Sub

    ''' <summary>
    ''' Builds a clsPDIShowOptions from the Top fields when top is True and from the All fields
    ''' otherwise. The fields are read at the time of the call.
    ''' </summary>
    Friend Function setShowOptions(ByVal top As Boolean) As clsPDIShowOptions
        Dim showOptions As New clsPDIShowOptions
        With showOptions
            If top Then
                .showRank = optPDITopShowRank
                .showScore = optPDITopShowScore
                .showTitle = optPDITopShowTitle
                .showEntrant = optPDITopShowEntrant
                .showClub = optPDITopShowClub
                .showFileName = optPDITopShowFileName
                .showID = optPDITopShowID
                .sequence = optPDITopSequence
                .superimpose = optPDITopSuperimpose
                .fadeInOut = optPDITopFadeInOut
                .fadeTime = optPDITopFadeTime
                .hideTime = optPDITopHideTime
            Else
                .showRank = optPDIAllShowRank
                .showScore = optPDIAllShowScore
                .showTitle = optPDIAllShowTitle
                .showEntrant = optPDIAllShowEntrant
                .showClub = optPDIAllShowClub
                .showFileName = optPDIAllShowFileName
                .showID = optPDIAllShowID
                .sequence = optPDIAllSequence
                .superimpose = optPDIAllSuperimpose
                .fadeInOut = optPDIAllFadeInOut
                .fadeTime = optPDIAllFadeTime
                .hideTime = optPDIAllHideTime
            End If
        End With
        Return showOptions
    End Function

    ''' <summary>
    ''' Returns the listed options to the same values as their field initializers. The keypad list
    ''' strings are cleared, but the assignment arrays are left as they are. Since preExport
    ''' rebuilds the lists from the arrays, the arrays are what a later export writes.
    ''' </summary>
    Friend Sub setDefaults()
        optRecovery = True

        optTopN = 3
        optTopNbyRank = False
        optTopNbyLimit = False

        optShowDelay = 5

        optBeepOnError = True

        optJudgeCount = 3
        optJudgeMaxScore = 5
        optJudgeByRound = True

        optUnselectedScore = 0

        optKeypadKeyPadScoring = True
        optKeypadInOut = True
        optKeypadInOutSpec = 13
        optKeypadPrompt = True
        optKeypadAverageScores = False
        optKeypadZero = False
        optKeypadAnonScoring = True
        optKeypadAutoAdvance = False
        optKeypadKeyList = ""
        optKeypadInOutList = ""
        optKeyPadAnnounce = ""
        optShowAtStartup = "L"
        optStartUpText = "&club"
        optSetupImage = ""

        optPDIISimageCount = False
        optPDIISclock = False
        optPDIIStimer = False
        optPDICSimageCount = True
        optPDICSclock = True
        optPDICStimer = False
        optBlackIfMissing = False

        optPDIAllShowRank = False
        optPDIAllShowScore = True
        optPDIAllShowTitle = True
        optPDIAllShowEntrant = False
        optPDIAllShowClub = False
        optPDIAllShowFileName = False
        optPDIAllShowID = False
        optPDIAllSequence = 0
        optPDIAllSuperimpose = True
        optPDIAllFadeInOut = 0
        optPDIAllFadeTime = 5
        optPDIAllHideTime = 10

        optPDITopShowRank = False
        optPDITopShowScore = True
        optPDITopShowTitle = True
        optPDITopShowEntrant = True
        optPDITopShowClub = False
        optPDITopShowFileName = False
        optPDITopShowID = False
        optPDITopSequence = 3
        optPDITopSuperimpose = False
        optPDITopFadeInOut = 1
        optPDITopFadeTime = 0
        optPDITopHideTime = -1
        optPDITopPFcompositeOnly = True
        optPDIuseSmartScoring = False
        optPDIresizeLargeImage = True
        optPDIresizeSmallImage = False
        optPDIcolourManage = True
        optPDIimageScreen = 1
        optPDIcontrolScreen = 0
        optPDIresultsScreen = 1
        optPDIPFcompositeFirst = False
        optPDIPFindividualImages = True
        optPDIPFcompositeLast = True
        optPDIAllowCrop = False
        optPDITopNafterScore = False

        optPrintImageCount = False
        optPrintClock = False
        optPrintTimer = False
        optPrintUseSmartScoring = False
        optPrintPFcompositeFirst = False
        optPrintPFindividualImages = True
        optPrintPFcompositeLast = True
        optPrintTopPFcompositeOnly = True

        optLBAssign = 0
        optLBMaxImagesPerRow = 6
        optLBShowScoreFromPass = 0
        optLBShowFullScreen = False
        optLBTitleElem = "T"
        optLBRemoveImage = False
        optLBResequence = True
        optLBNoControl = False
        optOSRspec = "E"
    End Sub

End Module
