' Extends the loaded competition record with derived values such as the effective image folder,
' the display title, currency and payment checks, and a backup name. recalcTotals walks the
' current entrant list. It has each entrant's media and then the entrant recompute their own
' totals, and sums the entrant figures into private counters that the read-only count properties
' simply return. Those counters are only as current as the last recalcTotals call. After a load,
' endXMLsection makes this the current competition and numbers every class. The XML read and write
' hooks decrypt and encrypt password tags in matching pairs. reset clears finalisation state and
' restores award availability for reuse.
Option Compare Text

Imports System.Collections.Generic
Imports System.Linq.Enumerable
Imports System.IO
Imports ExcelApi
Imports cmImage
Public Class clsCompetition
    Inherits clsCompetitionBase
    Implements IComparable(Of clsCompetition)
    ''' <summary>
    ''' How entry IDs are numbered (IDSequence): across the competition, per medium or per class.
    ''' </summary>
    Public Enum idSequenceEnum
        BasedOnCompetition = 0
        BasedOnMedium = 1
        BasedOnClass = 2
    End Enum
    ''' <summary>
    ''' Returns the effective name of the image folder. If text has been entered in the imageFolder field of the competition's dialog then that is used.
    ''' Otherwise, if there is a directory called "Images" in the entry directory, that is used.
    ''' In all other cases the entry directory is used.
    ''' </summary>
    Public Overrides Property ImageFolder As String
        Get
            ' A found Images folder is written back into the base value, so later reads take the
            ' first branch and stop probing the disk, even if the folder is later removed.
            If MyBase.ImageFolder <> "" Then Return MyBase.ImageFolder
            If IO.Directory.Exists(IO.Path.Combine(directory, "Images")) Then
                MyBase.ImageFolder = IO.Path.Combine(directory, "Images")
                Return MyBase.ImageFolder
            Else
                ' The fallback is not stored, so each read checks again for an Images folder.
                Return directory
            End If
        End Get
        Set(value As String)
            MyBase.ImageFolder = value
        End Set
    End Property
    Public ReadOnly Property DisplayName As String
        Get
            ' The "%year" token is replaced case-insensitively by the year of CompDate, so a title
            ' of "Open %YEAR" shows the four-digit year; an empty Title falls back to Name.
            Return IIf(Title = "", Name, Replace(Title, "%year", CompDate.Year, , , vbTextCompare))
        End Get
    End Property
    Public ReadOnly Property isTemplate As Boolean
        Get
            ' Option Compare Text makes this test case-insensitive, so ".PCST" also marks a
            ' template.
            Return IO.Path.GetExtension(CompFilePath) = ".pcst"
        End Get
    End Property
    ''' <summary>
    ''' As the default property, comp("X") is true when any currency in CCYList has symbol "X",
    ''' compared without regard to case.
    ''' </summary>
    Default Public ReadOnly Property hasCCY(ccy As String) As Boolean
        Get
            For Each ccye In CCYList
                If ccye.Symbol = ccy Then
                    Return True
                End If
            Next
            Return False
        End Get
    End Property

    Public ReadOnly Property hasfees As Boolean
        Get
            ' True when at least one payment method is enabled.
            Return PayByCash Or PayByCC Or PayByOther Or PayByPayPal Or PayByCC
        End Get
    End Property
    Public ReadOnly Property BUname As String
        Get
            ' The date is put first as yyMMdd, so backup names of the same competition order by
            ' date.
            Return Format(CompDate, "yyMMdd") & Name
        End Get
    End Property


    Public ReadOnly Property hasPortfolio As Boolean
        Get
            For Each med As clsMedium In MediumList
                If med.IsPortfolio Then
                    Return True
                End If
            Next
            Return False
        End Get
    End Property

    ReadOnly Property entryForwarding As String
        Get
            ' Media are checked in list order, and the first non-empty forwarding value wins; ""
            ' means no medium forwards entries.
            For Each med As clsMedium In MediumList
                If med.EntryForwarding <> "" Then Return med.EntryForwarding
            Next
            Return ""
        End Get
    End Property

    Public ReadOnly Property canDisposePrint As Boolean
        Get
            Return holdPrints Or ReturnPrints OrElse entryForwarding <> ""
        End Get
    End Property

    Public ReadOnly Property compID As String
        Get
            ' Takes the six characters after the last hyphen, so the directory name must have at
            ' least six characters there, or Substring throws; with no hyphen the result is "".
            Dim iNdx As Integer = PCSEntryDirectory.LastIndexOf("-")
            If iNdx = -1 Then
                Return ""
            End If
            Return PCSEntryDirectory.Substring(iNdx + 1, 6)
        End Get
    End Property

    Public ReadOnly Property totEntrants As Integer
        Get
            Return currEntrantList.Count
        End Get
    End Property

    WriteOnly Property reCalc As Boolean
        Set(value As Boolean)
            _reCalc = value
        End Set
    End Property
    Private _reCalc As Boolean = True

    ReadOnly Property EntrantCount As Integer
        Get
            Return _EntrantCount
        End Get
    End Property

    ReadOnly Property EntryCount As Integer
        Get
            Return _EntryCount
        End Get
    End Property

    ReadOnly Property AcceptanceCount As Integer
        Get
            Return _AcceptanceCount
        End Get
    End Property

    ReadOnly Property MedalCount As Integer
        Get
            Return _MedalCount
        End Get
    End Property

    ReadOnly Property CommendCount As Integer
        Get
            Return _CommendCount
        End Get
    End Property

    ReadOnly Property AwardCount As Integer
        Get
            Return _MedalCount + _CommendCount
        End Get
    End Property

    ReadOnly Property TotalScore As Single
        Get
            Return _TotalScore
        End Get
    End Property


    ReadOnly Property TotalPoints As Integer
        Get
            Return _TotalPoints
        End Get
    End Property

    ReadOnly Property DestroyCount As Integer
        Get
            Return _DestroyCount
        End Get
    End Property

    ReadOnly Property HoldCount As Integer
        Get
            Return _HoldCount
        End Get
    End Property

    ReadOnly Property ForwardCount As Integer
        Get
            Return _ForwardCount
        End Get
    End Property

    ''' <summary>
    ''' These are written only by recalcTotals and read only through the matching properties.
    ''' </summary>
    Dim _EntrantCount As Integer
    Dim _EntryCount As Integer
    Dim _AcceptanceCount As Integer
    Dim _MedalCount As Integer
    Dim _CommendCount As Integer
    Dim _TotalScore As Single
    Dim _TotalPoints As Integer
    Dim _DestroyCount As Integer
    Dim _HoldCount As Integer
    Dim _ForwardCount As Integer

    ''' <summary>
    ''' Counters are zeroed first, so every call gives the true totals.
    ''' </summary>
    Friend Sub recalcTotals()
        ' Zeroing first means repeated calls give fresh totals rather than accumulating.
        _EntrantCount = 0 : _EntryCount = 0 : _AcceptanceCount = 0 : _MedalCount = 0 : _CommendCount = 0 : _TotalScore = 0 : _TotalPoints = 0 : _DestroyCount = 0 : _HoldCount = 0 : _ForwardCount = 0
        For Each entrnt As clsEntrant In currEntrantList
            With entrnt
                ' Each entrant's media are recalculated before the entrant's own recalcTotals, and
                ' only then are the entrant's counters added in.
                For Each med As clsMedium In entrnt.MediumList
                    med.recalcTotals()
                Next
                .recalcTotals()


                ' Every entrant in currEntrantList is counted, including one with no entries.
                _EntrantCount += 1
                _EntryCount += .EntryCount
                _AcceptanceCount += .AcceptanceCount
                _MedalCount += .MedalCount
                _CommendCount += .CommendCount
                _TotalScore += .TotalScore
                _TotalPoints += .TotalPoints
                _DestroyCount += .DestroyCount
                _HoldCount += .HoldCount
                _ForwardCount += .ForwardCount
            End With
        Next

        ' Packages are recalculated here, but their figures are not added to the competition
        ' counters.
        For Each pkg As clsPackage In currPackageList
            pkg.recalcTotals()

        Next

    End Sub

    Sub New(Optional parent As Object = Nothing)
        MyBase.New(parent)
    End Sub

    Public Function SortKey() As Object
        ' The closing date as yyyyMMdd comes first, so a plain string comparison orders
        ' competitions by date, and the name breaks ties.
        Return Format(EntriesClose, "yyyyMMdd") & Name
    End Function


    Public Overrides Function ToString() As String
        Return SortKey()
    End Function


    ''' <summary>
    ''' Places in ascending sequence
    ''' </summary>
    ''' <param name="other">clubsummary being compared</param>
    ''' <remarks>the order of sorting must be in reverse order to match the way that order by works 
    ''' main sort key must be the last added
    ''' Sign used to get direction of sort correct
    ''' </remarks>
    Public Function CompareTo(other As clsCompetition) As Integer Implements IComparable(Of clsCompetition).CompareTo
        ' Equal keys give 0; otherwise -1 when the other key is greater, which gives ascending
        ' order.
        If SortKey() = other.SortKey() Then Return 0
        Return IIf(other.SortKey() > SortKey(), -1, 1)
    End Function

    Public Overrides Sub endXMLsection(cls As Object, parent As Object)
        MyBase.endXMLsection(cls, parent)

        ' Makes the competition just loaded the current one as soon as its section ends.
        currComp = Me
        ' Classes get SeqNo values in a single run across all media, in list order: two media with
        ' three and two classes give 1 to 3, then 4 and 5.
        Dim seqNo As Integer = 1

        For Each med In MediumList
            For Each cls1 In med.ClassList
                cls1.SeqNo = seqNo
                seqNo += 1
            Next
        Next

        ' This description value turns on both flags, but only when neither flag is set; if
        ' exactly one is already set, both stay as loaded.
        If description = "FIAP+PSA rules/Exhibition.html" AndAlso Not (IsFIAP Or IsPSA) Then
            IsFIAP = True
            IsPSA = True
        End If

    End Sub

    ''' <summary>
    ''' Hook to decrypt passwords as they are read in.
    ''' </summary>
    ''' <param name="tag">Identifies the value being processed</param>
    ''' <param name="value">Has the value read from the config file. It was written in encrypted form by UX</param>
    Public Overrides Function xmlPropertyValue(tag As String, ByRef value As String) As Object
        ' These tags are stored encrypted, and each is decrypted with its own named key; every
        ' other tag passes through unchanged.
        Select Case tag
            Case "PPAccount", "PPReceiver"
                Return Decrypt(value, "PP_ENCRYPTION_KEY")
            Case "StatusFTPPwd"
                Return Decrypt(value, "STATUS_PWD_ENCRYPTION_KEY")
            Case Else
                Return value
        End Select
    End Function

    Friend Overrides Function xmlExportObject(tag As String, obj As Object) As Object
        Dim pw As String
        ' This mirrors xmlPropertyValue with the same tag-to-key pairs, so a value saved and
        ' reloaded comes back as the plain text.
        Select Case tag
            Case "PPAccount", "PPReceiver"
                pw = Encrypt(CStr(obj), "PP_ENCRYPTION_KEY")
                Return pw
            Case "StatusFTPPwd"
                pw = Encrypt(CStr(obj), "STATUS_PWD_ENCRYPTION_KEY")
                Return pw
            Case Else
                Return obj
        End Select
    End Function

    Friend Sub reset()
        ' Timestamps are set back to the same fixed early date that reviewLastViewed starts with.
        LastWritten = New Date(1900, 1, 1)
        EntriesFinalised = False
        ScoresFinalised = False
        LastCashReport = New Date(1900, 1, 1)
        PrevCashReport = New Date(1900, 1, 1)
        LastEntrantSummary = New Date(1900, 1, 1)
        With Me
            For Each med As clsMedium In .MediumList

                For Each Class1 As clsClass In med.ClassList
                    With Class1
                        ' Per class, the acceptance threshold is zeroed, the finalisation and
                        ' display flags are cleared, and each award's availability is refilled to
                        ' its maximum.
                        .AcceptanceThreshold = 0


                        .ScoresFinalised = False
                        .DisplaySequenceSet = False
                        .ScoreBackupCompleted = False
                        For Each awd As clsAward In .AwardList
                            With awd
                                .Available = .MaxAwards
                            End With
                        Next

                        Class1 = Nothing
                    End With

                Next
            Next


        End With

    End Sub
    ''' <summary>
    ''' reset leaves the review set, its index and its last-viewed time unchanged.
    ''' </summary>
    Public Property reviewSet As List(Of clsEntrant)
    Public Property reviewIndex As Integer = 0
    Public Property reviewLastViewed As Date = New Date(1900, 1, 1)
End Class
