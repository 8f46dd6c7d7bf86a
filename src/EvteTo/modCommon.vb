' Shared helpers for a Windows Forms program: application identity and settings folders, crash
' reporting, licence checking, field validation and parsing, name and title formatting, string
' encryption, web page fetching and progress display. setApplication must run first, because
' appGroup, appFamily and appCode name the settings folders, the registry sections that hold the
' licence and the product code the licence is checked against. The routine registered through
' saveOnAbort is what createErrorEmail offers to run after a crash and what WindowsShutdown runs
' without asking. hasError is shared by the validators and stays set until a check is called with
' reset. Option Compare Text makes every =, <>, < and > between strings in this module ignore
' case, and several functions rely on that.
Option Compare Text

Imports Microsoft.Win32
Imports Ookii.Dialogs
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Security.Cryptography
Imports System.IO
Imports System.Reflection
Imports System.ComponentModel
Imports System.Net
Imports System.Net.Mail
Imports System.Drawing.Imaging

Module modCommon
    Friend gfx As Drawing.Graphics
    ''' <summary>
    ''' Set by the label overload of setProgress and read by the label overload of progress to work
    ''' out the remaining time.
    ''' </summary>
    Private startTime As Date
    ''' <summary>
    ''' Sentinel for "no date": parseDate and parseDateEx fall back to it on empty or unparseable
    ''' text, and setValueFromString assigns it for an empty date tag.
    ''' </summary>
    Public Const cNoDate As Date = #12/30/1899# 'used if date has not been set
    Public mustComplete As Boolean = False
    Friend Delegate Sub saveOnAbortDelegate() 'Delegate used in routines called by modCommon that may contains controls that may need to be updated before closedown
    Friend abort As Boolean = False 'used to determine whether a save is required on closedown (if not aborting)
    ''' <summary>
    ''' Cached settings folder. Empty means appCommonFolder builds the default under local
    ''' application data; once set, it is kept for later calls, including calls made while no
    ''' competition is open.
    ''' </summary>
    Friend settingsPath As String = ""
    Public IDlock As New Object
    ''' <summary>
    ''' Sticky validation flag: isInvalidMsg ORs each result into it and isInvalidWebName sets it.
    ''' Only a call with reset clears it, so a form can check many fields and then test it once.
    ''' </summary>
    Public hasError As Boolean = False

#Region "Initialisation"

    Friend appGroup As String = ""
    Friend appFamily As String = ""
    ''' <summary>
    ''' Caption for message boxes and the program name written into error reports.
    ''' </summary>
    Friend appTitle As String = My.Application.Info.Title
    ''' <summary>
    ''' Product code the stored licence must match; only checkProductCode reads it.
    ''' </summary>
    Private appCode As String = ""
    ''' <summary>
    ''' Routine that saves user data when the program is forced to close; Nothing means no save is
    ''' offered.
    ''' </summary>
    Dim _SaveOnAbort As saveOnAbortDelegate = Nothing
    ''' <summary>
    ''' When True, createErrorEmail neither sends a report nor opens a mail link, and the report
    ''' goes straight to the clipboard.
    ''' </summary>
    Dim _SuppressMailto As Boolean = False

    ''' <summary>
    ''' Records the application's identity, registers the abort-save routine and then preloads the
    ''' last competition if there is one. Call it before anything that builds a settings path or
    ''' reads the licence, since those use appGroup, appFamily and appCode.
    ''' </summary>
    Friend Sub setApplication(ByVal pAppGroup As String, ByVal pAppFamily As String, Optional ByVal pAppCode As String = "",
                              Optional ByVal saveOnAbortRoutine As saveOnAbortDelegate = Nothing, Optional suppressMailto As Boolean = False)
        'NB. appCode is only used to check licence info, hence the call to setApplication is sometimes delayed until this is known

        appGroup = pAppGroup
        ' An empty family falls back to the title, so the family folder and the settings section
        ' names are never empty.
        appFamily = IIf(pAppFamily <> "", pAppFamily, appTitle)
        appCode = pAppCode
        ' Always called, so calling setApplication again without a routine clears any routine
        ' registered earlier.
        saveOnAbort(saveOnAbortRoutine, suppressMailto)

        'see if there is a "last" competition
        Dim lastPath As String = getLastCompPath()
        ' When a last competition exists, the competition list is cleared and the file imported.
        ' The path is stored only when the import succeeds, and that line uses currComp, so
        ' importComp must leave the loaded competition there.
        If lastPath <> "" Then
            CompetitionList.Clear()
            If importComp(lastPath) Then
                currComp.CompFilePath = lastPath
            End If
            ' Reset in both outcomes, so no competition is current after this call and
            ' appCommonFolder does not switch to a competition folder yet.
            currComp = Nothing
        End If

    End Sub

    ''' <summary>
    ''' True only when importProperties reports success for the file.
    ''' </summary>
    Friend Function importComp(ByVal fPath As String) As Boolean
        If Not importProperties(fPath) Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Returns the family subfolder of the settings folder, creating it on demand, or a path inside
    ''' it. With appGroup "G", appFamily "F" and no competition folder, item "a.xml" gives
    ''' LocalAppData\G\F\a.xml.
    ''' </summary>
    Friend Function appFamilyFolder(Optional ByVal item As String = "") As String
        Dim fFolder As String = appCommonFolder(appFamily)
        If Not FileIO.FileSystem.DirectoryExists(fFolder) Then FileIO.FileSystem.CreateDirectory(fFolder)
        If item = "" Then
            Return fFolder
        Else
            Return Path.Combine(fFolder, item)
        End If
    End Function

    ''' <summary>
    ''' Resolves the settings folder and combines item with it. An empty item returns the folder
    ''' itself, which is created if missing.
    ''' </summary>
    Friend Function appCommonFolder(Optional ByVal item As String = "") As String
        If settingsPath = "" Then
            settingsPath = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), appGroup)
        End If
        'if the current competition has a specified settings folder path - use it
        If Not currComp Is Nothing AndAlso currComp.Settings <> "" Then
            If FileIO.FileSystem.DirectoryExists(currComp.Settings) Then
                settingsPath = currComp.Settings
            ElseIf FileIO.FileSystem.DirectoryExists(Path.Combine(currComp.directory, "Settings")) Then
                settingsPath = Path.Combine(currComp.directory, "Settings")
            ElseIf FileIO.FileSystem.DirectoryExists(Path.Combine(IO.Path.GetDirectoryName(currComp.directory), "Settings")) Then
                settingsPath = Path.Combine(IO.Path.GetDirectoryName(currComp.directory), "Settings")
            Else
                MsgBox("Settings folder" & vbCr & currComp.Settings & vbCr & "does not exist - using default in /Appdata", , appTitle)
                currComp.Settings = ""
                currComp.save()
            End If
        End If
        'if the folder does not exist create it (it should, but just in case settings folder is input from Comps.xml)
        If Not FileIO.FileSystem.DirectoryExists(settingsPath) Then FileIO.FileSystem.CreateDirectory(settingsPath)
        Return Path.Combine(settingsPath, item)
    End Function

    ''' <summary>
    ''' Unlike appFamilyFolder, always under LocalAppData\appGroup\appFamily, even when a
    ''' competition names its own settings folder.
    ''' </summary>
    Friend Function recentCompsFile() As String
        Return Path.Combine(Path.Combine(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), appGroup), appFamily), "Recent_competitions.xml")
    End Function

    Friend Function getApplicationVersion() As String
        ' Only major, minor and build are shown; the revision number is dropped.
        Return "v" & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build
    End Function

    ''' <summary>
    ''' Ends this program when another process whose name and executable file both start with prefix
    ''' is running. The allowed file, .vshost debugging hosts and names containing "_install" are
    ''' ignored, and with optDebug set it only shows a message.
    ''' </summary>
    Friend Sub checkRunningProcesses(ByVal prefix As String, Optional ByVal allow As String = "")
        ' An allow value without an extension gets ".exe" so it can be compared with the file
        ' name; an empty allow becomes just ".exe".
        If IO.Path.GetExtension(allow) = "" Then allow &= ".exe"
        For Each proc As Process In Process.GetProcesses
            ' Processes are skipped by name, so other running copies of this same program are
            ' never reported. A process that ends while the list is read throws, and is skipped too.
            Try
                If proc.ProcessName <> Process.GetCurrentProcess.ProcessName Then
                    If proc.ProcessName.StartsWith(prefix, StringComparison.OrdinalIgnoreCase) Then
                        Dim fName As String = Path.GetFileName(proc.MainModule.FileName)
                        ' Under Option Compare Text the comparison with allow ignores case.
                        If fName <> allow AndAlso fName.StartsWith(prefix, StringComparison.OrdinalIgnoreCase) AndAlso
                           Not fName.Contains(".vshost") AndAlso Not proc.ProcessName.ToLower.Contains("_install") Then
                            If optDebug Then
                                MsgBox(proc.ProcessName & " is running ")
                            Else
                                MsgBox("You must close " & proc.ProcessName & " before running " & Process.GetCurrentProcess.ProcessName, vbCritical, appTitle)
                                End
                            End If
                        End If
                    End If
                End If
            Catch ex As Exception
                'do nothing - probably an "access denied" warning
            End Try
        Next

    End Sub

#End Region

#Region "File Access"

    ''' <summary>
    ''' Writes txt as UTF-8, replacing or appending. When fileInUse finds the file locked and the
    ''' user chooses Cancel, nothing is written and False is returned.
    ''' </summary>
    Friend Function writeAllText(ByVal fPath As String, ByVal txt As String, Optional ByVal append As Boolean = False) As Boolean
        If fileInUse(fPath, True) Then Return False
        FileIO.FileSystem.WriteAllText(fPath, txt, append, System.Text.Encoding.UTF8)
        Return True
    End Function

    ''' <summary>
    ''' Same check for a FileInfo, by its full path.
    ''' </summary>
    Friend Function fileInUse(ByVal fi As FileInfo, Optional ByVal msg As Boolean = False, Optional ByVal fileExists As Boolean = False) As Boolean
        Return fileInUse(fi.FullName, msg, fileExists)
    End Function

    ''' <summary>
    ''' Detects a lock by trying to open the file. A missing file returns the caller's fileExists
    ''' value (False by default). If the open fails and msg is set, Retry repeats the open and
    ''' Cancel returns True; without msg the exception reaches the caller.
    ''' </summary>
    Friend Function fileInUse(ByVal sFile As String, Optional ByVal msg As Boolean = False, Optional ByVal fileExists As Boolean = False) As Boolean

        If Not File.Exists(sFile) Then Return fileExists

        While True
            Try
                ' The two-argument FileStream constructor asks for read and write access, so the
                ' open fails when another process holds the file in a conflicting way. The file
                ' exists at this point, so OpenOrCreate only opens it.
                Using f As New FileStream(sFile, FileMode.OpenOrCreate)
                    If f.CanWrite Then
                        'no action needed - the file is not "locked for editing"
                    End If
                    f.Close()
                End Using
                GC.Collect()
                Return False
            Catch ex As Exception
                If msg Then
                    ' Only this dialog sends control back round the While loop; Retry tries the
                    ' open again.
                    If MsgBox("The file" & vbCr & sFile & vbCr & "is in use by another program: please close it.", vbRetryCancel, appTitle) = vbCancel Then
                        Return True
                    End If
                Else
                    Throw 'default should cause the program to terminate with an error
                End If
            End Try
        End While
        Return False
    End Function

    ''' <summary>
    ''' Shows a folder picker and returns the chosen folder, or "" on Cancel. The dialog is shown
    ''' again while the selected path names a folder that does not exist.
    ''' </summary>
    Friend Function getFolder(Optional ByVal Description As String = "", Optional ByVal NewFolderButton As Boolean = False,
                              Optional ByVal RootFolder As String = "") As String

        Dim sf As New VistaFolderBrowserDialog
        sf.UseDescriptionForTitle = True
        sf.Description = Description
        sf.ShowNewFolderButton = NewFolderButton
        ' Preselects RootFolder; otherwise the dialog starts at its own default.
        If RootFolder <> "" Then sf.SelectedPath = RootFolder

        Do
            If sf.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                Return ""
            End If
        Loop Until sf.SelectedPath = "" OrElse Directory.Exists(sf.SelectedPath)

        Return sf.SelectedPath

    End Function

    ''' <summary>
    ''' Returns Nothing for an empty or missing path, so callers must test the result before using
    ''' it.
    ''' </summary>
    Public Function getDirectoryInfo(ByVal path As String) As DirectoryInfo
        If path <> "" AndAlso FileIO.FileSystem.DirectoryExists(path) Then
            Return New DirectoryInfo(path)
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Reports whether a path lies in a folder named OneDrive, SkyDrive or Dropbox (any case),
    ''' walking up one folder at a time. For C:\Data\OneDrive\Club\comp.xml the file name is
    ''' dropped, "Club" does not match, then "OneDrive" does, and the message reads "\Club\comp.xml
    ''' must not be on OneDrive".
    ''' </summary>
    Friend Function onOneDrive(ByVal fn As String, Optional msg As Boolean = False) As Boolean
        Dim originalPath As String = fn
        Dim cloudName As String = ""
        ' Anything with an extension is treated as a file and its folder is tested; a folder whose
        ' name contains a dot is treated the same way.
        If Path.GetExtension(fn) <> "" Then fn = Path.GetDirectoryName(fn)
        While fn <> ""
            Dim pos As Integer = fn.LastIndexOf(Path.DirectorySeparatorChar)
            ' Stops once no separator is left, so the first segment, such as a drive, is never
            ' tested.
            If pos = -1 Then Exit While
            Select Case fn.Substring(pos + 1).ToLower
                Case "skydrive", "onedrive"
                    cloudName = "OneDrive"
                Case "dropbox"
                    cloudName = "DropBox"
            End Select
            If cloudName <> "" Then
                ' Cutting at pos plus the cloud name's length plus one drops the path up to and
                ' including the cloud folder. This works because each cloud name has the same
                ' length as the folder names it matches.
                If msg Then MsgBox(originalPath.Substring(pos + cloudName.Length + 1) & " must not be on " & cloudName, vbExclamation, appTitle)
                Return True
            End If
            fn = fn.Substring(0, pos)
        End While
        Return False
    End Function

#End Region

#Region "HandleErrors"

    ''' <summary>
    ''' Replaces both settings; passing Nothing means later errors offer no save and WindowsShutdown
    ''' does nothing.
    ''' </summary>
    Friend Sub saveOnAbort(ByVal saveOnAbortRoutine As saveOnAbortDelegate, Optional ByVal suppressMailto As Boolean = False)
        _SaveOnAbort = saveOnAbortRoutine
        _SuppressMailto = suppressMailto
    End Sub

    ''' <summary>
    ''' Crash report: it offers to run the save routine, asks the user for notes and builds an HTML
    ''' report. The report is then sent directly when online or through a mailto link when not. It
    ''' goes to the clipboard when neither succeeded or when sending is off (debug mode or
    ''' suppressMailto).
    ''' </summary>
    Friend Sub createErrorEmail(ByVal e As Exception)

        closeAllowClose = True

        If Not _SaveOnAbort Is Nothing Then
            ' A failing save routine is caught so that the report still goes ahead.
            If MsgBox(appTitle & " has generated an error and is forced to close." & vbCr & e.Message & vbCr & "Do you want to save any changes you have made", MsgBoxStyle.YesNo, appTitle) = vbYes Then
                Try
                    _SaveOnAbort.Invoke()
                Catch ex As Exception
                    MsgBox("Unable to save the data - sorry", vbInformation, appTitle)
                End Try
            End If
        End If

        ' Section separator; the body uses HTML paragraph tags because sendToLastResort sends it
        ' as HTML.
        Dim br As String = "<p />************<p />"
        Dim add As String = InputBox("Please enter any additional information here -  such as what you were doing at the time the error occurred...",
                                     appTitle, "")
        Dim nameText = optHomeClubName & "   (" & optClubQueryEmail & ")"
        If Not currComp Is Nothing Then nameText &= " - " & currComp.Name
        ' Report layout: club and contact, the user's notes, program version and universal time,
        ' OS and framework details, then the exception text with carriage returns turned into <br>
        ' breaks.
        Dim txt As String = nameText & br & add & br & appTitle & " v" & My.Application.Info.Version.ToString & " at " & Format(Now, "U") & "<p />" _
                          & getSystemVersion() & br & e.ToString.Replace(vbCr, "<br>")

        Dim reportSent As Boolean = False

        ' In debug mode or with suppressMailto, reportSent stays False and the report goes to the
        ' clipboard.
        If Not optDebug AndAlso Not _SuppressMailto Then
            If waitUntilOnline() Then
                Dim attach As New List(Of String)
                ' The competition file is always attached; the entrants file only when it is set
                ' and on disk. An empty path is skipped inside sendToLastResort.
                If Not currComp Is Nothing Then
                    attach.Add(currComp.CompFilePath)
                    If currComp.entrantsFilePath <> "" AndAlso FileIO.FileSystem.FileExists(currComp.entrantsFilePath) Then attach.Add(currComp.entrantsFilePath)
                End If
                reportSent = sendToLastResort(txt.Trim, appTitle & " error", attach)
            Else
                ' Offline route: a mailto link whose body is percent-encoded by encodeChars,
                ' opened by the default mail program.
                Dim em As String = "mailto:support@vendor-support.example?subject=" & appTitle & " error " &
                                "&body=" & encodeChars("Please send this email..." & vbNewLine &
                                "(You may need to start your email program to ensure the message is actually sent.)" & vbNewLine & txt)
                ' The link is cut to at most 2020 characters without splitting a %XX escape. If a
                ' % would be left one or two characters from the end, the cut moves in front of
                ' it: a % at index 2019 gives a cut of 2019, and a % at 2018 gives 2018.
                If em.Length > 2020 Then
                    Dim cutLen As Integer = 2020
                    If em(2019) = "%" Then cutLen = 2019
                    If em(2018) = "%" Then cutLen = 2018
                    em = em.Substring(0, cutLen)
                End If
                Try
                    Process.Start(em)
                    ' True only means the mail program was started, not that the message was sent,
                    ' which is why the body asks the user to send it.
                    reportSent = True
                Catch ex As Exception
                    MsgBox("An error occurred while sending the email" & vbCr & ex.ToString)
                End Try
            End If
        End If

        'if unable to email directly, place the report on the clipboard
        If Not reportSent Then
            ' The full report goes on the clipboard, not the shortened mailto text.
            Clipboard.Clear()
            Clipboard.SetText(txt)
            MsgBox("An error report has been placed on the clipboard. Please paste it into an email message and send it to " & vbCr &
                   "support@vendor-support.example",
                   MsgBoxStyle.OkOnly, appTitle)
        End If

    End Sub

    ''' <summary>
    ''' Sends txt as an HTML mail to a fixed support mailbox (which is also the sender), with each
    ''' non-empty attach path attached. Returns True only when Send completes; any exception shows
    ''' its message and returns False.
    ''' </summary>
    Friend Function sendToLastResort(ByVal txt As String, Optional ByVal subject As String = "", Optional ByVal attach As List(Of String) = Nothing) As Boolean
        Try
            Using myMail As New MailMessage("support@entries-host.example", "support@entries-host.example")

            With myMail
                ' An empty subject uses the current competition's name, so that form needs
                ' currComp set; createErrorEmail always passes a subject.
                .Subject = If(subject = "", currComp.Name & " error", subject)
                .Body = optHomeClubName & "<p>" & txt
                .IsBodyHtml = True

                If Not attach Is Nothing Then
                    For Each attPath As String In attach
                        If attPath <> "" Then .Attachments.Add(New Net.Mail.Attachment(attPath)) 'NB if file does not exist, the error only occurs on sending as the attachments are not streamed until then
                    Next
                End If

            End With

            ' The client comes from postMarkClient and is disposed after sending; the outer Using
            ' disposes the message.
            Using cl As SmtpClient = postMarkClient()
                cl.Send(myMail)
            End Using
            Return True
            End Using

        Catch ex As Exception
            MsgBox("Unable to send email to support - " & vbLf & ex.Message)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Builds an SMTP client from the EmailHost, EmailPort and EmailSSL settings, with explicit
    ''' credentials instead of the Windows login. Setting these properties does not connect, so
    ''' connection problems surface later in Send.
    ''' </summary>
    Friend Function postMarkClient() As SmtpClient
        Dim sc As New SmtpClient
        Try
            With sc
                .Host = EmailHost
                .Port = EmailPort
                .EnableSsl = EmailSSL
                .UseDefaultCredentials = False
                .Credentials = New NetworkCredential("POSTMARK_USERNAME", "POSTMARK_PASSWORD")
            End With
            Return sc
        Catch smtpex As SmtpException
            Clipboard.Clear()
            Clipboard.SetText("VelraRia startup error : " & smtpex.Message)
            MsgBox("An error report has been placed on the clipboard. Please paste it into an email message and send it to " & vbCr & "support@vendor-support.example", MsgBoxStyle.OkOnly, appTitle)
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Builds an SMTP client on port 587 with SSL, with the user name made from usr and a fixed
    ''' mail domain. The password is the Base64 text Encrypt makes from usr and a fixed passphrase,
    ''' so the same name always gives the same password.
    ''' </summary>
    Friend Function HostItClient(ByVal usr As String) As SmtpClient
        Dim sc As New SmtpClient
        Try
            With sc
                .Host = "smtp4.host-it.co.uk"
                .Port = 587
                .EnableSsl = True
                .UseDefaultCredentials = False
                .Credentials = New NetworkCredential(usr & "@entries-host.example", Encrypt(usr, "PASSPHRASE_PLACEHOLDER"))
            End With
            Return sc
        Catch smtpex As SmtpException
            Clipboard.Clear()
            Clipboard.SetText("VelraRia startup error : " & smtpex.Message)
            MsgBox("An error report has been placed on the clipboard. Please paste it into an email message and send it to " & vbCr & "support@vendor-support.example", MsgBoxStyle.OkOnly, appTitle)
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Runs the registered save routine without asking; does nothing when none is registered.
    ''' </summary>
    Friend Sub WindowsShutdown()
        If Not _SaveOnAbort Is Nothing Then _SaveOnAbort.Invoke()
    End Sub


#End Region

#Region "Helper Functions - Data Conversion etc."

    ''' <summary>
    ''' Percent-encodes text for a mailto link. ASCII letters, digits and *(){}[]+-,; pass through
    ''' unchanged; every other character becomes % plus its Asc code in hex, padded to two digits. A
    ''' space (32) becomes %20 and a carriage return (13) becomes %0D.
    ''' </summary>
    Friend Function encodeChars(ByVal txt As String) As String
        Dim res As String = ""
        For i As Integer = 0 To txt.Length - 1
            Dim s As String = txt(i)
            If (s >= "a" And s <= "z") Or
               (s >= "A" And s <= "Z") Or
               (s >= "0" And s <= "9") Or
               "*(){}[]+-,;".Contains(s) Then
                res &= s
            Else
                res &= "%" & IIf(Hex(Asc(s)).Length = 1, "0", "") & Hex(Asc(s))
            End If
        Next
        Return res
    End Function

    ''' <summary>
    ''' Reverses URL encoding: + becomes a space and %XX becomes the character with that hex code,
    ''' with the loop index stepping over the two digits. "a%20b+c" gives "a b c". A % must be
    ''' followed by two characters, or Substring throws.
    ''' </summary>
    Public Function URLDecode(ByVal str As String) As String

        Dim decodedString As String = ""

        For count As Integer = 0 To Len(str) - 1

            If Not str.Substring(count, 1) = "+" Then

                If Not str.Substring(count, 1) = "%" Then
                    decodedString &= str.Substring(count, 1)
                Else
                    decodedString &= Chr(CInt(Val("&h" & str.Substring(count + 1, 2))))
                    count += 2
                End If

            Else

                decodedString &= " "

            End If

        Next

        Return decodedString

    End Function

    ''' <summary>
    ''' Builds a line with the OS name and version, followed by each folder whose name starts with
    ''' "v" under the .NET install root read from the registry. When that registry value is missing,
    ''' only " none" is returned.
    ''' </summary>
    Friend Function getSystemVersion() As String
        Dim netV As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\.NETFramework", "InstallRoot", "")
        Dim txt As String = My.Computer.Info.OSFullName & " v " & My.Computer.Info.OSVersion & " with .net framework "
        If netV = "" Then Return " none"

        Dim dirListing As DirectoryInfo() = getDirectoryInfo(netV).GetDirectories
        For Each dirInfo As DirectoryInfo In dirListing
            If dirInfo.Name.StartsWith("v") Then txt &= " " & dirInfo.Name
        Next
        Return txt
    End Function

