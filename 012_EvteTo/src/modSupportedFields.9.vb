Option Compare Text

Partial Module modSupportedFields

    ''' <summary>
    ''' Each field function answers one code: N internal name, V value read from source, F format
    ''' code, P sample value, T category code, H column heading. Any other code gives "". Under
    ''' Option Compare Text the Select Case match ignores case, so "v" works the same as "V". Only V
    ''' reads source, and a Nothing source throws at source.GetType().
    ''' </summary>
    Private Function getPPReference(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "PPReference"
            Case "V"
                ' Is GetType(clsEntry) matches the exact type only, so a subclass of clsEntry
                ' skips to the direct read below. GetMethod finds methods only, not properties,
                ' and matches the name case-sensitively. A clsEntry with a PPReference property
                ' but no such method still reads through Entrant.
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("PPReference") Is Nothing Then
                    ' source is Object, so Entrant and PPReference are bound at run time. A
                    ' renamed member still compiles but fails when the export runs.
                    Return getFieldValue(source.Entrant.PPReference, "ST")
                Else
                    ' The format code passed here must match the F case below, so the exported
                    ' value and its declared format stay in step.
                    Return getFieldValue(source.PPReference, "ST")
                End If
            Case "F"
                Return "ST"
            Case "P"
                Return "PPReference"
            Case "T"
                Return "X"
            Case "H"
                Return "P P Reference"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Same layout as getPPReference. The V branch must pass the same format code that the F case
    ''' returns.
    ''' </summary>
    Private Function getPPAccepted(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "PPAccepted"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("PPAccepted") Is Nothing Then
                    Return getFieldValue(source.Entrant.PPAccepted, "BO")
                Else
                    Return getFieldValue(source.PPAccepted, "BO")
                End If
            Case "F"
                Return "BO"
            Case "P"
                ' The sample follows whatever _trueValue holds when this runs, so it changes if
                ' that text changes.
                Return _trueValue
            Case "T"
                Return "X"
            Case "H"
                Return "P P Accepted"
            Case Else
                Return ""
        End Select
    End Function

    Private Function getPPPending(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "PPPending"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("PPPending") Is Nothing Then
                    Return getFieldValue(source.Entrant.PPPending, "BO")
                Else
                    Return getFieldValue(source.PPPending, "BO")
                End If
            Case "F"
                Return "BO"
            Case "P"
                ' PPPending shows _falseValue as its sample, while the other BO fields show
                ' _trueValue.
                Return _falseValue
            Case "T"
                Return "X"
            Case "H"
                Return "P P Pending"
            Case Else
                Return ""
        End Select
    End Function

    Private Function getPrintDisposal(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "PrintDisposal"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("PrintDisposal") Is Nothing Then
                    Return getFieldValue(source.Entrant.PrintDisposal, "ST")
                Else
                    Return getFieldValue(source.PrintDisposal, "ST")
                End If
            Case "F"
                Return "ST"
            Case "P"
                Return "PrintDisposal"
            Case "T"
                Return "A"
            Case "H"
                Return "Print Disposal"
            Case Else
                Return ""
        End Select
    End Function

    Private Function getPDIDisposal(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "PDIDisposal"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("PDIDisposal") Is Nothing Then
                    Return getFieldValue(source.Entrant.PDIDisposal, "ST")
                Else
                    Return getFieldValue(source.PDIDisposal, "ST")
                End If
            Case "F"
                Return "ST"
            Case "P"
                Return "PDIDisposal"
            Case "T"
                Return "A"
            Case "H"
                Return "P D I Disposal"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Same layout as getPPReference, with the same exact-type and GetMethod rules for choosing
    ''' between source and source.Entrant.
    ''' </summary>
    Private Function getIsPackageOwner(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "IsPackageOwner"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("IsPackageOwner") Is Nothing Then
                    Return getFieldValue(source.Entrant.IsPackageOwner, "BO")
                Else
                    Return getFieldValue(source.IsPackageOwner, "BO")
                End If
            Case "F"
                Return "BO"
            Case "P"
                Return _trueValue
            Case "T"
                Return "E"
            Case "H"
                Return "Is Package Owner"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' The V branch and the F case both use IN. The P sample stays a plain numeric string so it
    ''' fits that format.
    ''' </summary>
    Private Function getPackageID(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "PackageID"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("PackageID") Is Nothing Then
                    Return getFieldValue(source.Entrant.PackageID, "IN")
                Else
                    Return getFieldValue(source.PackageID, "IN")
                End If
            Case "F"
                Return "IN"
            Case "P"
                Return "9999"
            Case "T"
                Return "E"
            Case "H"
                Return "Package I D"
            Case Else
                Return ""
        End Select
    End Function

    Private Function getNotes(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Notes"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("Notes") Is Nothing Then
                    Return getFieldValue(source.Entrant.Notes, "ST")
                Else
                    Return getFieldValue(source.Notes, "ST")
                End If
            Case "F"
                Return "ST"
            Case "P"
                Return "Notes"
            Case "T"
                Return "E"
            Case "H"
                Return "Notes"
            Case Else
                Return ""
        End Select
    End Function

    Private Function getEntrantCreatedBy(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "EntrantCreatedBy"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("EntrantCreatedBy") Is Nothing Then
                    Return getFieldValue(source.Entrant.EntrantCreatedBy, "ST")
                Else
                    Return getFieldValue(source.EntrantCreatedBy, "ST")
                End If
            Case "F"
                Return "ST"
            Case "P"
                Return "EntrantCreatedBy"
            Case "T"
                Return "X"
            Case "H"
                Return "Entrant Created By"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' All DA fields share one fixed sample string for P. Changing its text for one field leaves
    ''' the others as they are.
    ''' </summary>
    Private Function getEntrantCreatedOn(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "EntrantCreatedOn"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("EntrantCreatedOn") Is Nothing Then
                    Return getFieldValue(source.Entrant.EntrantCreatedOn, "DA")
                Else
                    Return getFieldValue(source.EntrantCreatedOn, "DA")
                End If
            Case "F"
                Return "DA"
            Case "P"
                Return "17-Jun-2014"
            Case "T"
                Return "A"
            Case "H"
                Return "Entrant Created On"
            Case Else
                Return ""
        End Select
    End Function

    Private Function getEntrantLastUpdated(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "EntrantLastUpdated"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("EntrantLastUpdated") Is Nothing Then
                    Return getFieldValue(source.Entrant.EntrantLastUpdated, "DA")
                Else
                    Return getFieldValue(source.EntrantLastUpdated, "DA")
                End If
            Case "F"
                Return "DA"
            Case "P"
                Return "17-Jun-2014"
            Case "T"
                Return "A"
            Case "H"
                Return "Entrant Last Updated"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' This field's T code is "AP", two letters, where the other fields use one. Code that reads T
    ''' must accept longer codes.
    ''' </summary>
    Private Function getEntrantDownloadedOn(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "EntrantDownloadedOn"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("EntrantDownloadedOn") Is Nothing Then
                    Return getFieldValue(source.Entrant.EntrantDownloadedOn, "DA")
                Else
                    Return getFieldValue(source.EntrantDownloadedOn, "DA")
                End If
            Case "F"
                Return "DA"
            Case "P"
                Return "17-Jun-2014"
            Case "T"
                Return "AP"
            Case "H"
                Return "Entrant Downloaded On"
            Case Else
                Return ""
        End Select
    End Function

    Private Function getInLastDownload(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "InLastDownload"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("InLastDownload") Is Nothing Then
                    Return getFieldValue(source.Entrant.InLastDownload, "BO")
                Else
                    Return getFieldValue(source.InLastDownload, "BO")
                End If
            Case "F"
                Return "BO"
            Case "P"
                Return _trueValue
            Case "T"
                Return "A"
            Case "H"
                Return "In Last Download"
            Case Else
                Return ""
        End Select
    End Function

    Private Function getCashPaymentDate(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "CashPaymentDate"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("CashPaymentDate") Is Nothing Then
                    Return getFieldValue(source.Entrant.CashPaymentDate, "DA")
                Else
                    Return getFieldValue(source.CashPaymentDate, "DA")
                End If
            Case "F"
                Return "DA"
            Case "P"
                Return "17-Jun-2014"
            Case "T"
                Return "E"
            Case "H"
                Return "Cash Payment Date"
            Case Else
                Return ""
        End Select
    End Function

    Private Function getAcknowledgedOn(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "AcknowledgedOn"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("AcknowledgedOn") Is Nothing Then
                    Return getFieldValue(source.Entrant.AcknowledgedOn, "DA")
                Else
                    Return getFieldValue(source.AcknowledgedOn, "DA")
                End If
            Case "F"
                Return "DA"
            Case "P"
                Return "17-Jun-2014"
            Case "T"
                Return "A"
            Case "H"
                Return "Acknowledged On"
            Case Else
                Return ""
        End Select
    End Function

    Private Function getReminderMessageSentOn(type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "ReminderMessageSentOn"
            Case "V"
                If source.GetType() Is GetType(clsEntry) AndAlso source.GetType().GetMethod("ReminderMessageSentOn") Is Nothing Then
                    Return getFieldValue(source.Entrant.ReminderMessageSentOn, "DA")
                Else
                    Return getFieldValue(source.ReminderMessageSentOn, "DA")
                End If
            Case "F"
                Return "DA"
            Case "P"
                Return "17-Jun-2014"
            Case "T"
                Return "A"
            Case "H"
                Return "Reminder Message Sent On"
            Case Else
                Return ""
        End Select
    End Function
End Module
