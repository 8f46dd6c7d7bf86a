Option Compare Text

''' <summary>
''' Holds one medium/class picker pair at a time; each call to setSelectionCombos rebinds the shared
''' fields below.
''' </summary>
Module modPCR
    Friend Delegate Sub newMedium()
    Friend Delegate Sub newClass()

    Dim _cboMedium, _cboClass As ComboBox
    Dim _mediumChange As newMedium
    Dim _classChange As newClass
    Dim _all As Boolean
    ''' <summary>
    ''' Fills the medium picker from currComp.MediumList. With PDIOnly False, every medium is
    ''' listed. "None" is the only item when no medium passes the filter. "All" goes first only when
    ''' more than one passes and all is True.
    ''' </summary>
    Friend Sub setSelectionCombos(ByVal cboMedium As ComboBox, ByVal cboClass As ComboBox, Optional ByVal mediumChange As newClass = Nothing, Optional ByVal classChange As newClass = Nothing, Optional ByVal PDIOnly As Boolean = False, Optional all As Boolean = True, Optional ByVal isBoth As Boolean = True)
        _cboMedium = cboMedium
        _cboClass = cboClass
        _classChange = classChange
        _all = all

        ' Detaching first keeps Clear from firing cboMediumChanged on a half-built list. It also
        ' stops repeated calls from stacking a second handler.
        RemoveHandler _cboMedium.SelectedIndexChanged, AddressOf cboMediumChanged
        _cboMedium.Items.Clear()
        For Each med As clsMedium In currComp.MediumList
            If Not PDIOnly Or med.asPDI Or (isBoth AndAlso med.IsBoth) Then
                _cboMedium.Items.Add(med)
            End If
        Next
        If _cboMedium.Items.Count = 0 Then
            _cboMedium.Items.Add("None")
        ElseIf _cboMedium.Items.Count > 1 And _all Then
            _cboMedium.Items.Insert(0, "All")
        Else
            currMedium = currComp.MediumList.Item(0)
        End If
        AddHandler cboMedium.SelectedIndexChanged, AddressOf cboMediumChanged
        ' Clear left no selection, so this raises SelectedIndexChanged and fills the class picker.
        _cboMedium.SelectedIndex = 0
        If _mediumChange IsNot Nothing Then _mediumChange()

    End Sub
    Friend Sub cboMediumChanged(ByVal sender As Object, ByVal e As EventArgs)
        RemoveHandler _cboClass.SelectedIndexChanged, AddressOf cboClassChanged
        _cboClass.Items.Clear()
        ' Under Option Compare Text this match ignores case, so an item whose text reads "all" or
        ' "none" is also taken as the placeholder.
        If _cboMedium.Text = "All" Or _cboMedium.Text = "None" Then
            currMedium = Nothing
            _cboClass.Items.Add(_cboMedium.Text)
            _cboClass.Enabled = False
        Else
            currMedium = _cboMedium.SelectedItem
            For Each c As clsClass In currMedium.ClassList
                ' A portfolio medium lists only its portfolio classes. Classes without entries are
                ' never listed.
                If (Not currMedium.IsPortfolio Or c.isPortfolio) AndAlso c.hasEntry Then _cboClass.Items.Add(c)
            Next
            If _cboClass.Items.Count > 1 And _all Then _cboClass.Items.Insert(0, "All")
            _cboClass.Enabled = True
        End If
        AddHandler _cboClass.SelectedIndexChanged, AddressOf cboClassChanged
        ' A portfolio medium can leave the list empty, and setting index 0 on an empty ComboBox
        ' throws.
        If _cboClass.Items.Count > 0 Then _cboClass.SelectedIndex = 0
    End Sub

    Friend Sub cboClassChanged(ByVal sender As Object, ByVal e As EventArgs)
        If _cboClass.SelectedIndex = 0 Then
            currClass = Nothing
        Else
            currClass = _cboClass.SelectedItem
        End If
        If _classChange IsNot Nothing Then _classChange()
    End Sub

    Friend HTMLImageFolder As String
    Friend HTMLImageIndex As Integer
    Friend HTMLThumbIndex As Integer
    Friend createHTMLPages As Boolean
    ''' <summary>
    ''' Only PDI media are cleared; entries in other media keep their image names.
    ''' </summary>
    Friend Sub resetHTMLImages()
        For Each medium As clsMedium In currComp.MediumList
            If medium.isPDI Then
                For Each cls As clsClass In medium.ClassList
                    For Each ent As clsEntry In cls.EntryList
                        ent.largeHTMLImage = ""
                        ent.smallHTMLImage = ""
                    Next
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns False on Cancel or a failed delete. Yes deletes the folder itself with its contents,
    ''' and it is recreated below. No keeps the contents and uses the folder as it is.
    ''' </summary>
    Friend Function setHTMLImageFolder(ByVal imageFolder As String) As Boolean
        If IO.Directory.Exists(imageFolder) AndAlso (getDirectoryInfo(imageFolder).GetFiles.Length > 0 Or getDirectoryInfo(imageFolder).GetDirectories.Length > 0) Then
            Dim answer As MsgBoxResult = MsgBox("The folder already contains files or folders - delete them?", MsgBoxStyle.YesNoCancel, My.Application.Info.Title)
            If answer = MsgBoxResult.Yes Then
                Try
                    FileIO.FileSystem.DeleteDirectory(imageFolder, FileIO.DeleteDirectoryOption.DeleteAllContents)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, appTitle)
                    Return False
                End Try
            End If
            If answer = MsgBoxResult.Cancel Then Return False
        End If
        If IO.Directory.Exists(imageFolder) = False Then IO.Directory.CreateDirectory(imageFolder)
        HTMLImageFolder = imageFolder
        Return True
    End Function

    Friend Sub setTempImageFolder()
        HTMLImageFolder = My.Computer.FileSystem.SpecialDirectories.Temp & "PCVR"
        If IO.Directory.Exists(HTMLImageFolder) Then
            ' The folder is left absent; nothing here recreates it.
            FileIO.FileSystem.DeleteDirectory(HTMLImageFolder, FileIO.DeleteDirectoryOption.DeleteAllContents)
        End If
    End Sub

    ''' <summary>
    ''' Items are appended, so calling this twice on one ComboBox lists every font twice.
    ''' </summary>
    Friend Sub setHTMLFont(ByVal cbo As ComboBox)
        With cbo.Items
            .Add("Arial")
            .Add("Arial Black")
            .Add("Comic Sans")
            .Add("Courier")
            .Add("Geneva")
            .Add("Georgia")
            .Add("Helvetica")
            .Add("Impact")
            .Add("Lucida Console")
            .Add("Lucida Sans Unicode")
            .Add("Palatino Linotype")
            .Add("Book Antiqua")
            .Add("Tahoma")
            .Add("Times New Roman")
            .Add("Trebuchet")
            .Add("Verdana")
            .Add("Sans Serif")
            .Add("Serif")
        End With
    End Sub


End Module
