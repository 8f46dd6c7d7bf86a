Option Compare Text
Public Class frmBrowseFTPSite

    ''' <summary>
    ''' The folder chosen with Select, taken while the tree is shown: once the dialog has closed,
    ''' Mono's tree answers with the node selected before it was shown. Empty when none is chosen.
    ''' </summary>
    Public ReadOnly Property selectedPath As String = ""

    Private Sub frmBrowseFTPSite_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Text = My.Application.Info.Title & " - Browse web folders"
        If optDebug Then
            Me.Text = Me.Name
        End If
        ToolTip.SetToolTip(treFolders, "Click on a folder to select it")
        ToolTip.SetToolTip(cmdNew, "Add an empty folder to the selected folder")
        ToolTip.SetToolTip(cmdDelete, "Delete the selected folder and its contents")
    End Sub

    Private Sub cmdNew_Click(sender As System.Object, e As System.EventArgs) Handles cmdNew.Click
        Dim newFolder As String
        With treFolders
            If .SelectedNode IsNot Nothing Then
                newFolder = InputBox("Enter the name of the new folder ", My.Application.Info.Title)
                ' InputBox returns an empty string both for blank text and for Cancel, so either
                ' ends here without touching the server or the tree.
                If newFolder = "" Then Exit Sub
                makeFTPFolder(pathToNode(.SelectedNode) & "/" & newFolder)
                .SelectedNode.Nodes.Add(newFolder)
            End If
        End With
    End Sub

    Private Sub cmdDelete_Click(sender As System.Object, e As System.EventArgs) Handles cmdDelete.Click
        With treFolders
            If .SelectedNode IsNot Nothing Then
                If MsgBox("Are you sure you want to delete " & .SelectedNode.Text & " and any files and folders it contains?", MsgBoxStyle.YesNo, My.Application.Info.Title) = MsgBoxResult.Yes Then
                    ' The node is dropped only when deleteFTPFolderRecursive returns False; any
                    ' other result leaves the tree as it was.
                    If Not deleteFTPFolderRecursive(pathToNode(.SelectedNode)) Then
                        .SelectedNode.Remove()
                    End If
                End If
            End If
        End With
    End Sub

    Private Sub cmdSelect_Click(sender As System.Object, e As System.EventArgs) Handles cmdSelect.Click
        ' With nothing selected, selectedPath keeps its earlier value, yet the dialog still closes
        ' with OK.
        If treFolders.SelectedNode IsNot Nothing Then _selectedPath = pathToNode(treFolders.SelectedNode)
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Function pathToNode(ByVal node As System.Windows.Forms.TreeNode) As String
        Dim path As String
        path = node.Text
        Do While node.Parent IsNot Nothing
            node = node.Parent
            path = node.Text & "/" & path
        Loop
        Return "ftp://" & path
    End Function

    Private Sub treFolders_AfterSelect(sender As System.Object, e As System.Windows.Forms.TreeViewEventArgs) Handles treFolders.AfterSelect
        cmdSelect.Enabled = treFolders.SelectedNode IsNot Nothing
    End Sub

End Class
