Imports cmctrl
Imports cmDataGridView.clsDataGridView
Imports System.ComponentModel
Partial Module modCommon

#Region "Constants / Enums"
    Public DEFAULT_TITLE As String = Application.ProductName
#End Region

#Region "Members"
    Public g_ReportSpecForm As EvteTo.frmSpec
    Public g_ReportSelectionForm As EvteTo.frmSelection

    '// these two variables are used to determine the value of the drop down when it potentially
    '// changes depending on the selected row in the report spec datagridview (e.g. for BN's
    Public g_BN_LeftColumn As String        '// 0 orignally
    Public g_BN_RightColumn As String       '// 1 orignally

    '// these variables contain the padlock icons that are shown within the report spec and 
    '// report selection datagridviews
    Public g_Padlock As System.Drawing.Bitmap       '// txtAttach.Bmp on older systems
    Public g_PadlockLocked As System.Drawing.Bitmap    '// txtAttchL.BMP on older systems

    '// gets set to true from frmSpec when we are updating the frmSpec UI - when so UpdateUI events 
    '// are ignored
    Public g_DisableUI As Boolean

#End Region

    Private m_MillInfo() As UPE_MILL_UPGRADE           '// used in generation of the multimillcalc report.

#Region "SUBS"

    '//
    '   Procedure.....: ManageBNFolders
    '   Date..........: 12/09/2023 14:25
    '   Purpose.......: creates necessary folder structure and set up  
    '                   subfolders within the Client files folder for footnotes and deleted sheets
    '
    Public Sub ManageBNFolders(ByVal ClientID As String, ByVal Region As String)

        Dim strSupportingFolder As String
        strSupportingFolder = MakePath(g_strClientFilesFolder) & ClientID & Space(1) & Region & Space(1) & CNSSUPPORTINGFOLDER

        g_strAttachFolder = MakePath(g_strClientFilesFolder) & ClientID & Space(1) & Region & Space(1) & "Attachments"

        ' Error trapping starts after the paths are set, so g_strAttachFolder keeps its new value
        ' even when creating a folder fails.
        On Error GoTo HandleError

        '// OK - if g_strAttachFolder does not exist then create
        If FolderExists(g_strAttachFolder) = False Then

            '// create the directory
            Call mdlOpenFiles.MkDirEX(cNetFile.NoBackSlash(g_strAttachFolder))

        End If

        '// do we need to create the supporting folder then 

        If FolderExists(strSupportingFolder) = False Then Call MkDirEX(cNetFile.NoBackSlash(strSupportingFolder))

        On Error GoTo 0
        Exit Sub

HandleError:
        Call HandleErrorEX("ManageBNFolders")
    End Sub

    '//
    '   Procedure....: ReSetTempPath
    '   Date.........: 24/05/2012 12:42
    '   Purpose......: Get a new temp path for output etc
    '
    Public Sub ReSetTempPath()

        Dim i As Integer
        Dim strData As String

        On Error GoTo HandleError

        strData = g_objTempDir.ToString()
        ' Only the length of the path is compared, so a new temp path the same length as the old
        ' one counts as unchanged and the loop asks again.
        i = Len(strData)

        Do
            Call GetNewTempPath()           '// reset the temp directory

        Loop While i = Len(g_objTempDir.ToString())

        On Error GoTo 0
        Exit Sub

HandleError:
        Call HandleErrorEx("ReSetTempPath")

    End Sub

    Sub Publish()

        ' Any exception from triggering the publish menu item is discarded.
        Try
            frmEvteTo.PublishReportsToolStripMenuItem.PerformClick()
        Catch ex As Exception

        End Try

    End Sub


    '//
    '   Procedure.....: ShowCriticalForm
    '   Date..........: 13/10/2023 15:53
    '   Purpose.......: Show the critical form in Universal Export that contains links to 
    '                   a zip file containing the latest UniExport program and supporting files
    '
    Public Sub ShowCriticalForm()

        Dim frmL As frmNoLicence

        frmL = New frmNoLicence
        ' After the dialog closes, End stops the whole application, so callers never continue.
        frmL.ShowDialog()

        End

    End Sub

#End Region

#Region "Functions"

    '//
    '   Procedure....: ErrorHandleEx
    '   Date.........: 17/06/2007 11:49
    '   Purpose......: This is the error handler for this DLL - we do not pop messageboxes here!
    '                  this proc should be used in the PCS FE rather than Universal Export Console!
    Public Function HandleErrorEx(ByVal strRoutine As String,
                                  Optional ByVal MemberID As String = "",
                                  Optional ByVal strSuppressError As String = "") As Boolean

        Dim strError As String

        ' Err.Description is read first. The message is always shown whatever the error number,
        ' with the suppress flag echoed as Y or N.
        strError = Err.Description
        HandleErrorEx = False   '// return false here because most of the time, the error handler won't affect any error!
        '// return true if the routine 'really' needs to exit because of the severity of the error!

        Select Case Err.Number

            ' This is HRESULT 0x80070005 (access denied), and it is the only case that returns
            ' True.
            Case -2147024891

                '//  Access Error - Permission denied
                '//  Note: if trying to write to a file from the C: drive, this may be because the user is not the owner of the 
                '//  file and/or does not have the appropriate permissions to modify the file!

                strError = "You do not have the right network access to do this, please see your system administrator. Please check your file permissions and/or your network access rights in Windows!"
                HandleErrorEx = True

            Case Else
                '// E.G. 76 "Path not found" (happens A LOT when calling listfile() without specifying a valid path!)
                '// 424 Object required (oppens A LOT when a control of the correct type can't be found on the form e.g.
                '//  forms.item(lngindex,control_number,classname pcstitle.number
        End Select

        '// returning not zero (0) equals an error. Similar to Win32
        Call ShowMsgEX("PCS Universal Export: " + strRoutine, "An error has occured in PCS Universal Export [" + CStr(CStr(Err.Number)) + "] with the following details... " + strError + If((UCase(strSuppressError) = "Y"), " Y", " N"), vbOKOnly + vbCritical,
                       strSuppressError)

    End Function

    '//
    '   Procedure.....: BN_LeftColumn
    '   Date..........: 05/09/2023 10:59
    '   Purpose.......: get the value of the dropdown based on what class we are importing data into
    '                   i.e. what row is selected in the frmSpec datagridview, may return a different
    '                   value than simply g_BN_LeftColumn only method.
    Public Function BN_LeftColumn() As String
        '// OK - we need to check the type column value and ascertain which value to use for the left column
        With g_ReportSpecForm.dgSpec
            ' This needs an exact match, while BN_RightColumn accepts any value containing
            ' PASSOUT. Both read the current row of g_ReportSpecForm.dgSpec, which must already
            ' exist.
            If .GetText(.Row, eccOutputColumn) = "PASSOUT" Then
                BN_LeftColumn = "1"
            Else
                BN_LeftColumn = g_BN_LeftColumn
            End If
        End With

    End Function

    Public Function BN_RightColumn() As String
        '// OK - we need to check the type column value and ascertain which value to use for the right column
        With g_ReportSpecForm.dgSpec

            ' Any text containing PASSOUT, e.g. "PASSOUT2", gives "2" here.
            If InStr(.GetText(.Row, ECCOutputColumn), "PASSOUT") > 0 Then
                BN_RightColumn = "2"
            Else
                BN_RightColumn = g_BN_RightColumn
            End If

        End With

    End Function

#End Region

End Module