#End Region

#Region "Licence Functions"

    ''' <summary>
    ''' Accepts a code of four groups of four characters joined by hyphens. The second group is the
    ''' product code; the licence digits are the third, first and fourth groups in that order, so
    ''' "1111-0000-2222-3333" gives "222211113333". When the code is valid, its first two digits,
    ''' the product code and the other ten digits are saved separately. An invalid code offers OK to
    ''' try again (returning False) or Cancel to end the program.
    ''' </summary>
    Friend Function setLicence(lString As String) As Boolean
        'licence stored in sets of 4 digits

        If lString.Length = 19 AndAlso lString.Substring(4, 1) = "-" AndAlso lString.Substring(9, 1) = "-" AndAlso lString.Substring(14, 1) = "-" Then

            Dim lcs As String = lString.Substring(10, 4) & lString.Substring(0, 4) & lString.Substring(15, 4)
            Dim prodCode As String = lString.Substring(5, 4)

            If checklicence(lcs, prodCode) Then
                ' The digits are split across two settings sections; validlicence joins lFlags and
                ' Licence again to get the same twelve digits.
                SaveSetting(appFamily, "Status", "lFlags", lcs.Substring(0, 2))
                SaveSetting(appFamily, "Status", "pFlags", prodCode)
                SaveSetting(appFamily, "Licence", "Licence", lcs.Substring(2))
                Return True
            End If
        End If
        If MsgBox("This is not a valid licence code : please check and try again.", MsgBoxStyle.OkCancel, appFamily) = vbCancel Then End
        Return False
    End Function

    Friend Function validlicence() As Boolean
        ' GetSetting returns "" for missing values, so a fresh install reaches the empty-licence
        ' branch of checklicence.
        If checklicence(GetSetting(appFamily, "Status", "lFlags", "") & GetSetting(appFamily, "Licence", "Licence", ""), GetSetting(appFamily, "Status", "pFlags", "")) Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Valid when the product code passes and the twelve digits meet four check rules. Each digit i
    ''' is moved to slot licenceHashTable(i). Then, for i from 0 to 3, slot i must equal subIt(slot
    ''' i+4, slot i+8, the i-th digit of "1446"), so slots 0 to 3 act as check digits computed from
    ''' slots 4 to 11.
    ''' </summary>
    Friend Function checklicence(ByVal licence As String, ByVal productCode As String) As Boolean
        If Not checkProductCode(productCode) Then Return False

        Dim reOrdered(11) As Integer
        ' An empty licence writes placeholder values (month, "INVP", year and day) and fails.
        ' After that the settings are no longer empty, so later calls fail on the product code or
        ' the length instead of writing them again.
        If licence = "" Then
            SaveSetting(appFamily, "Status", "lFlags", Format(Now, "MM"))
            SaveSetting(appFamily, "Status", "pFlags", "INVP")
            SaveSetting(appFamily, "Licence", "Licence", Format(Now, "yydd"))
            Return False
        ElseIf licence.Length <> 12 Then
            Return False
        Else
            setLicenceHashTable()
            For i As Integer = 0 To 11
                ' Any non-digit rejects the whole licence; the digit is converted to Integer when
                ' it is stored.
                If Not IsNumeric(licence.Substring(i, 1)) Then Return False
                reOrdered(licenceHashTable(i)) = licence.Substring(i, 1)
            Next
            For i As Integer = 0 To 3
                If reOrdered(i) <> subIt(reOrdered(i + 4), reOrdered(i + 8), Integer.Parse("1446".Substring(i, 1))) Then Return False
            Next
            Return True
        End If
    End Function

    ''' <summary>
    ''' Check digit: (n2 - (n1 + n3)) Mod 10, brought into 0 to 9. VB's Mod keeps the sign of the
    ''' dividend, so a negative result gets 10 added. For example, n1 = 7, n2 = 2, n3 = 1 gives (2 -
    ''' 8) Mod 10 = -6, which is returned as 4.
    ''' </summary>
    Private Function subIt(ByVal n1 As Integer, ByVal n2 As Integer, ByVal n3 As Integer) As String
        Dim t As Integer = (n2 - (n1 + n3)) Mod 10
        Return IIf(t < 0, 10 + t, t)
    End Function

    ''' <summary>
    ''' Position table for checklicence. It holds each of 0 to 11 exactly once, so every slot of
    ''' reOrdered is filled once; it is refilled on every check.
    ''' </summary>
    Friend licenceHashTable(11) As Integer
    Friend Sub setLicenceHashTable()
        licenceHashTable(0) = 5
        licenceHashTable(1) = 7
        licenceHashTable(2) = 2
        licenceHashTable(3) = 10
        licenceHashTable(4) = 4
        licenceHashTable(5) = 0
        licenceHashTable(6) = 8
        licenceHashTable(7) = 6
        licenceHashTable(8) = 9
        licenceHashTable(9) = 11
        licenceHashTable(10) = 3
        licenceHashTable(11) = 1
    End Sub

    ''' <summary>
    ''' A blank code is always accepted, and so is an exact match with appCode. A code starting with
    ''' "6" is accepted when appCode starts with "9"; anything else fails.
    ''' </summary>
    Private Function checkProductCode(ByVal productcode As String) As Boolean
        If productcode.Trim = "" Then Return True
        If productcode = appCode Then Return True
        If productcode.StartsWith("6") AndAlso appCode.StartsWith("9") Then Return True
        Return False
    End Function

#End Region

#Region "Parsing Functions"

    ''' <summary>
    ''' Shows "fldName message" in a box when the field fails and returns True. fld is ByRef, so the
    ''' caller's value is trimmed in place. Dates are checked in the current culture, because
    ''' invariantCulture is passed as False.
    ''' </summary>
    Public Function isInvalid(ByRef fld As String, ByVal fldName As String, Optional ByVal trim As Boolean = True,
                           Optional ByVal numeric As Boolean = False, Optional ByVal vDate As Boolean = False,
                           Optional ByVal min As Object = Nothing, Optional ByVal max As Object = Nothing,
                           Optional ByVal before As Object = Nothing, Optional ByVal after As Object = Nothing,
                           Optional ByVal email As Boolean = False, Optional ByVal web As Boolean = False,
                           Optional ByVal fileName As Boolean = False, Optional ByVal filePath As Boolean = False,
                           Optional ByVal omitted As Boolean = False, Optional ByVal reset As Boolean = False) As Boolean

        Dim msg As String = isInvalidMsg(fld, fldName, trim, numeric, vDate, min, max, before, after,
                                         email, web, fileName, filePath, omitted, reset, False)
        If msg <> "" Then MsgBox(fldName & " " & msg, vbExclamation, appTitle)
        Return (msg <> "")
    End Function

    ''' <param name="invariantCulture">Applies only to dates</param>
    Public Function isInvalidMsg(ByRef fld As String, ByVal fldName As String, Optional ByVal trim As Boolean = True,
                           Optional ByVal numeric As Boolean = False, Optional ByVal vDate As Boolean = False,
                           Optional ByVal min As Object = Nothing, Optional ByVal max As Object = Nothing,
                           Optional ByVal before As Object = Nothing, Optional ByVal after As Object = Nothing,
                           Optional ByVal email As Boolean = False, Optional ByVal web As Boolean = False,
                           Optional ByVal fileName As Boolean = False, Optional ByVal filePath As Boolean = False,
                           Optional ByVal omitted As Boolean = False, Optional ByVal reset As Boolean = False,
                           Optional ByVal invariantCulture As Boolean = False) As String

        ' A Nothing field becomes "", and with trim the trimmed value is written back to the
        ' caller.
        If fld Is Nothing Then fld = ""
        Dim msgNo As Integer = 0
        Dim msg As String = ""
        ' Starts a new round of checks: hasError is cleared before this field is tested.
        If reset Then hasError = False

        If trim Then fld = fld.Trim
        ' An empty field fails only when it is required (omitted False); an empty optional field
        ' skips every other check.
        If fld = "" Then
            If Not omitted Then msgNo = 1
        Else
            ' Only one kind of check runs, chosen in this order: number (numeric, min or max),
            ' date (vDate, before or after), email, web, file name, path. Giving min or max forces
            ' the numeric test.
            If numeric Or min IsNot Nothing Or max IsNot Nothing Then
                If Not IsNumeric(fld) Then msgNo = 2
                If msgNo = 0 AndAlso (min IsNot Nothing Or max IsNot Nothing) Then
                    ' Limits are inclusive and compared with Val. With min 1 and max 10, "12"
                    ' fails and the message reads "must be  greater than or equal to 1 and  less
                    ' than or equal to 10".
                    If Not min Is Nothing AndAlso Val(fld) < min Then msgNo = 2
                    If Not max Is Nothing AndAlso Val(fld) > max Then msgNo = 2
                End If
            ElseIf vDate Or before IsNot Nothing Or after IsNot Nothing Then
                If invariantCulture Then
                    Dim dt As Date
                    Dim cc As System.Globalization.CultureInfo = Globalization.CultureInfo.CurrentCulture
                    If Not Date.TryParse(fld, Globalization.CultureInfo.GetCultureInfo("fr-FR"), Globalization.DateTimeStyles.None, dt) Then msgNo = 3 'there is no result in format dd/mm/yyyy
                Else
                    ' IsDate follows the current culture.
                    If Not IsDate(fld) Then msgNo = 3
                End If
                ' Limits are compared with parseDate, which always reads day before month (en-GB),
                ' whatever culture judged the date valid. A date equal to a limit passes.
                If msgNo = 0 AndAlso Not after Is Nothing AndAlso parseDate(fld) < after Then msgNo = 3
                If msgNo = 0 AndAlso Not before Is Nothing AndAlso parseDate(fld) > before Then msgNo = 3
            ElseIf email Then
                If Not isEmailAddress(fld) Then msgNo = 4
            ElseIf web Then
                If Not isWebAddress(fld) Then msgNo = 4
            ElseIf fileName Then
                ' Both tests run, and the extension test comes last, so a name with bad characters
                ' and no extension reports the missing extension.
                If fld.IndexOfAny(IO.Path.GetInvalidFileNameChars) >= 0 Then msgNo = 5
                If IO.Path.GetExtension(fld) = "" Then msgNo = 6
            ElseIf filePath Then
                If fld.IndexOfAny(IO.Path.GetInvalidPathChars) >= 0 Then msgNo = 5
            End If
        End If

        ' Each text follows the field name, e.g. "Entry fee is required".
        Select Case msgNo
            Case 1
                msg = "is required"
            Case 2
                msg = "must be "
                If min Is Nothing And max Is Nothing Then msg &= " numeric"
                If Not min Is Nothing Then msg &= " greater than or equal to " & min
                If Not min Is Nothing And Not max Is Nothing Then msg &= " and "
                If Not max Is Nothing Then msg &= " less than or equal to " & max
                If omitted Then msg &= " or blank"
            Case 3
                msg = "must be "
                If before Is Nothing And after Is Nothing Then msg &= " a valid date"
                If Not before Is Nothing Then msg &= " before " & before
                If Not before Is Nothing And Not after Is Nothing Then msg &= " and "
                If Not after Is Nothing Then msg &= " after " & after
                If omitted Then msg &= " or blank"
            Case 4
                msg = "is not in a valid format"
            Case 5
                msg = "contains illegal characters"
            Case 6
                msg = "has no file type extension"
        End Select
        ' Only ever turns hasError on; see reset above.
        hasError = hasError Or (msgNo <> 0)

        Return msg

    End Function

    ''' <summary>
    ''' Valid when the trimmed text is not blank, does not end with a dot, parses as a MailAddress,
    ''' and that parsed address equals the trimmed text. A display name in front of angle brackets
    ''' therefore fails.
    ''' </summary>
    Public Function isEmailAddress(ByVal email As String) As Boolean
        Dim eml As String = email.Trim

        If String.IsNullOrWhiteSpace(eml) OrElse eml.EndsWith(".") Then Return False

        Try
            Dim newMail = New System.Net.Mail.MailAddress(email)
            Return (newMail.Address = eml)
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns True when the text has none of &amp; &lt; &gt;. Otherwise it shows a message, sets
    ''' hasError and returns False.
    ''' </summary>
    Friend Function isInvalidWebName(ByVal fld As String, ByVal fldName As String) As Boolean
        Dim ok As Boolean = True
        If fld.Contains("&") Then ok = False
        If fld.Contains("<") Then ok = False
        If fld.Contains(">") Then ok = False
        If Not ok Then
            MsgBox(fldName & " cannot contain the characters & < or >", vbExclamation, appTitle)
            hasError = True
        End If
        Return ok
    End Function

    Friend Function isWebAddress(ByVal fld As String) As Boolean
        fld = fld.Trim
        Dim st As Integer = 0
        If fld.StartsWith("http://", StringComparison.OrdinalIgnoreCase) Then st = 7
        If fld.IndexOf("www.", st, StringComparison.OrdinalIgnoreCase) > 1 Then
            st += 3
        End If
        Return fld.Length > 4 AndAlso fld.IndexOf(".", st) > -1
    End Function

    ''' <summary>
    ''' Empty or non-numeric text gives 0. Int rounds down, so "3.7" gives 3 and "-2.5" gives -3.
    ''' </summary>
    Public Function parseInt(ByVal s As String) As Integer
        If s Is Nothing OrElse s = "" OrElse Not IsNumeric(s) Then Return 0
        Return Int(s)
    End Function

    ''' <summary>
    ''' Both "." and "," are read as the current culture's decimal separator: in a comma culture
    ''' "2.5" becomes "2,5", so the result is 2.5 either way. Text that is still not numeric gives
    ''' 0.
    ''' </summary>
    Public Function parseSng(ByVal s As String) As Single
        If s Is Nothing OrElse s.Trim = "" Then Return 0
        If Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator = "," Then s = s.Replace(".", ",") Else s = s.Replace(",", ".")
        If Not IsNumeric(s) Then Return 0
        Return Single.Parse(s)
    End Function

    ''' <summary>
    ''' Reads the text Point.ToString makes, such as "{X=10,Y=20}". The text is split at the comma;
    ''' "{X=10" loses three characters in front, and "Y=20}" loses two in front and one behind,
    ''' giving 10 and 20. Text without exactly one comma gives (0, 0).
    ''' </summary>
    Public Function parsePoint(ByVal s As String) As Point
        parsePoint = New Point(0, 0)
        Dim values() As String = s.Split(New Char() {","c})
        If values.Length = 2 Then
            parsePoint.X = parseInt(values(0).Substring(3))
            parsePoint.Y = parseInt(values(1).Substring(2, values(1).Length - 3))
        End If
    End Function

    ''' <summary>
    ''' Same layout as parsePoint, with each value read by parseSng.
    ''' </summary>
    Public Function parsePointF(ByVal s As String) As PointF
        parsePointF = New PointF(0, 0)
        Dim values() As String = s.Split(New Char() {","c})
        If values.Length = 2 Then
            parsePointF.X = parseSng(values(0).Substring(3))
            parsePointF.Y = parseSng(values(1).Substring(2, values(1).Length - 3))
        End If
    End Function

    ''' <summary>
    ''' Reads "{Width=10, Height=20}". "{Width=" and "Height=" are seven characters each and the
    ''' trailing brace is dropped, giving 10 and 20. Without exactly one comma the result is 0 by 0.
    ''' </summary>
    Public Function parseSize(ByVal s As String) As Size
        parseSize = New Size(0, 0)
        Dim values() As String = s.Split(New Char() {","c})
        If values.Length = 2 Then
            parseSize.Width = parseInt(values(0).Substring(7))
            parseSize.Height = parseInt(values(1).Trim.Substring(7, values(1).Trim.Length - 8))
        End If
    End Function

    ''' <summary>
    ''' Same layout as parseSize, with each value read by parseSng.
    ''' </summary>
    Public Function parseSizeF(ByVal s As String) As SizeF
        parseSizeF = New SizeF(0, 0)
        Dim values() As String = s.Split(New Char() {","c})
        If values.Length = 2 Then
            parseSizeF.Width = parseSng(values(0).Substring(7))
            parseSizeF.Height = parseSng(values(1).Trim.Substring(7, values(1).Trim.Length - 8))
        End If
    End Function



    Friend Function colourFromName(name As String) As Color
        ' Colours without a known name are stored as their ARGB value in hex.
        Dim c As Color = Color.FromName(name)
        Dim argb As Integer
        ' A name such as "Red" is a known colour and is returned as is. "FF336699" is not, so it
        ' is read as hexadecimal ARGB; other unknown names return the unknown colour from
        ' FromName.
        If Not c.IsKnownColor AndAlso Integer.TryParse(name, Globalization.NumberStyles.HexNumber, Nothing, argb) Then
            Return Color.FromArgb(argb)
        End If
        Return c
    End Function

    ''' <summary>
    ''' Empty text uses cNoDate. The text is always read as en-GB, day before month, and text that
    ''' fails to parse also gives cNoDate.
    ''' </summary>
    Public Function parseDate(ByVal s As String, Optional invariantCulture As Boolean = False) As Date
        If s Is Nothing OrElse s = "" Then s = cNoDate
        Try
            Return Date.Parse(s, Globalization.CultureInfo.GetCultureInfo("en-GB"))
        Catch ex As Exception
            Return Date.Parse(cNoDate)
        End Try
    End Function

    ''' <summary>
    ''' Same steps and result as parseDate.
    ''' </summary>
    Public Function parseDateEx(ByVal s As String, Optional invariantCulture As Boolean = False) As Date
        If s Is Nothing OrElse s = "" Then s = cNoDate
        Try
            Return Date.Parse(s, Globalization.CultureInfo.GetCultureInfo("en-GB"))
        Catch ex As Exception
            Return Date.Parse(cNoDate)
        End Try
    End Function

    ''' <summary>
    ''' True for any non-empty prefix of "true" in any case: "t", "TR" and "True" give True; "",
    ''' "yes" and "trueX" give False.
    ''' </summary>
    Public Function parseTF(ByVal value As String) As Boolean
        Return value.Length > 0 AndAlso value.Length < 5 AndAlso value.ToLower = "true".Substring(0, value.Length)
    End Function

    ''' <summary>
    ''' Removes every character listed in sep, or replaces it with newC: elem "a_b-c" with sep "_-"
    ''' gives "abc".
    ''' </summary>
    Friend Function cleanFileNameElement(ByVal elem As String, ByVal sep As String, Optional ByVal newC As String = "")
        'strips separating characters from an element for export, allowing them to be foundd on import.
        Dim tx As String = ""
        For i As Integer = 0 To elem.Length - 1
            tx &= IIf(sep.Contains(elem(i)), newC, elem(i))
        Next
        Return tx
    End Function

    ''' <summary>
    ''' Capitalises a single word. Words starting with a digit go to set1stNum, listed roman
    ''' numerals and English abbreviations get fixed forms, and USA and UK are upper-cased.
    ''' Otherwise a word changes only when it holds a vowel, y or a letter added for lang, so "BCD"
    ''' is returned unchanged. "hELLO" gives "Hello" and "(john" gives "(John".
    ''' </summary>
    Friend Function setProperCase(ByVal v As String, Optional ByVal lang As String = "EN") As String
        v = v.Trim
        If v = "" Then Return ""
        If v.Length = 1 Then Return v.ToUpper
        If IsNumeric(v.Substring(0, 1)) Then Return set1stNum(v)
        ' The word is looked up inside the whole string, so any fragment of it also matches, and a
        ' match is returned exactly as typed.
        If "II|III|IV|VI|VII|IX".Contains(v.Trim.ToUpper) Then Return v

        If lang = "EN" Then
            Dim sep As String = ""
            ' A trailing dot is kept: "dr." gives "Dr.".
            If v.EndsWith(".") Then
                sep = "."
                v = v.Substring(0, v.Length - 1)
            End If

            Select Case v.ToLower
                Case "mr"
                    Return "Mr" & sep
                Case "mrs"
                    Return "Mrs" & sep
                Case "dr"
                    Return "Dr" & sep
                Case "sir"
                    Return "Sir" & sep
                Case "st"
                    Return "St" & sep
                Case "rd"
                    Return "Rd" & sep
            End Select
        End If

        Select Case v.ToLower
            Case "usa"
                Return "USA"
            Case "uk"
                Return "UK"
        End Select

        'set first character of each word to upper
        Dim exc As String = "aeiouy" 'defaults
        Select Case lang
            Case "DE"
                exc &= "üäöë" 'add specific designators
            Case "FR"
                exc &= "àáäèéêëîïôùûüÿ" 'add specific designators
            Case "ES"
                exc &= "áéíóúü" 'add specific designators
        End Select

        Dim hasExcChar As Boolean = False
        For i As Integer = 0 To v.Length - 1
            If exc.Contains(v.Substring(i, 1).ToLower) Then
                hasExcChar = True
                Exit For
            End If
        Next

        If hasExcChar Then
            ' Leading punctuation (quote, bracket, dot, hyphen or underscore) is kept, and the
            ' rest of the word is capitalised by a recursive call.
            If """({[.-_".Contains(v.Substring(0, 1)) Then
                Return v.Substring(0, 1) & setProperCase(v.Substring(1), lang)
            Else
                v = v.Trim.Substring(0, 1).ToUpper & v.Trim.Substring(1).ToLower
                'check for apost.
                If v.Length > 2 AndAlso v.Substring(1, 1) = "'" Then
                    v = v.Substring(0, 2) & v.Substring(2, 1).ToUpper & v.Trim.Substring(3).ToLower
                End If
                Return v
            End If
        Else
            Return v
        End If

    End Function

    ''' <summary>
    ''' Normalises an ordinal abbreviation whose first character is a digit: "1ST" gives "1st" and
    ''' "5Th." gives "5th.". Only single-digit forms match, so "21st" comes back as given.
    ''' </summary>
    Public Function set1stNum(ByVal v As String) As String
        Dim sep As String = ""
        If v.EndsWith(".") Then
            sep = "."
            v = v.Substring(0, v.Length - 1)
        End If
        Dim suffix As String = v.Substring(1)
        Select Case CInt(v.Substring(0, 1))
            Case 1
                If suffix.ToLower = "st" Then Return "1st" & sep
            Case 2
                If suffix.ToLower = "nd" Then Return "2nd" & sep
            Case 3
                If suffix.ToLower = "rd" Then Return "3rd" & sep
            Case 4, 5, 6, 7, 8, 9
                If suffix.ToLower = "th" Then Return v.Substring(0, 1) & "th" & sep
        End Select
        Return v
    End Function

    ''' <summary>
    ''' Adds the English ordinal suffix. The last digit chooses st, nd, rd or th, and 11 to 13 (mod
    ''' 100) always take th. 23 gives "2" &amp; "3rd" = "23rd", 112 gives "11" &amp; "2th" =
    ''' "112th", and 7 gives "7th".
    ''' </summary>
    Public Function ordinal(ByVal v As Integer) As String
        Dim lastDigit As Integer = v Mod 10
        Dim lastDigitOrdinal As String = ""
        Select Case lastDigit
            Case 1
                lastDigitOrdinal = "1st"
            Case 2
                lastDigitOrdinal = "2nd"
            Case 3
                lastDigitOrdinal = "3rd"
            Case 0, 4, 5, 6, 7, 8, 9
                lastDigitOrdinal = lastDigit & "th"
        End Select
        If v Mod 100 >= 11 AndAlso v Mod 100 <= 13 Then lastDigitOrdinal = lastDigit & "th"
        If v < 10 Then Return lastDigitOrdinal
        Return (v \ 10) & lastDigitOrdinal
    End Function

    ''' <summary>
    ''' Title-cases a phrase. Spaces are collapsed and the first word is always capitalised. Later
    ''' words in the language's small-word list are lower-cased, and the rest go through
    ''' setProperCase. Letters after hyphens are then capitalised, except "in" and "on". "the lord
    ''' of the rings" gives "The Lord of the Rings" and "well-known" gives "Well-Known".
    ''' </summary>
    Friend Function setTitleCase(ByVal s As String, Optional ByVal lang As String = "EN") As String
        Dim exceptions As String = ""

        Select Case lang
            Case "DE"
                exceptions = "|der|das|und|"
            Case "FR"
                exceptions = "|le|la|un|une|de|des|et|est|sont|"
            Case "ES"
                exceptions = "|el|il|"
            Case Else
                exceptions = "|the|a|an|and|or|of|with|for|by|to|from|at|in|on|under|over|is|are|"
        End Select

        'remove wrong spaces (e.g. multiple spaces separating words) and leading/trailing spaces
        Dim words() As String = s.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
        ' Blank or all-space input gives "".
        If words.Length = 0 Then Return ""

        'set first word of each element
        Dim newW As String = ""

        newW = setProperCase(words(0), lang)
        For i As Integer = 1 To words.Length - 1
            If exceptions.Contains("|" & words(i).ToLower & "|") Then
                newW &= " " & words(i).ToLower
            Else
                newW &= " " & setProperCase(words(i), lang)
            End If
        Next

        ' Empty parts between hyphens are dropped, so "a--b" is rejoined as "a-b".
        Dim hyphenWords() As String = newW.Split(New Char() {"-"c}, StringSplitOptions.RemoveEmptyEntries)
        newW = hyphenWords(0)
        For i As Integer = 1 To hyphenWords.Length - 1
            Select Case hyphenWords(i).ToLower
                Case "in", "on"
                    newW &= "-" & hyphenWords(i).ToLower
                Case Else
                    newW &= "-" & hyphenWords(i).Substring(0, 1).ToUpper & hyphenWords(i).Substring(1)
            End Select
        Next

        Return newW.Replace("i'm ", "I'm ")

    End Function

    ''' <summary>
    ''' Turns a file-like name into a display title. Underscores become spaces, and matching outer
    ''' quotes and image extensions are removed. Spaces are collapsed, the text is title-cased and
    ''' "#" is written as "No.". Finally a leading list number and leading punctuation are stripped
    ''' and the result is cut to maxChars.
    ''' </summary>
    Friend Function formatTitle(ByVal s As String, ByVal lang As String, ByVal maxEntries As Integer, Optional ByVal maxChars As Integer = 999) As String
        'value returned to a field would be formatTitle(s,...)
        'value returned to a variable would be setTitleCase(formatTitle(s,...),...)
        If s = "" Then Return ""

        'strip leading and final spaces and quotation marks and set upper case
        Dim v As String = s.Trim.Replace("_", " ")
        ' Quotes are removed only when the same kind opens and closes the text.
        If (v.StartsWith(Chr(34)) And v.EndsWith(Chr(34))) Or (v.StartsWith("'") And v.EndsWith("'")) Then v = v.Substring(1, v.Length - 2)

        'strip redundant parts
        v = Replace(v, ".jpg", "", , , CompareMethod.Text)
        v = Replace(v, ".jpeg", "", , , CompareMethod.Text)
        v = Replace(v, ".tif", "", , , CompareMethod.Text)
        v = Replace(v, ".tiff", "", , , CompareMethod.Text)

        'remove wrong spaces (multiple spaces separating words) and leading/trailing spaces
        While v.Contains("  ")
            v = v.Replace("  ", " ")
        End While

        ' Title case is applied before "#" becomes " No. ", so "Song #3" and "Song#3" both end as
        ' "Song No. 3".
        v = setTitleCase(v, lang)

        'replace # by No.
        v = v.Replace(" #", "#").Replace("#", " No. ")

        'only treat leading numbers as numbered lists if there is no second number and less than maxEntries
        If v.Length > 2 AndAlso (IsNumeric(v.Substring(0, 1)) And Not IsNumeric(v.Substring(1, 1))) AndAlso CInt(v.Substring(0, 1)) > 0 AndAlso CInt(v.Substring(0, 1)) <= maxEntries Then
            Dim st As Integer = 1
            While st < v.Length - 1 AndAlso " .-_)".Contains(v.Substring(st, 1))
                st += 1
            End While
            ' The first kept character is upper-cased; if only one character would remain, nothing
            ' is removed.
            If st < v.Length - 1 Then v = v.Substring(st, 1).ToUpper & v.Substring(st + 1)
        End If

        'code to allow for leading "." "-"
        If v.Length = 0 Then Return s
        While v <> "" AndAlso ".,-_ ".Contains(v.Substring(0, 1))
            v = v.Substring(1)
        End While
        If v.Length > maxChars Then v = v.Substring(0, maxChars)

        Return v.Trim
    End Function

    ''' <summary>
    ''' Capitalises a personal name word by word, treating each hyphen part separately, then
    ''' capitalises the third letter after a leading "O'" or "Mc". "mary-jane mcdonald" gives
    ''' "Mary-Jane McDonald". Only the start of each space-separated word is tested, so
    ''' "smith-mcdonald" gives "Smith-Mcdonald".
    ''' </summary>
    Friend Function formatName(ByVal n As String) As String
        Dim words() As String = n.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)

        'treat "-" separated names as separate words
        Dim sep() As Char = {"-"}

        Dim newN As String = ""
        For Each a As String In words
            Dim wds() As String = a.Split(sep, StringSplitOptions.RemoveEmptyEntries)
            Dim newW As String = ""
            For Each w As String In wds
                newW &= IIf(newW.Length = 0, "", "-") & setTitleCase(w)
            Next

            If newW.Length > 3 AndAlso (newW.Substring(0, 2) = "O'" OrElse newW.Substring(0, 2) = "Mc") Then
                newN &= " " & newW.Substring(0, 2) & newW.Substring(2, 1).ToUpper & newW.Substring(3)
            Else
                newN &= " " & newW
            End If
        Next
        Return newN.Trim
    End Function

    ''' <summary>
    ''' Formats an address held as lines separated by "|". A last line equal to the country
    ''' (ignoring case) is blanked. Each line is split into words and comma-separated pieces: for a
    ''' country getCountryData marks as UK, a piece with both letters and digits is upper-cased;
    ''' other pieces go through setProperCase, and a letter after any dot is capitalised. "main
    ''' st.,east end|ab1 2cd" gives "Main St., East End|AB1 2CD".
    ''' </summary>
    Friend Function formatAddress(ByVal add As String, ByVal ctry As String) As String
        Dim newAdd As String = ""

        Dim separators() As String = {"|"}

        Dim sp As String = " "
        Dim elms = add.Split(separators, StringSplitOptions.RemoveEmptyEntries)
        'remove country name from end if present
        If elms.Length > 0 AndAlso elms(elms.Length - 1).Trim = ctry Then elms(elms.Length - 1) = ""

        For Each elm As String In elms
            Dim newElm = ""
            ' The array is reused for splitting words; the "|" split has already been done.
            separators(0) = " "
            For Each w As String In elm.Split(separators, StringSplitOptions.RemoveEmptyEntries)
                For Each line As String In w.Split(New Char() {","c})
                    Dim ch As String = ""
                    'remove if first character is "'" or '"' but retain for line end
                    If line.StartsWith("'") Or line.StartsWith("""") Then
                        ch = line.Chars(0)
                        line = line.Substring(1)
                    End If
                    'upper case state/county if contains numbers
                    If getCountryData(ctry).isUK AndAlso (Regex.IsMatch(line, "[0-9]") And Regex.IsMatch(line, "[a-zA-Z]")) Then
                        newElm &= sp & ch & line.ToUpper
                    Else
                        newElm &= sp & ch & setProperCase(line)
                    End If
                    ' Pieces after the first within one word are joined with ", "; each new word
                    ' starts with a single space.
                    sp = ", "
                Next
                sp = " "
            Next
            'upper case any character following "."
            Dim pos As Integer = 0
            While True
                pos = newElm.IndexOf(".", pos)
                If pos = -1 Or pos >= newElm.Length - 1 Then Exit While
                pos += 1
                Dim c As Char = newElm.Substring(pos, 1).ToUpper()
                newElm = newElm.Remove(pos, 1).Insert(pos, c)
            End While
            newAdd &= IIf(newAdd = "", "", "|") & newElm.Trim
        Next
        Return newAdd
    End Function

    ''' <summary>
    ''' (0, "team") gives "no teams", or "No teams" with cap. (1, "team") gives "1 team", and (3,
    ''' "team", "squads") gives "3 squads". Without showNum only the word is returned, e.g. "Teams"
    ''' for 2 with cap.
    ''' </summary>
    Friend Function setPlural(ByVal number As Integer, ByVal singular As String, Optional ByVal plural As String = "",
                              Optional ByVal showNum As Boolean = True, Optional ByVal cap As Boolean = False) As String
        'returns 999 singulars
        If showNum Then
            Select Case number
                Case 0
                    Return IIf(cap, "N", "n") & "o " & IIf(plural <> "", plural, singular & "s")
                Case 1
                    Return "1 " & singular
                Case Else
                    Return number & " " & IIf(plural <> "", plural, singular & "s")
            End Select
        Else
            If number = 1 Then
                Return IIf(cap, setProperCase(singular), singular)
            Else
                Return IIf(plural <> "", IIf(cap, setProperCase(plural), plural), IIf(cap, setProperCase(singular), singular) & "s")
            End If
        End If

    End Function

    ''' <summary>
    ''' Shortens text from the left, one character at a time behind "...", until it fits the
    ''' control's width in the control's font, so the end of a long path stays visible. The control
    ''' needs a parent to measure with.
    ''' </summary>
    Friend Function fitStringToField(ByVal str As String, ByVal ctl As Control) As String
        Dim skip As Integer = 0
        Dim s As String = str
        If s = "" OrElse ctl Is Nothing Then Return s

        Using g As Graphics = ctl.Parent.CreateGraphics
            While g.MeasureString(s, ctl.Font).Width > ctl.Width And skip < str.Length
                s = "..." & str.Substring(skip)
                skip += 1
            End While
        End Using
        Return s
    End Function

    Friend Sub fitFontToField(ByVal str As String, ByVal ctl As Control, ByVal baseSize As Integer, Optional ByVal fs As FontStyle = Drawing.FontStyle.Regular)
        ' Starts again from baseSize so that a later, shorter text gets the full size back. The
        ' loop never takes the size below 7, unless baseSize is already smaller.
        ctl.Font = New System.Drawing.Font(ctl.Font.Name, baseSize, fs, GraphicsUnit.Point)
        Using g As Graphics = ctl.Parent.CreateGraphics
            ' The font shrinks one unit at a time until the text fits or the size drops below 8.
            ' All sizes are in points.
            While g.MeasureString(str, ctl.Font).Width > ctl.Width And ctl.Font.Size >= 8
                ctl.Font = New System.Drawing.Font(ctl.Font.Name, ctl.Font.Size - 1, fs, GraphicsUnit.Point)
            End While
        End Using
        ctl.Text = str
    End Sub

    ''' <summary>
    ''' Case-insensitive replace that also updates target. The search resumes after the inserted
    ''' text, so replacement text that contains oldText is not replaced again. "A-a-A" with "a" →
    ''' "b" gives "b-b-b", or "b-a-A" with once.
    ''' </summary>
    Friend Function replaceText(ByRef target As String, ByVal oldText As String, Optional ByVal newText As String = "", Optional ByVal once As Boolean = False) As String
        Dim st As Integer = 0
        Do
            st = target.IndexOf(oldText, st, StringComparison.OrdinalIgnoreCase)
            If st = -1 Then Exit Do
            Dim newV As String = target.Substring(0, st) & newText & target.Substring(st + oldText.Length)
            target = newV
            st += newText.Length
        Loop While Not once
        Return target
    End Function

    ''' <summary>
    ''' Paired tables: the character at each position of toReplace is written as the character at
    ''' the same position of replaceChars, so both strings must stay the same length and in step.
    ''' </summary>
    Private toReplace As String = "àèìòùÀÈÌÒÙäëïöüÄËÏÖÜâêîôûÂÊÎÔÛáéíóúÁÉÍÓÚðÐýÝãñõÃÑÕšŠžŽçÇåÅøØĄĆĘŁŃÓŚŹŻąćęłńóśźżğĞçCıIiİöÖşŞüÜ"
    Private replaceChars As String = "aeiouAEIOUaeiouAEIOUaeiouAEIOUaeiouAEIOUdDyYanoANOsSzZcCaAoOACELNOSZZacelnoszzgGcCiIiIoOsSuU"

    ''' <summary>
    ''' The first match in the table wins; characters not listed pass through unchanged. "Crème
    ''' brûlée" gives "Creme brulee".
    ''' </summary>
    Friend Function RemoveDiacritics(ByVal s As String) As String
        Dim sb = New StringBuilder(s.Length)
        For i As Integer = 0 To s.Length - 1
            Dim newp = toReplace.IndexOf(s(i), 0)
            If newp > -1 Then
                sb.Append(replaceChars(newp))
            Else
                sb.Append(s(i))
            End If
        Next
        Return sb.ToString()
    End Function

    ''' <summary>
    ''' An empty parm1 always gives True. Otherwise parm1 must be the start of parm2, ignoring case:
    ''' ("Sm", "Smith") gives True and ("Smith", "Sm") gives False. With shorter, both are compared
    ''' over the shorter length, so both of those give True, and an empty parm2 gives False.
    ''' </summary>
    Friend Function partialMatch(ByVal parm1 As String, ByVal parm2 As String, Optional ByVal shorter As Boolean = False) As Boolean
        If parm1 = "" Then Return True
        If shorter Then
            'must be a truly "shorter" version of the string
            Dim l As Integer = Math.Min(parm1.Length, parm2.Length)
            If l = 0 Then Return False
            Return parm1.Substring(0, l) = parm2.Substring(0, l)
        End If
        If parm2.Length < parm1.Length Then Return False
        Return (parm1 = parm2.Substring(0, parm1.Length))
    End Function

    ''' <summary>
    ''' The runtime type of obj decides how tag is read, so obj must already hold a value of the
    ''' target type; Nothing or any other type just receives the text. An empty tag gives 0 or
    ''' cNoDate. The Boolean test ignores case under Option Compare Text, so "TRUE" and "true" both
    ''' give True. Text that fails to parse throws.
    ''' </summary>
    Public Sub setValueFromString(ByRef obj As Object, ByVal tag As String)
        If TypeOf obj Is Boolean Then
            obj = tag.ToLower = "True"
        ElseIf TypeOf obj Is Single Then
            If tag = "" Then
                obj = 0
            Else
                obj = Single.Parse(tag)
            End If
        ElseIf TypeOf obj Is Integer Then
            If tag = "" Then
                obj = 0
            Else
                obj = Integer.Parse(tag)
            End If
        ElseIf TypeOf obj Is Date Then
            If tag = "" Then
                obj = cNoDate
            Else
                obj = DateTime.Parse(tag)
            End If
        Else
            obj = tag
        End If
    End Sub

    ''' <summary>
    ''' Supplied by the caller; returns True when a row is invalid.
    ''' </summary>
    Friend Delegate Function invalidRowDelegate(ByVal row As DataGridViewRow) As Boolean
    Friend Delegate Sub gatherRowDelegate(ByVal row As DataGridViewRow)

    ''' <summary>
    ''' Copies grid rows back into lst in three passes. First every row is validated, and any
    ''' failure returns False with lst untouched. Next, items of lst that are no longer the Tag of
    ''' any row (deleted rows) are removed, walking backwards so that removals do not shift indexes
    ''' still to be visited. Last, gatherRow runs for each row. lst is late-bound and needs Count,
    ''' an indexer and Remove, as a List has.
    ''' </summary>
    Friend Function gatherDGVrows(ByVal dgv As DataGridView, ByVal lst As Object, ByVal invalidRow As invalidRowDelegate, ByVal gatherRow As gatherRowDelegate) As Boolean

        Dim inValid As Boolean = False

        'cell validation (one level up) sets a "cancel exit" if any are invalid.
        'row validation is checked here
        For Each row As DataGridViewRow In dgv.Rows
            'the Routine is passed in to test since we do not know the type/structure of the rows
            If invalidRow.Invoke(row) Then inValid = True
        Next
        If inValid Then Return False

        'Remove any lst rows not in the rows collection (they have been deleted)
        'this is done in reverse order to avoid re-numbering issues
        For i As Integer = lst.Count - 1 To 0 Step -1
            Dim found As Boolean = False
            For Each row As DataGridViewRow In dgv.Rows
                ' Identity comparison: the row's Tag must be the very same object as the list
                ' item.
                If row.Tag Is lst(i) Then
                    found = True
                    Exit For
                End If
            Next
            If Not found Then lst.Remove(lst(i))
        Next

        'Process rows (already validated for field errors)
        For Each row As DataGridViewRow In dgv.Rows
            'the Routine is passed in 
            gatherRow.Invoke(row)
        Next

        Return True

    End Function

    '================================================================
    Friend Sub moveDGVRows(ByVal dgv As DataGridView, ByVal row As DataGridViewRow, ByVal inc As Integer)
        'To obtain "up" behaviour set inc = -1, for "down", set inc = +1
        Dim rowIndex As Integer = row.Index
        ' Moves a row one place up (inc -1) or down (inc 1).
        With dgv.Rows
            ' A first row cannot go up and a last row cannot go down; And binds tighter than Or
            ' here.
            If inc = -1 And rowIndex = 0 Or inc = 1 And rowIndex = .Count - 1 Then Exit Sub
            ' The index was read before removal because row.Index changes once the row leaves the
            ' collection; a row at index 2 moved up is re-inserted at 1.
            .Remove(row)
            If inc = -1 Then
                .Insert(rowIndex - 1, row)
            Else
                .Insert(rowIndex + 1, row)
            End If
            With dgv
                .ClearSelection()
                ' After the insert, row.Index is the new position, so the moved row becomes the
                ' only selected one.
                .Rows(row.Index).Selected = True
            End With
        End With
    End Sub

    Friend Function newDgvRow(ByVal dgv As DataGridView) As DataGridViewRow
        ' Rows.Add returns the new row's index.
        Return dgv.Rows(dgv.Rows.Add())
    End Function


#End Region

#Region "Cryptography"

    Public Function Encrypt(ByVal plainText As String, ByVal passPhrase As String) As String
        Return encryptDecrypt(plainText, passPhrase, True)
    End Function

    Public Function Decrypt(ByVal crypText As String, ByVal passPhrase As String) As String
        Return encryptDecrypt(crypText, passPhrase, False)
    End Function

    ''' <summary>
    ''' Both directions use the same key and IV. The key is 32 bytes derived from passPhrase with
    ''' Rfc2898DeriveBytes and the fixed salt, the IV is a fixed 16 bytes, and Rijndael runs in CBC
    ''' mode. So Decrypt(Encrypt(t, p), p) gives t, and the same inputs always give the same Base64
    ''' output.
    ''' </summary>
    Private Function encryptDecrypt(ByVal text As String, ByVal passPhrase As String, ByVal Encode As Boolean) As String
        'Code to encrypt string into bytestream and return base 64 encoded string 

        If text = "" Then Return ""
        Dim initVectorBytes As Byte()
        initVectorBytes = System.Text.Encoding.ASCII.GetBytes("@1B2c3D4e5F6g7H8")
        Dim saltValueBytes As Byte()
        saltValueBytes = System.Text.Encoding.ASCII.GetBytes("SaltPlaceholder0")

        Dim password As New Rfc2898DeriveBytes(passPhrase, saltValueBytes, 2)
        Dim keyBytes() As Byte = password.GetBytes(32)

        Dim symmetricKey As New RijndaelManaged
        symmetricKey.Mode = CipherMode.CBC

        Dim memoryStream As MemoryStream = Nothing
        Dim cryptoStream As CryptoStream = Nothing

        Try
            If Encode Then
                Dim plainTextBytes As Byte() = System.Text.Encoding.UTF8.GetBytes(text)
                Dim encryptor As ICryptoTransform = symmetricKey.CreateEncryptor(keyBytes, initVectorBytes)
                memoryStream = New MemoryStream()
                cryptoStream = New CryptoStream(memoryStream, encryptor, CryptoStreamMode.Write)
                cryptoStream.Write(plainTextBytes, 0, plainTextBytes.Length)
                cryptoStream.FlushFinalBlock()
                encryptor.Dispose()
                Return Convert.ToBase64String(memoryStream.ToArray())
            Else
                Try
                    Dim cipherTextBytes As Byte() = Convert.FromBase64String(text)
                    Dim decryptor As ICryptoTransform = symmetricKey.CreateDecryptor(keyBytes, initVectorBytes)
                    memoryStream = New MemoryStream(cipherTextBytes)
                    cryptoStream = New CryptoStream(memoryStream, decryptor, CryptoStreamMode.Read)
                    ' The ciphertext is never shorter than the plaintext, so a buffer one byte
                    ' longer holds it; only the count actually read is decoded.
                    Dim plainTextBytes As Byte() = New Byte(cipherTextBytes.Length) {}
                    Dim decryptByteCt As Integer = cryptoStream.Read(plainTextBytes, 0, plainTextBytes.Length)
                    Return System.Text.Encoding.UTF8.GetString(plainTextBytes, 0, decryptByteCt)
                Catch ex As Exception
                    ' Bad Base64 or a wrong passphrase ends here: the user is told and "" is
                    ' returned.
                    MsgBox("Decryption error - " & text, MsgBoxStyle.Critical, appTitle)
                    Return ""
                End Try
            End If
        Finally
            If memoryStream IsNot Nothing Then memoryStream.Close()
            Try
                If cryptoStream IsNot Nothing Then cryptoStream.Close()
            Catch ex As Exception
                'ignore this error - caused by attempt to decode an invalid/null string
            End Try
        End Try
    End Function

#End Region

#Region "Internet functions"

    Friend Function downloadAsHTML(ByVal path As String) As String
        Dim errtxt As String = ""
        Dim page As String = loadURL("http://" & path)
        If page Is Nothing Then
            errtxt = "A timeout"
        Else
            If page.Contains("<!--PCM") And page.Contains("-->") Then
                ' noTerminator makes the content start right after "<!--PCM" itself rather than
                ' after a ">".
                Return getTagContent(page, "<!--PCM", "-->", True)
            End If
            errtxt = "An error"
        End If
        If My.Computer.Network.IsAvailable Then
            MsgBox(errtxt & " occurred while accessing " & path & vbCr & "The file may not exist on the host site or your firewall may be preventing this program from accessing the internet.", vbInformation, appTitle)
        Else
            MsgBox("Your computer is no longer connected to the internet. Please reconnect and try again.", vbInformation, appTitle)
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Returns the body of a GET request, or Nothing. The timeout is optWebTimeout seconds.
    ''' GetResponse throws on timeouts and on failing statuses, and the catch turns these into
    ''' Nothing.
    ''' </summary>
    Friend Function loadURL(ByVal Url As String) As String
        'Declare the HTTP WebRequest.
        Dim Http As HttpWebRequest = WebRequest.Create(New Uri(Url))
        Http.Timeout = optWebTimeout * 1000
        Http.Method = "GET"
        Dim ContentRead As String = Nothing
        Try
            'Obtain the Response.
            Dim Response As HttpWebResponse = Http.GetResponse
            If Response.StatusCode = HttpStatusCode.OK Then
                'Here we create a Stream to hold the Response Body.
                Dim ResponseStream As Stream = Response.GetResponseStream
                Dim StremReader As StreamReader = New StreamReader(ResponseStream)
                'Here we assign the entire content to our variable.
                ContentRead = StremReader.ReadToEnd
                StremReader.Close()
            End If
        Catch ex As Exception
            'a timeout results in a "nothing returned value
        End Try
        Return ContentRead
    End Function

    ''' <summary>
    ''' Returns the text inside the first sTag, searched without regard to case. Normally sTag is an
    ''' opening tag without its "&gt;", so the content starts after the next "&gt;" and any
    ''' attributes are skipped. eTag defaults to "&lt;/" plus sTag without its first character. For
    ''' "&lt;title" in "&lt;title lang=x&gt;Hi&lt;/title&gt;" the result is "Hi"; a missing tag
    ''' gives "".
    ''' </summary>
    Friend Function getTagContent(ByVal str As String, ByVal sTag As String, Optional ByVal eTag As String = "", Optional ByVal noTerminator As Boolean = False) As String
        Dim st As Integer = str.IndexOf(sTag, StringComparison.OrdinalIgnoreCase)
        Dim en As Integer = -1
        Dim es As Integer = 0
        If st > -1 And Not noTerminator Then
            st = str.IndexOf(">", st)
            es = st + 1
        Else
            es = st + sTag.Length
        End If
        If st > -1 Then
            If eTag = "" Then eTag = "</" & sTag.Substring(1)
            en = str.IndexOf(eTag, st, StringComparison.OrdinalIgnoreCase)
        End If
        If en > -1 Then
            Return str.Substring(es, en - es)
        End If
        Return ""
    End Function
#End Region

#Region "Progress Bar"

    ''' <summary>
    ''' A max of 0 or less hides the bar; otherwise the bar restarts at 1, not 0.
    ''' </summary>
    Public Sub setProgress(ByVal pgrBar As ProgressBar, Optional ByVal max As Integer = 0)
        If pgrBar Is Nothing Then Exit Sub
        If max <= 0 Then
            pgrBar.Visible = False
        Else
            pgrBar.Visible = True
            pgrBar.Minimum = 0
            pgrBar.Maximum = max
            pgrBar.Value = 1
        End If
    End Sub

    ''' <summary>
    ''' Steps the bar without going past Maximum. DoEvents lets the window repaint and handle input,
    ''' so event handlers may run during this call.
    ''' </summary>
    Friend Sub progress(ByVal pgrBar As ProgressBar)
        If pgrBar Is Nothing Then Exit Sub
        If pgrBar.Visible Then
            If pgrBar.Value < pgrBar.Maximum Then
                pgrBar.Value += 1
            End If
            pgrBar.Refresh()
        End If
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Must be called before the label overload of progress, since it records the start time used
    ''' for the estimate.
    ''' </summary>
    Friend Sub setProgress(ByVal pgrBar As ProgressBar, ByVal lbl As Label, Optional ByVal max As Integer = 0)
        lbl.Visible = False
        setProgress(pgrBar, max)
        startTime = Now
    End Sub

    Friend Sub progress(ByVal pgrBar As ProgressBar, ByVal lbl As Label)
        Dim jobStart As TimeSpan = Now - startTime
        progress(pgrBar)
        If jobStart.TotalSeconds > 15 Then 'Clock only started if more than 15 secs
            ' Remaining time is seconds per finished step times steps left. With 30 s elapsed at
            ' Value 10 of 50, that is 30 / 10 × 40 = 120 s, shown as 2 minutes. The label appears
            ' only after 15 s and only while more than 60 s remain.
            Dim secs As Integer = jobStart.TotalSeconds / pgrBar.Value * (pgrBar.Maximum - pgrBar.Value)
            lbl.Text = "Time to go - " & secs \ 60 & " miniutes"
            lbl.Visible = (secs > 60)
        Else
            lbl.Visible = False
        End If
        lbl.Refresh()
    End Sub

