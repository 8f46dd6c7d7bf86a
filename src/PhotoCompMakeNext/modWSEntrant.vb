' Connects to the entrant web service and publishes competitions to the web-entry site.
' getWSEntrantReference builds the service proxy and its URL. uploadPCSStoWeb waits for a
' connection and creates the web competition folder, checking for duplicates first. It then saves
' and uploads the spec over FTP and asks the service to refresh the competition. uploadNewComp
' sets the credentials first. After a successful upload it copies the spec into a local
' PCS_WebApp/PCS_Data folder, found by walking up from the executable. Option Compare Text makes
' the = comparisons on folder names case-insensitive.
Option Compare Text
Option Explicit On
Option Strict On

Imports PhotoCompMakeNext.wsEntrant.WSEntrant
Imports System.IO

Imports System.Windows.Forms.Application

Module modWSEntrant

    ''' <summary>
    ''' Set on each call to getWSEntrantReference; it picks http for a local host and https for the
    ''' remote server.
    ''' </summary>
    Private useLocal As Boolean = False 'testing


    Friend Function getWSEntrantReference(ByRef errMsg As String) As wsEntrant.WSEntrant

        Dim entrantService As New wsEntrant.WSEntrant

        useLocal = False ' remote server

        Dim server As String = optPCSServer
        ' InputBox returns "" on Cancel, so Cancel or a blank entry keeps the remote server.
        If optDebug AndAlso My.Computer.Name = "PCS-PC" Then
            Dim host As String = InputBox("Enter local host ID or Cancel to use remote server", "svcEntrant", "49474").Trim
            If Not host = "" Then
                useLocal = True
                server = "Localhost:" & host
            End If

        End If

        Dim wsdl As String = server & "/WSEntrant.asmx"
        If Not wsdl.StartsWith("http://") AndAlso Not wsdl.StartsWith("https://") Then
            If useLocal Then
                wsdl = "http://" & wsdl
            Else
                wsdl = "https://" & wsdl
            End If
        End If
        entrantService.Url = wsdl
        ' -1 means the SOAP calls never time out.
        entrantService.Timeout = -1

        Return entrantService

    End Function

    Friend Function uploadPCSStoWeb(ByVal comp As clsCompetition, Optional overwrite As Boolean = False) As Boolean

        With comp
            If Not waitUntilOnline() Then
                Return False
            End If

            ' upload the comp spec
            If Not modFTPsupport.FTPFolderExists(comp.webCompetitionFolder) Then
                ' Duplicates are checked only when the web folder does not yet exist. If check
                ' fails, the form is shown, and Cancel stops before any folder is created.
                Dim checkDupComp As New frmChkDupComp() With {.comp = comp}
                If Not checkDupComp.check() Then
                    If showForm(checkDupComp, True) = DialogResult.Cancel Then
                        Return False
                    End If
                End If

                If Not modFTPsupport.makeFTPFolder(comp.webCompetitionFolder) Then
                    MsgBox("Unable to create the web competition folder", vbOKOnly, appTitle)
                    Return False
                End If
            End If

            Dim compFileName As String = Path.GetFileName(.CompFilePath)
            ' The spec is saved first so the uploaded file holds the current definition.
            comp.save() ' make sure comp def is saved

            If Not overwrite Then
                ' With overwrite True this prompt is skipped and any existing file is replaced.
                If modFTPsupport.FTPfileExists(comp.webCompetitionFolder & "/" & compFileName) Then
                    Const msg = "A competition specification with this name already exists - overwrite it?"
                    If MsgBox(setCompOrEx(msg), MsgBoxStyle.OkCancel, appTitle) = MsgBoxResult.Cancel Then
                        Return False
                    End If
                End If
            End If

            If Not modFTPsupport.uploadFile(comp.CompFilePath, comp.webCompetitionFolder, "") Then
                Return False
            End If

            Dim errMsg As String = ""
            Dim entrantService = getWSEntrantReference(errMsg)

            If errMsg = "" Then
                ' refreshCompetition returns an error message, and "" means success. The function
                ' returns True only when both steps leave errMsg empty.
                errMsg = entrantService.refreshCompetition(comp.PCSEntryFTPUserID, comp.PCSEntryDirectory, comp.PCSEntryFTPPassword)
            End If

            If Not errMsg = "" Then
                MsgBox(errMsg, vbOKOnly, appTitle)
            End If

            Return errMsg = ""
        End With

    End Function

    ''' <summary>
    ''' Uploads the new competition (currComp) to the web-entry site with its own web login, then copies
    ''' it into a local web application's data folder where there is one.
    ''' </summary>
    Friend Sub uploadNewComp()
        If Not setNetCredentials() Then
            MsgBox(setCompOrEx("Check the Web password in ""Update your organisation's data"""), MsgBoxStyle.Exclamation, appTitle)
            Return
        End If
        If uploadPCSStoWeb(currComp) Then copyToPCSDataFile(currComp)
    End Sub

    Friend Sub copyToPCSDataFile(ByVal comp As clsCompetition)
        ' Starts from the executable file itself and climbs parent folders until one named PCS is
        ' found. If none is found, it returns quietly.
        Dim currentDirectory As DirectoryInfo = New DirectoryInfo(System.Windows.Forms.Application.ExecutablePath)

        While currentDirectory IsNot Nothing AndAlso Not currentDirectory.Name = "PCS"
            currentDirectory = currentDirectory.Parent
        End While

        If currentDirectory Is Nothing Then
            Return
        End If

        Dim webAppDirectories() As DirectoryInfo = currentDirectory.GetDirectories("PCS_WebApp")
        ' Descends through nested PCS_WebApp folders, always taking the first match, until one
        ' contains PCS_Data. So PCS\PCS_WebApp\PCS_WebApp\PCS_Data is found.
        While webAppDirectories.Length > 0 AndAlso webAppDirectories(0).GetDirectories("PCS_Data").Length = 0
            webAppDirectories = webAppDirectories(0).GetDirectories("PCS_WebApp")
        End While
        If webAppDirectories.Length = 0 Then
            Return
        End If

        Dim dataDirectories() As DirectoryInfo = webAppDirectories(0).GetDirectories("PCS_Data")

        ' The loop above guarantees dataDirectories has at least one entry.
        Dim userDirectory As DirectoryInfo = New DirectoryInfo(Path.Combine(dataDirectories(0).FullName, comp.PCSEntryFTPUserID))
        If Not userDirectory.Exists Then
            userDirectory.Create()
        End If

        With comp
            If .PCSEntryDirectory = "" Then
                ' With no entry directory yet, one is named from the legal competition name plus
                ' "-" and a 12-digit yyMMddHHmmss stamp. The name is stored on the competition
                ' object.
                .PCSEntryDirectory = getLegalFileName(.Name, "") & "-" & Format(Now(), "yyMMddHHmmss")
            End If
            Dim compDirectory As DirectoryInfo = New DirectoryInfo(Path.Combine(userDirectory.FullName, .PCSEntryDirectory))
            If Not compDirectory.Exists Then
                compDirectory.Create()
            End If

            ' True overwrites any .pcss already copied for this competition.
            FileIO.FileSystem.CopyFile(.CompFilePath, Path.Combine(compDirectory.FullName, getLegalFileName(.Name, "") & ".pcss"), True)
        End With

    End Sub


End Module
