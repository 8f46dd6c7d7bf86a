Option Compare Text

Module modPresenterRecovery
    Friend msgThread As System.Threading.Thread
    Private lastTS As Date = #1/1/1900#
    Private firstTS As Date = #1/1/1900#

    Friend Sub lostConnection()
        ' msgThread must be set before this runs. Abort raises a ThreadAbortException in that
        ' thread, so it is stopped before the dialog blocks and the data is saved.
        msgThread.Abort()
        MsgBox("The connection to the server has been lost. Saving data", MsgBoxStyle.Exclamation, appTitle)
        saveEntrantData(Nothing, Nothing)
        CloseMainForm(True)
    End Sub

    Friend Sub initialiseRecovery()
        'On entry, currComp is the set competition
        Dim recDir As Global.System.IO.DirectoryInfo
        lastMedClass = ""

        'Check the scores backup directory exists
        recDir = New Global.System.IO.DirectoryInfo(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), setCompOrEx("PhotoComp") & "/Scores_Backup"))
        If Not recDir.Exists Then recDir.Create()

        'Check for any backup files more than 2 months since last modification and hence really old. Look as well for one for currComp
        For Each dFile As Global.System.IO.FileInfo In recDir.GetFiles
            ' Files untouched for over two months are deleted whatever competition they belong to,
            ' so an old competition's log is lost too.
            If dFile.LastWriteTime < Now.AddMonths(-2) Then
                dFile.Delete()
            ElseIf dFile.Name = getLegalFileName(currComp.Name & ".txt", "") Then
                currRecoveryLog = dFile
            End If
        Next

        'Check for completion of a presenter's loader and saver functions previously
        If currRecoveryLog IsNot Nothing Then
            ' The 1/1/1900 stamp means no presenter save has been recorded, and then nothing is
            ' offered.
            If currComp.LastPresenterSave <> #1/1/1900# Then
                Dim recList As List(Of clsRecoveryItem) = getRecoveryList()
                If Not hasError Then
                    If recList.Count > 0 Then
                        Dim pasteForm As New frmRecovery
                        pasteForm.saveDate = currComp.LastPresenterSave
                        pasteForm.buDate = lastTS
                        pasteForm.ShowDialog()
                        If pasteForm.DialogResult = Windows.Forms.DialogResult.OK Then
                            recover(recList)
                        Else
                            ' Declining only clears the stamp. The log file is kept, so recoverAll
                            ' can still list it later.
                            currComp.LastPresenterSave = #1/1/1900#
                        End If
                    End If
                End If
            End If

            ' An existing log for this competition is reused. A new empty one is created only when
            ' none was found.
            Exit Sub
        End If

        'Create the file name
        Dim rName As String = currComp.Name
        currRecoveryLog = New Global.System.IO.FileInfo(IO.Path.Combine(recDir.FullName, getLegalFileName(rName & ".txt", "")))
        ' The empty log is closed at once; each logged change then appends to it.
        currRecoveryLog.Create().Dispose()

    End Sub

    Friend Sub recoverAll()
        'Called from the menus when the user wants to select a set of changes to be recovered into the data model.
        If Not FileIO.FileSystem.FileExists(currRecoveryLog.FullName) Then
            MsgBox("No recovery data avaiable", MsgBoxStyle.OkOnly, appTitle)
            Exit Sub
        End If

        'Initialise the last restore to nothing - so we get the entire file listed
        currComp.LastPresenterSave = #1/1/1900#

        'Get the list of recovery items from the appropriate file
        Dim recList As List(Of clsRecoveryItem) = getRecoveryList()

        Dim fmt As String
        ' If every line is from one day, the start shows the time only, e.g. "from 9:05 to 11:40
        ' on ...".
        If firstTS.Date = lastTS.Date Then
            'If all on the same date, list the time else list date and time
            fmt = "H:mm"
        Else
            fmt = "H:mm on dddd d MMMM"
        End If

        'Get the user's permission to do a UNDO
        If MsgBox("Recover all scores, acceptances and awards from " & Format(firstTS, fmt) & " to " & Format(lastTS, "H:mm on dddd d MMMM") & "?", MsgBoxStyle.OkCancel, appTitle) = MsgBoxResult.Ok Then
            recover(recList)
        End If

    End Sub
    Private Sub recover(toRecover As List(Of clsRecoveryItem))
        'Recover the relevant data and update the model and the log files.
        hasError = False
        Try
            ' suspendLog stays True for the whole replay and is reset in Finally, even after a
            ' Cancel or an exception.
            suspendLog = True
            For Each rItem In toRecover
                rItem.recover()
                ' hasError is set when the user cancels a missing-item prompt. Leaving here skips
                ' deleting the log and saving.
                If hasError Then Exit Sub
            Next

            MsgBox("Recovery complete", MsgBoxStyle.OkOnly, appTitle)

            'Clean up the recovery files
            currComp.LastPresenterSave = #1/1/1900#
            If currRecoveryLog.Exists Then
                ' The log goes to the Recycle Bin rather than being removed for good.
                FileIO.FileSystem.DeleteFile(currRecoveryLog.FullName, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
                lastMedClass = ""
            End If

            'Save the competition
            currComp.save()
            saveEntrantData(Nothing, Nothing)
        Catch ex As Exception
            MsgBox("Error during recovery:" & vbCr & ex.Message, MsgBoxStyle.Critical, appTitle)
        Finally
            suspendLog = False
        End Try

    End Sub

    Private Function getRecoveryList() As List(Of clsRecoveryItem)
        'Returns the list of recovery items from the log file
        Dim recList As New List(Of clsRecoveryItem)
        Dim rtrStrm As Global.System.IO.TextReader
        Dim bits() As String

        rtrStrm = FileIO.FileSystem.OpenTextFileReader(currRecoveryLog.FullName)
        Dim lastM As String = ""
        Dim lastC As String = ""

        ' These starting values let the first line that qualifies set both bounds. If no line
        ' qualifies, they stay unchanged.
        firstTS = Now
        lastTS = #1/1/1900#

        'Read the file
        Try
            Do Until False
                'Read the next line from the recovery file
                Dim myLine As String = rtrStrm.ReadLine()
                'Test for end of file
                If myLine = "" Then Exit Do

                'Line's from the competition started after the last save the presenter made to its data file. So we don't need meduim and class
                bits = myLine.Split("|")
                ' A line whose first field is not a date sets the medium and class for the dated
                ' lines after it. For example, "Prints|Open" followed by "<date>|E12|S|7.5|1"
                ' gives medium Prints, class Open, entry E12, type S, value 7.5, pass 1.
                If IsDate(bits(0)) Then
                    Dim buDate As Date = parseDate(bits(0), False)
                    ' Only changes newer than the last presenter save are kept. recoverAll sets
                    ' the stamp to 1900 first, so every line qualifies.
                    If buDate > currComp.LastPresenterSave Then
                        If buDate < firstTS Then firstTS = buDate
                        If buDate > lastTS Then lastTS = buDate
                        ' A line with fewer than five fields, or a pass that is not numeric,
                        ' throws. The Catch then empties the whole list.
                        recList.Add(New clsRecoveryItem(lastM, lastC, bits(1), bits(2), bits(3), bits(4)))
                    End If
                Else
                    lastM = bits(0)
                    lastC = bits(1)
                End If
            Loop
        Catch ex As Exception
            MsgBox("Error during recovery:" & vbLf & ex.Message, MsgBoxStyle.Critical, appTitle)
            recList.Clear()

        Finally
            rtrStrm.Close()
            rtrStrm.Dispose()
        End Try

        Return recList
    End Function

    Private Class clsRecoveryItem
        Private _medName As String
        Private _clsName As String
        Private _entryID As String
        Private _logType As Char
        Private _value As String
        Private _pass As Integer

        Public Sub New(pMedName As String, pClsName As String, pEntryID As String, pLogtype As Char, pValue As String, pPass As Integer)

            _medName = pMedName
            _clsName = pClsName
            _entryID = pEntryID
            _logType = pLogtype
            _value = pValue
            _pass = pPass

        End Sub

        Public Sub recover()

            Dim cMed As clsMedium = currComp.MediumList.Find(Function(m) m.Name = _medName)
            ' On a single-line If, Return runs only when the item is missing. That item alone is
            ' skipped unless the user cancels.
            If cMed Is Nothing Then Call showRecoverMessage("Medium " & _medName) : Return
            Dim cCls As clsClass = cMed.ClassList.Find(Function(c) c.Name = _clsName)
            If cCls Is Nothing Then Call showRecoverMessage("Class " & _clsName) : Return
            Dim entry As clsEntry = cCls.compEntries.Find(Function(e) e.ID = _entryID)
            If entry Is Nothing Then Call showRecoverMessage("Entry " & _entryID) : Return
            ' Option Compare Text makes these cases and the Find name matches case-insensitive.
            ' Unknown types do nothing.
            Select Case _logType
                Case cLogTypeStar
                    'star field
                    entry.hasStar(_pass) = parseTF(_value)

                Case cLogTypeScore
                    'Score field
                    entry(_pass) = parseSng(_value)

                Case cLogTypeUserRank
                    'user rank
                    entry.userRank(_pass) = parseInt(_value)

                Case cLogTypeHeldBack
                    'user held
                    entry.held(_pass) = parseTF(_value)

                Case cLogTypeAccepted
                    'Accepted
                    entry.IsAccepted = parseTF(_value)

                Case cLogTypePreSelected
                    'Preselected
                    entry.PreSelected = parseTF(_value)

                Case cLogTypeAward, cLogTypeUnAward
                    'award assign/unassign
                    Dim cAward As clsAward = cCls.AwardList.Find(Function(a) a.Name = _value)
                    If cAward Is Nothing Then Call showRecoverMessage("Award " & _value) : Return
                    Dim eAward As clsAward = entry.awards.Find(Function(a) a.Name = cAward.Name)
                    ' Assign only when the award is absent and remove only when it is present, so
                    ' replaying a line twice changes nothing.
                    If _logType = cLogTypeAward And eAward Is Nothing Then
                        'Assign the award
                        entry.assignAward(cAward, True)
                    ElseIf _logType = cLogTypeUnAward And eAward IsNot Nothing Then
                        'remove the award
                        entry.removeAward(cAward, True)
                    End If

                Case "Q", "T"
                    'Q and T reserved for future use
            End Select

        End Sub

        Private Sub showRecoverMessage(msg As String)

            If MsgBox(msg & setCompOrEx(" does not exist in the current competition"), MsgBoxStyle.OkCancel, appTitle) = MsgBoxResult.Cancel Then
                hasError = True
            End If

        End Sub

    End Class

End Module
