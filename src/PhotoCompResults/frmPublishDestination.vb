' Lets the user pick a local HTML file, an FTP folder on a website, or both, as places to publish
' results, and keeps those choices in private fields that the caller reads through the properties
' after the dialog closes with OK. The local path is typed or chosen with a SaveFileDialog. The
' web address is typed, or browsed in frmBrowseFTPSite through a folder tree built by listing the
' FTP site recursively. Publish normalises the CSS name, validates the address and creates the FTP
' folder, and sendViaFTP later uploads to the stored FTP path, so it relies on Publish having run
' with the web option checked. Option Compare Text makes the = and <> string tests below
' case-insensitive.
Option Compare Text
Public Class frmPublishDestination
    Private _Info As String = ""
    Private _SelectedFilePath As String = ""
    Private _SelectedFTPPath As String = ""
    ''' <summary>
    ''' Segments of the web address split on "/", set just before locateCurrentNode reads them;
    ''' index 0 is the host, which matches the root node, so the walk starts at index 1.
    ''' </summary>
    Private urlPath As String() = Nothing
    Public WriteOnly Property info As String
        Set(s As String)
            _Info = s
            Text = "Select where you would like the " & _Info & "placed"
        End Set
    End Property

    Public Property selectedFilePath As String
        Set(p As String)
            _SelectedFilePath = p
        End Set
        Get
            selectedFilePath = _SelectedFilePath
        End Get
    End Property

    Public Property selectedFTPPath As String
        Set(ByVal ftp As String)
            _SelectedFTPPath = ftp
        End Set
        Get
            selectedFTPPath = _SelectedFTPPath
        End Get
    End Property

    Private Sub frmPublishDestination_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = My.Application.Info.Title & " - Select web folder"
        If optDebug Then Text = Me.Name
        AddHandler My.Computer.Network.NetworkAvailabilityChanged, AddressOf netStatus_Changed
        txtCSSfile.Text = optHTMLcssFile
        setNetStatus(My.Computer.Network.IsAvailable)
        setToolTips()
    End Sub

    Private Sub frmPublishDestination_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' If this changes the check state, it raises chkFolder_CheckedChanged, which shows the
        ' local group, fills the path box and resizes the form.
        chkLocal.Checked = True
    End Sub

    Private Sub cmdBrowseFile_Click(sender As Object, e As EventArgs) Handles cmdBrowseFile.Click
        Dim bp As New SaveFileDialog
        bp.Title = Me.Text
        bp.FileName = _SelectedFilePath
        bp.Filter = "*.htm;*.html|*.htm;*.html"
        bp.AddExtension = True
        ' IIf evaluates both branches; a cancelled dialog clears the stored path instead of
        ' keeping the previous one.
        _SelectedFilePath = IIf(bp.ShowDialog = Windows.Forms.DialogResult.OK, bp.FileName, "")
        txtFolderPath.Text = _SelectedFilePath
        bp = Nothing
    End Sub
    Private Sub cmdUpdateFTP_Click(sender As Object, e As EventArgs) Handles cmdUpdateFTP.Click
        showForm(New frmUpdateFTPsettings, False)
    End Sub
    Private Sub cmdBrowseWeb_Click(sender As Object, e As EventArgs) Handles cmdBrowseWeb.Click
        If isInvalid(webURL(), "The ftp address", True, False, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, False, False) Then Exit Sub
        Dim ftp As New frmBrowseFTPSite
        _SelectedFTPPath = ""
        If buildFolderTree(ftp.treFolders.Nodes.Add(webURL), webFTPaddress) Then
            ' For example "site.org/results/club" becomes {"site.org", "results", "club"}.
            urlPath = webURL().Split("/"c)
            With ftp.treFolders
                If .Nodes.Count > 0 Then
                    .SelectedNode = locateCurrentNode(.Nodes(0))
                    .SelectedNode.EnsureVisible()
                End If
            End With
            ftp.ShowDialog()
            If ftp.DialogResult = Windows.Forms.DialogResult.OK Then
                _SelectedFTPPath = ftp.selectedPath
                txtWebAddress.Text = _SelectedFTPPath.Substring(6)
            End If
        End If
        ftp = Nothing
    End Sub

    ''' <summary>
    ''' Lists elemPath with getFTPsiteContent, whose entries are separated by "/", and adds child
    ''' nodes under currNode; returns True once every folder below has been listed.
    ''' </summary>
    Private Function buildFolderTree(ByVal currNode As TreeNode, ByVal elemPath As String) As Boolean
        Dim nodeList As String() = getFTPsiteContent(elemPath).Split("/"c)
        If Not nodeList Is Nothing Then
            For index As Integer = 0 To nodeList.Length - 1
                ' An entry with no extension is taken as a folder and listed recursively; files
                ' are skipped, and so is the one empty entry of an empty folder. A failed
                ' sub-listing aborts the whole tree.
                If nodeList(index) <> "" AndAlso System.IO.Path.GetExtension(nodeList(index)) = "" Then
                    Dim nextNode As TreeNode
                    nextNode = currNode.Nodes.Add(nodeList(index))
                    If Not buildFolderTree(nextNode, elemPath & "/" & nodeList(index)) Then
                        Return False
                    End If
                End If
                ' Keeps the form responsive while a large site is listed folder by folder.
                Application.DoEvents()
            Next
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Walks down from the root, expanding and descending into the child whose text matches each
    ''' next URL segment, and returns the deepest node reached; a segment with no matching child
    ''' leaves topNode unchanged, and the next segment is tried against the same children. For
    ''' {"site.org", "results", "club"} it returns the "club" node under "results".
    ''' </summary>
    Private Function locateCurrentNode(ByVal topNode As TreeNode) As TreeNode

        'search first level below topnode for part of URL
        For urlNode As Integer = 1 To urlPath.Length - 1
            Dim urlFound As Boolean = True
            For Each node As TreeNode In topNode.Nodes
                If node.Text = urlPath(urlNode) Then
                    node.Expand()
                    topNode = node
                    urlFound = True
                    Exit For
                End If
            Next
            If Not urlFound Then Exit For
        Next
        Return topNode
    End Function

    Private Sub cmdPublish_Click(sender As Object, e As EventArgs) Handles cmdPublish.Click
        ' The trimmed name is stored in the shared optHTMLcssFile, which Load reads back. A
        ' non-empty name gets ".css" appended unless it already ends that way in any case: "style"
        ' becomes "style.css", while "Main.CSS" is left as it is.
        optHTMLcssFile = txtCSSfile.Text.Trim
        If Not optHTMLcssFile = "" Then
            If Not optHTMLcssFile.EndsWith(".css", StringComparison.OrdinalIgnoreCase) Then optHTMLcssFile &= ".css"
        End If

        If chkWeb.Checked Then
            ' OrElse skips waitUntilOnline when the address fails validation.
            If isInvalid(webURL(), "The ftp address", True, False, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, False, False) OrElse Not waitUntilOnline() Then Exit Sub

            _SelectedFTPPath = webFTPaddress()
            ' The folder is created before the dialog closes, so sendViaFTP has a target.
            makeFTPFolder(_SelectedFTPPath)
        Else
            _SelectedFTPPath = ""
        End If
        If chkLocal.Checked Then
            _SelectedFilePath = txtFolderPath.Text
        Else
            _SelectedFilePath = ""
        End If
        ' An empty selectedFilePath or selectedFTPPath tells the caller that this destination was
        ' not chosen.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Friend Sub sendViaFTP(resultsFolder As String)
        ' Uploads to the path stored by Publish, which is empty when the web option was unchecked.
        uploadFolder(resultsFolder, _SelectedFTPPath, "~")
    End Sub
    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub setToolTips()
        ToolTip.SetToolTip(txtFolderPath, "Type the path to the folder or use the Browse button")
        ToolTip.SetToolTip(txtWebAddress, "Type the site's URL. You may then use the Browse button to find or create a directory within that site, or continue to type the directory's address")
        ToolTip.SetToolTip(lblUpdateFTP, "Set or update your username and password for accessing the website via FTP")
        ToolTip.SetToolTip(lblCSSfile, "Optional - the path to the css file on your website from the uploaded page - used to create a link in HTML")
        ToolTip.SetToolTip(lblNetStatus, "Shows if your computer is currently connected to the internet")
    End Sub

    Private Sub lnkAboutThisPage_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAboutThisPage.LinkClicked
        showAbout("")
    End Sub

    Private Sub txtFolderPath_TextChanged(sender As Object, e As EventArgs) Handles txtFolderPath.TextChanged, txtWebAddress.TextChanged
        ' Publish is enabled when at least one checked destination has text. Toggling a check box
        ' rewrites its text box, which raises this handler whenever the text actually changes.
        cmdPublish.Enabled = (chkLocal.Checked AndAlso Not txtFolderPath.Text = "") Or
                             (chkWeb.Checked AndAlso Not txtWebAddress.Text = "")
    End Sub

    Private Sub netStatus_Changed(sender As Object, e As Devices.NetworkAvailableEventArgs)
        setNetStatus(e.IsNetworkAvailable)
    End Sub

    ''' <summary>
    ''' Browsing the website needs a network, so the browse button follows the connection state.
    ''' </summary>
    Private Sub setNetStatus(tf As Boolean)
        With lblNetStatus
            If tf Then
                .Text = "connected"
                .ForeColor = Color.Green
                cmdBrowseWeb.Enabled = True
            Else
                .Text = "not connected"
                .ForeColor = Color.Red
                cmdBrowseWeb.Enabled = False
            End If
        End With
    End Sub

    Private Sub chkFolder_CheckedChanged(sender As Object, e As EventArgs) Handles chkLocal.CheckedChanged
        grpLocal.Visible = chkLocal.Checked
        ' Unchecking only clears the box. _SelectedFilePath is not written from the box, so
        ' checking again restores the last value.
        txtFolderPath.Text = IIf(chkLocal.Checked, _SelectedFilePath, "")
        setPageHeight()
    End Sub
    Private Sub chkWeb_CheckedChanged(sender As Object, e As EventArgs) Handles chkWeb.CheckedChanged
        grpWeb.Visible = chkWeb.Checked
        txtWebAddress.Text = IIf(chkWeb.Checked, _SelectedFTPPath, "")
        setPageHeight()
    End Sub

    Private Sub setPageHeight()
        ' Stacks the visible groups from grpLocal.Top. For example, with top 40, a local height of
        ' 80 and a web height of 100, both checked, grpWeb moves to 120 and the form is sized to
        ' 220 plus the command panel.
        Dim pageBottom As Integer = grpLocal.Top
        If chkLocal.Checked Then pageBottom += grpLocal.Height
        If chkWeb.Checked Then
            grpWeb.Top = pageBottom
            pageBottom += grpWeb.Height
        End If
        resizeToForm(Me.Width, pageBottom + pnlCommands.Height, False)        ' resize form to include new item, ...
    End Sub

    Private Function webFTPaddress() As String
        Return "ftp://" & webURL()
    End Function

    Private Function webURL() As String
        Dim ftpAddress As String = txtWebAddress.Text
        If ftpAddress.Length > 0 AndAlso
            (ftpAddress.IndexOf(".") > 0 And
            ftpAddress.IndexOf(".") < ftpAddress.Length - 1 And
            My.Computer.Network.IsAvailable) Then
            txtWebAddress.Text = ftpAddress.Replace("\", "/").Trim
            Dim returnText As String = txtWebAddress.Text
            If ftpAddress.StartsWith("ftp://") Then returnText = returnText.Substring(6)
            If ftpAddress.StartsWith("http://") Then returnText = returnText.Substring(7)
            Return returnText
        Else
            Return ""
        End If
    End Function

    Private Sub showFTPactive(tf As Boolean)
        lblAccessingFTP.Visible = tf
        ' Refresh repaints at once, so the label and wait cursor appear even while the UI thread
        ' stays busy afterwards.
        Me.Cursor = IIf(tf, Cursors.WaitCursor, Cursors.Default)
        Me.Refresh()
    End Sub

End Class
