' Lets the user view, edit, add, delete, import and export the shared membersList, and mark who
' has paid, in a grid sorted by name. Shown sets the entrant sort key to name, then setMembers
' re-sorts the list and rebuilds every grid row, so grid row N is always list item N. Each handler
' that changes the list reopens the grid through setMembers, and click handlers index membersList
' by grid row. Apply numbers duplicate email ids, restores ID order and exports. Cancel reloads
' the members. Closing the form always resets the sort key to ID.
Option Compare Text
Option Explicit On

Public Class frmUpdateMemberData
    
#Region "Form load/unload event handlers"
    ''' <summary>
    ''' The name sort key must be set before setMembers, because setMembers calls membersList.Sort.
    ''' </summary>
    Private Sub frmUpdateMemberData_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        
        '.  Set up the sort key to sort by name ...
        clsEntrant.setSortKey(New Short() {cskName})
        
        '.  Load the form ...
        setToolTips()
        lblMembers.Text = "Members of " & optHomeClubName
        ' The checkbox starts from the shared option, and the add, update and apply handlers copy
        ' it back.
        chkAssign.Checked = optAssignMemberNos
        Call setMembers()
        
    End Sub
      
    ''' <summary>
    ''' Re-sorts membersList with the current key and refills the grid in list order, so row indexes
    ''' match list indexes. It then restores the last scroll position and disables update and
    ''' delete.
    ''' </summary>
    Private Sub setMembers()

        Try
            Me.Enabled = False
            membersList.Sort()
            dgvMembers.Rows.Clear()
            
            For Each mbr As clsEntrant In membersList
                
                Dim rowNo As Integer = dgvMembers.Rows.Add()
                With dgvMembers.Rows(rowNo)
                
                    ' An alias is shown in brackets after the sort name, e.g. "Smith, Ann
                    ' (Annie)". A member with no alias shows the sort name alone.
                    .Cells("colName").Value = mbr.SortName & IIf(mbr.MemberAlias <> "", " (" & mbr.MemberAlias & ")", "")
                    .Cells("colPaid").Value = mbr.IsPaidUp
                
                End With
                
            Next
            
        Catch ex As Exception
            ' An exception whose message starts with this text is ignored, and the rows added so
            ' far stay. Any other exception is rethrown. The Finally block runs in both cases.
            If Not ex.Message.StartsWith("No row can be added to a DataGridView") Then
                Throw
            End If
        Finally
            ' Setting ScrollBars to None and then back to Vertical resets the grid's scroll bar
            ' after the rows are rebuilt.
            dgvMembers.ScrollBars = ScrollBars.None
            dgvMembers.ScrollBars = ScrollBars.Vertical
            Call resizeToList(Me, 0)
            Me.Enabled = True
            dgvMembers.Focus()
            ' The grid scrolls back to the last clicked row only when that row still exists. Row 0
            ' is skipped because it is already at the top.
            If lastRow > 0 AndAlso lastRow < dgvMembers.Rows.Count Then
                dgvMembers.FirstDisplayedScrollingRowIndex = lastRow
            End If
            ' After a rebuild no row is chosen, so update and delete wait for a click on a name
            ' cell.
            cmdUpdate.Enabled = False
            cmdDelete.Enabled = cmdUpdate.Enabled

        End Try
        
    End Sub
    
    ''' <summary>
    ''' Index of the last clicked data row, which setMembers uses to scroll back after a rebuild.
    ''' </summary>
    Private lastRow As Integer = 0
    Private Sub dgvMembers_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvMembers.CellClick
    
        '.  See what row and column was clicked ...
        If e.RowIndex <> -1 Then
            ' Column 0 is the name column. A click on any other column updates the paid flag.
            If e.ColumnIndex = 0 Then
                cmdUpdate.Enabled = dgvMembers.SelectedRows.Count > -1
                cmdDelete.Enabled = cmdUpdate.Enabled
            Else
                ' The member's paid flag is set to the negation of the cell's current value. This
                ' relies on row e.RowIndex being the same member in membersList.
                membersList(e.RowIndex).IsPaidUp = Not dgvMembers.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
            End If
            lastRow = e.RowIndex
        End If
        
    End Sub
    
#Region "Update list button handlers"
    Private Sub cmdImport_Click(sender As Object, e As EventArgs) Handles cmdImport.Click
        Call importMemberData
    End Sub
    
    Private Sub cmdExport_Click(sender As Object, e As EventArgs) Handles cmdExport.Click
        Call exportMemberData
    End Sub
    
    Private Sub cmdReset_Click(sender As Object, e As EventArgs) Handles cmdReset.Click

        ' The loop walks the list by index and clears the matching grid row, so the grid must
        ' mirror the list.
        For memNo As Integer = 0 To membersList.Count - 1
            membersList(memNo).IsPaidUp = False
            dgvMembers.Rows(memNo).Cells("colPaid").Value = False
        Next
        
    End Sub
    
    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        
        ' The shared option is saved from the checkbox before the member dialog opens.
        optAssignMemberNos = chkAssign.Checked
        Call showForm(New frmUpdateMember, True)
        ' The grid is rebuilt after the modal dialog closes, so a new member appears in name
        ' order.
        Call setMembers
        
    End Sub
    
    Private Sub dgvMembers_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvMembers.CellContentDoubleClick
        
        If e.RowIndex > -1 Then
            Call updateMember
        End If
        
    End Sub
    
    Private Sub cmdUpdate_Click(sender As Object, e As EventArgs) Handles cmdUpdate.Click
        Call updateMember
    End Sub
    
    Private Sub updateMember()
        
        Dim memberForm As New frmUpdateMember
        optAssignMemberNos = chkAssign.Checked
        ' The first selected row's index is used as the list index. A row must be selected, or
        ' SelectedRows(0) throws.
        memberForm.Member = membersList(dgvMembers.SelectedRows(0).Index)
        Call showForm(memberForm, True)
        Call setMembers
        
    End Sub
    
    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click
        
        '.  Remove the selected member ...
        membersList.RemoveAt(dgvMembers.SelectedRows(0).Index)
        
        '.  Redisplay the list ...
        Call setMembers
        
    End Sub
    
    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click
        
        optAssignMemberNos = chkAssign.Checked
        
        '.  Check for any duplicate email ids and assign suffixes ...
        clsEntrant.setSortKey(New Short() {cskEmailID})
        membersList.Sort()
        ' The list is sorted by email id, so duplicates sit next to each other. Each duplicate
        ' gets its predecessor's suffix plus 1, using the already updated predecessor. For
        ' example, three members sharing an id whose first suffix parses to 1 end with 1, 2 and 3.
        ' Empty ids are skipped.
        For memNo As Integer = 1 To membersList.Count - 1
            If membersList(memNo).emailID <> "" AndAlso membersList(memNo).emailID = membersList(memNo - 1).emailID Then
                membersList(memNo).Suffix = parseInt(membersList(memNo - 1).Suffix) + 1
            End If
        Next
        
        '.  Re-sort the members back into their original order ...
        clsEntrant.setSortKey(New Short() {cskID})
        ' Sorting back by ID means exportMembers writes the members in ID order.
        membersList.Sort()
        
        '.  Export the data ...
        exportMembers()
        
        '.  Close the form ...
        Me.Close()
        
    End Sub
        
    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
           
        ' The members are reloaded through importMembers before closing, replacing any changes
        ' made on this form.
        importMembers()
    
        '.  Close the form ...
        Me.Close()
                 
    End Sub
#End Region

#Region "Buttons to import/export member files"
    Private Sub importMemberData()
    
        ' In replace mode the user confirms first and the list is emptied. Cancelling leaves the
        ' list unchanged and ends the import.
        If chkReplace.Checked Then
            If MsgBox("This will replace your existing membership list", MsgBoxStyle.OkCancel, appTitle) = MsgBoxResult.Cancel Then
                Exit Sub
            End If
            membersList.Clear
        End If
        
        For Each mbr As clsEntrant In membersList
            ' Every member already in the list is marked as not new before the import dialog runs.
            mbr.isNew = False
        Next
            
        '.  Display the dialog box ...
        Dim frmUpdate As New frmUpdateMemberList
        frmUpdate.hasHeader = chkHeader.Checked
        frmUpdate.CSVpaid = chkCSVpaid.Checked
        frmUpdate.remove = chkRemove.Checked
        frmUpdate.replaceMem = chkReplace.Checked
        ' The grid is rebuilt whatever the result. Any result other than OK is reported as an
        ' invalid file.
        If showForm(frmUpdate, True) = DialogResult.OK Then
            Call setMembers
            MsgBox("There are " & setPlural(membersList.Count, "member", "", True, False), MsgBoxStyle.OkOnly, appTitle)
        Else
            Call setMembers
            MsgBox("This is not a valid members update file (a tab or comma delimited file with more than three elements)", MsgBoxStyle.Exclamation, appTitle)
        End If

        '.  Turn the cursor back ...
        Me.Cursor = Cursors.Default
            
    ESCAPE_IMPORT_MEMBER_DATA:
        
    End Sub
    
    Private Sub exportMemberData()

        ' The delimiter is a tab when btnTab is checked and a comma otherwise. The export stops if
        ' the exporter reports cancel.
        Dim tFile As New clsCSVexporter(optHomeClubName & " members", IIf(btnTab.Checked, vbTab, ","c))
        If tFile.cancel Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Dim membNums As Boolean = False
           
        '.  Check if any membership numbers have been assigned ...
        For Each mbr As clsEntrant In membersList
            ' The membership number column is written only when at least one member has a number.
            ' The header and every row use the same flag, so the columns stay aligned.
            If mbr.MembershipNumber <> "" Then membNums = True : Exit For
        Next
         
        '.  Write the header line if asked ...
        If chkExportHeader.Checked Then
            If membNums Then tFile.write("Member No." & tFile.delim)
            tFile.writeLine("First name" & tFile.delim & "Last name" & tFile.delim & "Photographic honours" & tFile.delim & "Email address" & _
                tFile.delim & "Phone number" & tFile.delim & "Paid up" & tFile.delim & "Address 1" & tFile.delim & "Address 2" & tFile.delim & _
                "Address 3" & tFile.delim & "Address 4" & tFile.delim & "Address 5")
        End If
            
        For Each mbr As clsEntrant In membersList
        
            If membNums Then tFile.add(mbr.MembershipNumber, False)
            tFile.add(mbr.FirstName, False)
            tFile.add(mbr.LastName, False)
            tFile.add(mbr.Honours, False)
            tFile.add(mbr.Email, False)
            tFile.add(mbr.Phone, True)
            ' The paid column holds "Y" for paid-up members and is empty otherwise.
            tFile.add(IIf(mbr.IsPaidUp, "Y", ""), False)
            ' The five address columns come from the member's indexed property for parts 1 to 5,
            ' in the same order as the header's Address 1 to Address 5.
            tFile.add(mbr(1, 5, True), False)
            tFile.add(mbr(2, 5, True), False)
            tFile.add(mbr(3, 5, True), False)
            tFile.add(mbr(4, 5, True), False)
            tFile.add(mbr(5, 5, True), False)
            tFile.writeLine("")

        Next

        '.  Close the file ...
        tFile.close()
        tFile = Nothing

        '.  Turn the cursor back ...
        Me.Cursor = Cursors.Default

    End Sub
#End Region
    
    Private Sub setToolTips()
        
        '.  Set up the tool tip ...
        With ToolTip
            
            '.  Set tooltips for the import buttons ...
            .SetToolTip(grpImport, "Import member data from a tab delimited .txt file or comma delimited .csv file (as produced by Microsoft Excel)")
            .SetToolTip(lblReset, "Reset the paid-up indicators for all members" & vbCr & "(e.g. at the start of a new season)")
            .SetToolTip(grpExport, "Export the data to a .txt or .csv file")
            .SetToolTip(dgvMembers, "Click on a member to update their details")
            .SetToolTip(lblMembers, "Click on a member to update their details")
            
            '.  Set tooltips for the command buttons ...
            .SetToolTip(cmdCancel, "Discards any changes made to members details")
            .SetToolTip(cmdApply, "Saves any changes made to members details")
                    
        End With
            
    End Sub
    
    ''' <summary>
    ''' Apply, Cancel and a plain window close all pass through here, so the ID sort key is restored
    ''' however the form closes.
    ''' </summary>
    Private Sub frmUpdateMemberData_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        
        '.  Reset the sort key ...
        clsEntrant.setSortKey(New Short() {cskID})
        
    End Sub
#End Region
    
    Private Sub lnkAboutThisPage_LinkClicked_1(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAboutThisPage.LinkClicked
        ' Opens the about page for this form with an empty argument.
        showAbout("")
    End Sub
End Class
