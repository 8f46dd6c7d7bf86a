' Builds a new competition from a folder of images. Create validates the name, then gives currComp
' one medium and one class, both named Images. It replaces the entrant list with a single entrant
' holding a matching medium and class, and adds one entry per image file in name order. The form's
' seqNo field numbers those entries. It then saves the entrant data and the competition, and
' closes.
Imports System.IO
Public Class frmMakeComp

    Private Sub cmdCreate_Click(sender As Object, e As EventArgs) Handles cmdCreate.Click
        ' The name is required and the check returns early, so nothing is created while it is
        ' invalid.
        If isInvalid(txtCompName.Text, "A name", True, False, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, False, False) Then Exit Sub
        With currComp
            .Name = setTitleCase(txtCompName.Text, "EN")
            .ProjectorResolutionX = optClubProjectorResolutionX
            .ProjectorResolutionY = optClubProjectorResolutionY

            currMedium = New clsMedium(currComp)
            currComp.MediumList.Add(currMedium)
            currMedium.Name = "Images"

            currClass = New clsClass(currMedium)
            currMedium.ClassList.Add(currClass)
            With currClass
                .Name = "Images"
                .TitlesPermitted = True
                .MaxEntries = 999
            End With

            ' Clearing the list first leaves this entrant as the only one, which is the one
            ' frmEdit later reads at index 0.
            currEntrant = New clsEntrant(Nothing)
            currEntrantList.Clear()
            currEntrantList.Add(currEntrant)
            With currEntrant
                .FirstName = txtFirstName.Text
                .LastName = txtLastName.Text
            End With

            Dim aMedium As New clsMedium(currEntrant)
            currEntrant.MediumList.Add(aMedium)
            aMedium.Name = "Images"
            Dim aClass As New clsClass(aMedium)
            aMedium.ClassList.Add(aClass)
            aClass.Name = "Images"

            Dim di As New DirectoryInfo(currComp.ImageFolder)
            Dim files As FileInfo() = di.GetFiles()
            ' Files are ordered by name under the current culture's comparison, and that order
            ' sets the sequence numbers.
            Array.Sort(files, AddressOf fileInfoComparer)
            Dim imageTypes() As String = {".jpg", ".jpeg", ".tif", ".tiff", ".png", ".gif"}
            For Each fi As FileInfo In files
                ' The extension is lowercased before lookup, so ".JPG" matches. Files with no
                ' extension or other types are skipped.
                If Array.IndexOf(imageTypes, fi.Extension.ToLower) >= 0 Then
                    Dim entry As New clsEntry(aClass)
                    aClass.EntryList.Add(entry)
                    With entry
                        .parent = aClass
                        .ImageFileName = fi.Name
                        .ID = seqNo
                        .SeqNo = seqNo
                        seqNo += 1
                        ' Titles come from the file name only when the box is ticked and the name
                        ' does not start with "img_" in any case, so "IMG_0042.jpg" gets no text.
                        If chkMakeTitles.Checked And Not fi.Name.StartsWith("img_", StringComparison.OrdinalIgnoreCase) Then
                            .Text = fi.Name
                            entry.formatTitleText()
                        End If
                        ' This flag is set for every image entry, even one given no text.
                        .TextIsTitle = True
                    End With
                End If
            Next
            currClass.DisplaySequenceSet = True
            saveEntrantData(Nothing, Nothing)
            .save()
            Me.Close()
        End With

    End Sub

    ''' <summary>
    ''' Orders the files by name for Array.Sort.
    ''' </summary>
    Private Function fileInfoComparer(f1 As FileInfo, f2 As FileInfo)
        Return String.Compare(f1.Name, f2.Name)
    End Function

    ''' <summary>
    ''' Starts at 1 and counts up across the image entries made on Create.
    ''' </summary>
    Dim seqNo As Integer = 1

    Private Sub frmMakeComp_Load(sender As Object, e As EventArgs) Handles Me.Load
        With ToolTip
            .SetToolTip(lblName, "This is used as the ""Competition name""")
            Dim MsgNameTip = "You can include a name that will be used as the ""Entrant's name"" in other PhotoComp programs"
            .SetToolTip(lblFirstName, MsgNameTip)
            .SetToolTip(lblLastName, MsgNameTip)
            .SetToolTip(chkMakeTitles, "If this box is ticked, " & appTitle & " will try to create titles from the file names (unless they begin ""IMG_"")")
        End With
    End Sub
End Class