#End Region

#Region "Utilities"

    Friend Sub setCboFromValue(ByVal cbo As ComboBox, ByVal val As String)
        For i As Integer = 0 To cbo.Items.Count - 1
            ' Matches on the item's text, ignoring case under Option Compare Text; the first match
            ' wins.
            If cbo.Items(i).ToString = val Then
                cbo.SelectedIndex = i
                Exit Sub
            End If
        Next
        ' With no matching text the first item is selected; an empty list is left as it is.
        If cbo.Items.Count > 0 Then cbo.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Rotates newBmap to match the EXIF orientation property (274) of oldBmap. Values 3, 6 and 8
    ''' rotate it; other values, including mirrored ones, leave it unchanged. Only the first
    ''' orientation item is used.
    ''' </summary>
    Friend Sub setOrientation(ByVal oldBmap As Bitmap, ByVal newBmap As Bitmap)
        For Each p As PropertyItem In oldBmap.PropertyItems
            If p.Id = 274 Then
                Select Case p.Value(0)
                    Case 3 'Rotated 180
                        newBmap.RotateFlip(RotateFlipType.Rotate180FlipNone)
                    Case 6 'Rotated 90 CW (right edge at top)
                        newBmap.RotateFlip(RotateFlipType.Rotate90FlipNone)
                    Case 8 'Rotated 270 CW
                        newBmap.RotateFlip(RotateFlipType.Rotate270FlipNone)
                End Select
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Shows a font dialog limited to 8–30 points. tFont is replaced only when the user presses OK,
    ''' which is also the only case that returns True.
    ''' </summary>
    Friend Function selectFont(Optional ByRef tFont As Font = Nothing) As Boolean
        Dim fd As FontDialog = New FontDialog
        If Not tFont Is Nothing Then fd.Font = tFont
        fd.AllowVerticalFonts = False
        fd.MaxSize = 30
        fd.MinSize = 8
        fd.ShowApply = False
        fd.ShowEffects = True
        If fd.ShowDialog() = DialogResult.OK Then
            tFont = fd.Font
            Return True
        End If
        Return False
    End Function

    Public Function commonHelpPath(Optional ByVal fn As String = "") As String
        ' The help folder sits next to the program, with a fallback folder under My Documents; fn
        ' is appended when given.
        Dim sp As String = Path.Combine(Application.StartupPath, "IXRORIO_Help")
        If Not FileIO.FileSystem.DirectoryExists(sp) Then 'debugging only
            sp = Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments, "Development\IXRORIO\Distribution\Base_data\IXRORIO_Help")
        End If
        If fn <> "" Then
            sp = Path.Combine(sp, fn)
        End If
        Return sp
    End Function

    ''' <summary>
    ''' Returns a hex string for the specified color (used for HTML output)
    ''' </summary>
    ''' <param name="clr">a color object</param>
    ''' <returns>string in form "#rrggbb"</returns>
    Friend Function colorHex(ByVal clr As Color) As String
        ' Each channel is padded to two hex digits and alpha is ignored: R 10, G 200, B 5 gives
        ' "#0AC805".
        Dim rr As String = Hex(clr.R)
        Dim gg As String = Hex(clr.G)
        Dim bb As String = Hex(clr.B)
        If rr.Length = 1 Then rr = "0" & rr
        If gg.Length = 1 Then gg = "0" & gg
        If bb.Length = 1 Then bb = "0" & bb
        Return "#" & rr & gg & bb
    End Function

    ''' <summary>
    ''' Replaces special characters in a string by the HTML entity for such characters.
    ''' </summary>
    Friend Function HTMLEncode(ByVal str As String) As String
        'for special characters
        str = str.Replace("&", "&amp;")
        ' Runs after & has been escaped, so the & of each entity added here and below is not
        ' escaped again; spaces become &nbsp;.
        str = str.Replace(" ", "&nbsp;")
        str = str.Replace(Chr(34), "&quot;")
        str = str.Replace("<", "&lt;")
        str = str.Replace(">", "&gt;")
        Dim dd As Integer
        'special preset characters
        Dim i As Integer = 0
        While i < str.Length
            dd = Asc(str.Substring(i, 1))
            ' Each character with an Asc code above 127 (ANSI code page) is replaced everywhere by
            ' its numeric entity; under Windows-1252, é becomes &#233;.
            If dd > 127 Then
                str = str.Replace(Chr(dd), "&#" & dd & ";")
            End If
            i += 1
        End While
        Return str
    End Function

    Friend Function HTMLDecode(ByVal str As String) As String
        ' Numeric entities 1 to 255 become characters through Chr, the same ANSI mapping Asc uses
        ' in HTMLEncode, so encoded text decodes back; higher numbers stay as entities.
        For i As Integer = 1 To 255
            str = Replace(str, "&#" & i & ";", Chr(i), , , CompareMethod.Text)
        Next
        str = Replace(str, "&gt;", ">", , , CompareMethod.Text)
        str = Replace(str, "&lt;", "<", , , CompareMethod.Text)
        str = Replace(str, "&quot;", Chr(34), , , CompareMethod.Text)
        str = Replace(str, "&nbsp;", " ", , , CompareMethod.Text)
        ' &amp; is decoded last, so "&amp;lt;" becomes "&lt;" and not "<".
        str = Replace(str, "&amp;", "&", , , CompareMethod.Text)

        Return str
    End Function

    ''' <summary>
    ''' Works in one pass, unlike HTMLEncode. Spaces are kept, and the five characters " &amp; '
    ''' &lt; &gt; plus anything above 127 become numeric entities: "it's &lt;b&gt;" gives
    ''' "it&amp;#39;s &amp;#60;b&amp;#62;".
    ''' </summary>
    Friend Function HTMLReplaceSpecial(ByVal str As String) As String
        Dim r As String = ""
        Dim d As Integer
        For i As Integer = 0 To str.Length - 1
            d = Asc(str.Substring(i, 1))
            Select Case d
                Case 34, 38, 39, 60, 62 '" & ' < >
                    r &= "&#" & d & ";"
                Case Is > 127
                    r &= "&#" & d & ";"
                Case Else
                    r &= Chr(d)
            End Select
        Next
        Return r
    End Function

    '################################################################

    Friend Function dereferenceLnk(ByVal fn As String) As String
        ' Only an existing .lnk file (extension compared without case) is resolved, through the
        ' WScript.Shell COM object; any other path comes back unchanged.
        If System.IO.File.Exists(fn) AndAlso Path.GetExtension(fn) = ".lnk" Then
            Dim compShell As Object = CreateObject("WScript.Shell")
            Dim s As Object = compShell.createshortcut(fn)
            Return s.TargetPath
        End If
        Return fn
    End Function


#End Region

End Module
