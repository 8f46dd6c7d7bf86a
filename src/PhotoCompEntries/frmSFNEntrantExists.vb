' Asks the user how to handle an incoming entrant whose name matches one already on record, and
' reports the choice through DialogResult: Yes for replace, No for merge or a completed rename,
' Cancel for abort. The caller must assign entrant before showing the form, because Load reads its
' ShortName. After a rename, the caller reads entrant back; it may then refer to an existing list
' entry rather than the object passed in.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic
Public Class frmSFNEntrantExists

    Private _entrant As clsEntrant = Nothing

    Public Property entrant() As clsEntrant
        Get
            Return _entrant
        End Get
        Set(ByVal value As clsEntrant)
            _entrant = value
        End Set
    End Property

    Private Sub frmSFNEntrantExists_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        If Not optDebug Then Me.Text = appTitle & " - Entrant exists"
        ' This dereferences _entrant, so showing the form with no entrant assigned fails here; the
        ' label's "xx" placeholder receives the name.
        Label1.Text = Label1.Text.Replace("xx", _entrant.ShortName)

        With ToolTip
            .SetToolTip(Me.lblMerge, "Combine the new and existing entries. Any existing image files will be replaced by the new versions.")
            .SetToolTip(Me.lblReplace, "Replace the existing entry with the new entry")
            .SetToolTip(Me.lblRename, "Change the name of the entrant. You may want to use this option if two different people have the same name")
            .SetToolTip(Me.lblAbort, "Cancel the processing of entries")
        End With
    End Sub
    Private Sub cmdMerge_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMerge.Click
        Me.DialogResult = Windows.Forms.DialogResult.No
        Me.Close()
    End Sub
    Private Sub cmdReplace_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReplace.Click
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub
    Private Sub cmdRename_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRename.Click

        Dim strName As String

        With txtLastName
            If isInvalid(.Text, "The entrant's last name") Then
                Exit Sub
            End If
        End With

        ' Only the last name is validated, so an empty first name gives " Smith" with a leading
        ' space.
        strName = txtFirstName.Text.Trim & " " & txtLastName.Text.Trim
        ' Option Compare Text makes this test and the Find below case-insensitive, so "ann smith"
        ' counts as the same name as "Ann Smith".
        If _entrant.ShortName = strName Then
            MsgBox("You must enter a new name", , appTitle)
            Exit Sub
        End If

        Dim existingEnt As clsEntrant = Nothing
        existingEnt = currEntrantList.Find(Function(ByVal tEnt As clsEntrant) _
                                        tEnt.ShortName = strName)
        If Not existingEnt Is Nothing Then
            If MsgBox("An entry for " & strName & " already exists", MsgBoxStyle.OkCancel, appTitle) = MsgBoxResult.Cancel Then Exit Sub
            ' On OK, the property switches to the matching list entry and the incoming object's
            ' name is left unchanged.
            _entrant = existingEnt
        Else
            _entrant.FirstName = formatName(txtFirstName.Text)
            _entrant.LastName = formatName(txtLastName.Text)
        End If


        ' Both rename paths end with No, the same result that merge returns.
        Me.DialogResult = Windows.Forms.DialogResult.No

        Me.Close()
    End Sub
    Private Sub cmdAbort_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAbort.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
