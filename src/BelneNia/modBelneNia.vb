Option Compare Text
Imports System.IO
''' <summary>
''' The competition creator's own routines: saving on Finish or abort, the organisation forms'
''' file type combo, the web member management service and the past entrant list.
''' </summary>
Module modBelneNia

    ''' <summary>
    ''' Saves the current competition (a template is never written over) and the options, recent
    ''' competitions included.
    ''' </summary>
    Friend Sub saveCompetitionData()
        If currComp IsNot Nothing AndAlso Not currComp.isTemplate AndAlso currComp.CompFilePath <> "" Then currComp.save()
        exportPCSoptions(Nothing)
    End Sub

    ''' <summary>
    ''' Fills the preferred file type combo with the permitted types, given as one string such as
    ''' ".jpg.png", and keeps pref selected while it is still permitted, else the first type.
    ''' </summary>
    Friend Sub setPreferredTypeCombo(cbo As ComboBox, types As String, pref As String)
        cbo.Items.Clear()
        For Each t As String In types.Split({"."c}, StringSplitOptions.RemoveEmptyEntries)
            cbo.Items.Add("." & t)
        Next
        If cbo.Items.Contains(pref) Then
            cbo.SelectedItem = pref
        ElseIf cbo.Items.Count > 0 Then
            cbo.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' The member web service's address must be an absolute http or https address.
    ''' </summary>
    Friend Function validateWSurl(url As String) As Boolean
        Dim u As Uri = Nothing
        If Uri.TryCreate(url.Trim, UriKind.Absolute, u) AndAlso (u.Scheme = Uri.UriSchemeHttp OrElse u.Scheme = Uri.UriSchemeHttps) Then Return True
        MsgBox("The web service must be a web address such as http://www.example.org/WSMember.asmx", vbOKOnly, appTitle)
        Return False
    End Function

    ''' <summary>
    ''' Tests the member web service at url. With download the members it holds replace the
    ''' members list, which is saved. The outcome is shown in lbl.
    ''' </summary>
    Friend Function testWSconnection(url As String, lbl As Label, download As Boolean) As Boolean
        If Not validateWSurl(url) Then Return False
        Dim ws As New WSMember.WSMember With {.Url = url.Trim, .Timeout = optWebTimeout * 1000}
        Try
            setStatus(lbl, "Connecting to " & url)
            If Not download Then
                ws.byEmailID("")
                setStatus(lbl, "The web service is working")
                Return True
            End If
            EntrantList.Clear()
            If Not importFromXMLstring(ws.getMembersAsEntrants()) Then
                setStatus(lbl, "The web service returned no valid member list")
                Return False
            End If
            membersList = New List(Of clsEntrant)(EntrantList)
            exportMembers()
            setStatus(lbl, setPlural(membersList.Count, "member") & " downloaded")
            Return True
        Catch ex As Exception
            setStatus(lbl, "The web service failed: " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Removes later entrants that repeat an earlier one's email address and name.
    ''' </summary>
    Friend Sub removeDuplicates(list As List(Of clsEntrant))
        ' Going backwards, an entrant whose first match lies before it is a later repeat.
        For i As Integer = list.Count - 1 To 1 Step -1
            Dim ent As clsEntrant = list(i)
            If list.FindIndex(Function(o) o.Email = ent.Email AndAlso o.ShortName = ent.ShortName) < i Then list.RemoveAt(i)
        Next
    End Sub

    ''' <summary>
    ''' Entrants sharing an email address (a father and son, say) are told apart by the suffix: each
    ''' later one gets one more than the one before it.
    ''' </summary>
    Friend Sub assignSuffixes(list As List(Of clsEntrant))
        clsEntrant.setSortKey({cskEmail})
        list.Sort()
        For i As Integer = 1 To list.Count - 1
            If list(i).Email <> "" AndAlso list(i).Email = list(i - 1).Email Then
                list(i).Suffix = CStr(parseInt(list(i - 1).Suffix) + 1)
            End If
        Next
    End Sub

End Module
