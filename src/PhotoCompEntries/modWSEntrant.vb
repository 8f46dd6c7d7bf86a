' Builds the web service proxy for the PCS server and publishes a competition specification to the
' web host. uploadPCSStoWeb fills in default FTP credentials, checks the web password,
' organisation code and connection, and makes sure the competition's FTP folder exists. It then
' saves and uploads the specification file and asks the service to refresh the competition and
' reload its entrants. Any failed step stops the sequence and returns False.
Option Compare Text
Imports PhotoCompEntries.modPCS_Common, PhotoCompEntries.modPCS_Literals
Module modWSEntrant
    Friend Function getWSEntrantReference(ByRef errMsg As String) As WSEntrant.WSEntrant
        Dim tRef As New WSEntrant.WSEntrant

        Dim url As String = optPCSServer

        ' In debug mode on one named machine, the user may point at a local host port instead. An
        ' empty answer keeps optPCSServer.
        If optDebug And My.Computer.Name = "PCS-PC" Then
            Dim id = InputBox("Enter local host ID or Cancel to use remote server", "svcEntrant", "49474").Trim()

            If id <> "" Then url = "http://Localhost:" + id
        End If

        Dim wsdl As String = url + "/WSEntrant.asmx"
        If Not wsdl.StartsWith("http", StringComparison.InvariantCultureIgnoreCase) Then wsdl = IIf(optUseHTTPS, "https", "http") & "://" & wsdl
        tRef.Url = wsdl
        tRef.Timeout = -1    'rebuilding score files on the host take longer than the default time limit

        Return tRef
    End Function
    Friend Function uploadPCSStoWeb(comp As clsCompetition, Optional overwrite As Boolean = False) As Boolean
        With comp
            ' Blank competition credentials are filled from the options before comp.save, so the
            ' saved and uploaded file carries them.
            If .PCSEntryFTPPassword = "" Then .PCSEntryFTPPassword = optPCSentryFTPPassword
            If .PCSEntryFTPUserID = "" Then .PCSEntryFTPUserID = optPCSentryFTPUserID
        End With

        If setNetCredentials() = False Then
            MsgBox(setCompOrEx("Check the Web password in ""Update your organisation's data"""), MsgBoxStyle.Exclamation, appTitle)
            Return False
        End If
        If optOrgID = "" Then
            MsgBox("You need to specify the club's organisation code in ""Update your organisation's data""", , appTitle)
            Return False
        End If

        If waitUntilOnline() = False Then Return False

        If FTPFolderExists(comp.webCompetitionFolder) = False Then
            Dim chkDup = New frmChkDupComp
            chkDup.comp = comp
            ' The duplicate-competition dialog is shown only when chkDup.check fails, and Cancel
            ' aborts the upload.
            If chkDup.check = False Then If showForm(chkDup, True) = DialogResult.Cancel Then Return False
            If makeFTPFolder(comp.webCompetitionFolder) = False Then
                MsgBox("Unable to create the web competition folder", , appTitle)
                Return False
            End If
        End If

        Dim fileName As String = System.IO.Path.GetFileName(comp.CompFilePath)
        comp.save()
        ' With overwrite True, an existing file on the host is replaced without asking.
        If overwrite = False AndAlso FTPfileExists(comp.webCompetitionFolder & "/" & fileName) Then
            If MsgBox(setCompOrEx("A competition specification with this name already exists - overwrite it?"), MsgBoxStyle.OkCancel, appTitle) = MsgBoxResult.Cancel Then Return False
        End If
        If Not uploadFile(comp.CompFilePath, comp.webCompetitionFolder, "") Then Return False

        Dim errMsg As String = ""

        Dim PCSsvc = getWSEntrantReference(errMsg)  'To avoid duplicate error message
        ' Each service call runs only if the previous step returned an empty message, so entrants
        ' are reloaded only after a successful refresh. Any message is shown and makes the
        ' function return False.
        If errMsg = "" Then errMsg = PCSsvc.refreshCompetition(comp.PCSEntryFTPUserID, comp.PCSEntryDirectory, comp.PCSEntryFTPPassword)
        If errMsg = "" Then errMsg = PCSsvc.reloadEntrants(comp.PCSEntryFTPUserID, comp.PCSEntryDirectory, comp.PCSEntryFTPPassword)
        If errMsg <> "" Then MsgBox(errMsg, , appTitle)

        Return (errMsg = "")
    End Function
End Module
