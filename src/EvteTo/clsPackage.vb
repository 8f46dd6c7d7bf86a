' Extends the package base, a group of entrants linked by ID, with address formatting, payment
' status, roll-up totals and multi-key sorting. EntrantList resolves EntrantIDs afresh on every
' read, and both paymentStatus and recalcTotals walk it. The totals properties return what the
' last recalcTotals stored. addEntrant and removeEntrant update both sides of the link together,
' the ID list here and PackageID on the entrant, and flag the package as updated. Sorting uses the
' shared sortKeys set by setSortKey and read by CompareTo.
Option Compare Text
Partial Public Class clsPackage : Inherits clsPackageBase : Implements IComparable(Of clsPackage)
    Public Shared sortKeys As New List(Of Short)
    Public Shared Sub setSortKey(ParamArray key() As Short)
        sortKeys = New List(Of Short)(key)
    End Sub
    Public ReadOnly Property EntrantList() As List(Of clsEntrant)
        Get
            Dim list As New List(Of clsEntrant)
            ' IDs with no matching entrant are skipped, so the list can be shorter than
            ' EntrantIDs.
            For Each e As Integer In EntrantIDs
                Dim Ent As clsEntrant = findEntrantByID(e)
                If Ent IsNot Nothing Then list.Add(Ent)
            Next
            Return list
        End Get
    End Property
    Private _wasUpdated As Boolean = False
    Public Property wasUpdated As Boolean
        Get
            Return _wasUpdated
        End Get
        Set(ByVal value As Boolean)
            _wasUpdated = value
        End Set
    End Property
    Public ReadOnly Property emailID As String
        Get
            Return getEmailID(Email, Suffix)
        End Get
    End Property
    Public ReadOnly Property owner As clsEntrant
        Get
            ' An emailID of "_" yields no owner. Otherwise the owner is the first entrant in
            ' currEntrantList with an equal emailID, compared case-insensitively, or Nothing if
            ' there is none.
            If emailID = "_" Then Return Nothing
            Return currEntrantList.Find(Function(e) e.emailID = emailID)
        End Get
    End Property
    Public ReadOnly Property addressLine(ndx As Integer, maxLines As Integer, Optional addCtry As Boolean = True) As String
        Get
            Dim delim() As Char = {"|"}
            ' ndx counts from 1 over the non-empty lines left after splitting on "|". For example,
            ' ndx 2 returns the second such line, and an ndx past the last line returns "".
            Dim alist As String() = makeFullAddress(Post, Country, maxLines, "|", addCtry).Split(delim, StringSplitOptions.RemoveEmptyEntries)
            Return If(ndx > alist.Length, "", alist(ndx - 1))
        End Get
    End Property
    Public ReadOnly Property fullAddress(maxLines As Integer, Optional delim As String = vbNewLine, Optional addCtry As Boolean = True) As String
        Get
            Return makeFullAddress(Post, Country, maxLines, delim, addCtry)
        End Get
    End Property
    Private _disposal As Char = "D"
    Public Property disposal As Char
        Get
            Return _disposal
        End Get
        Set(value As Char)
            _disposal = value
        End Set
    End Property
    Public ReadOnly Property paymentStatus As String
        Get
            Dim totFee As Single = 0
            Dim totPaid As Single = 0
            Dim entStatus As String = ""
            For Each ent As clsEntrant In EntrantList
                ' Fee and payment sums cover every entrant, but the method label comes from the
                ' last paying entrant with a known code. For example, a cash payer followed by a
                ' "CC" payer gives "cc". An unknown code keeps the earlier label.
                totFee += ent.Fee
                totPaid += ent.FeePaid
                If ent.FeePaid > 0 Then
                    If ent.PaymentMethod = "CA" Then entStatus = "cash"
                    If ent.PaymentMethod = "PP" Then entStatus = "PP"
                    If ent.PaymentMethod = "PO" Then entStatus = "other"
                    If ent.PaymentMethod = "CC" Then entStatus = "cc"
                End If
            Next
            ' Checked in this order. With fees of 20 and 20, a payment of 40 gives "Paid by ...",
            ' 0 gives "UNPAID", 50 gives "Over-Paid" and 10 gives "Part-Paid". No fee at all gives
            ' "".
            If totFee = 0 Then Return ""
            If totFee = totPaid Then Return "Paid by " & entStatus
            If totPaid = 0 Then Return "UNPAID"
            If totPaid > totFee Then Return "Over-Paid"
            Return "Part-Paid"
        End Get
    End Property
    Private _EntrantCount As Integer
    Public ReadOnly Property EntrantCount() As Integer
        Get
            Return _EntrantCount
        End Get
    End Property
    Private _EntryCount As Integer
    Public ReadOnly Property EntryCount() As Integer
        Get
            Return _EntryCount
        End Get
    End Property
    Private _AcceptanceCount As Integer
    Public ReadOnly Property AcceptanceCount() As Integer
        Get
            Return _AcceptanceCount
        End Get
    End Property
    Private _MedalCount As Integer
    Public ReadOnly Property MedalCount() As Integer
        Get
            Return _MedalCount
        End Get
    End Property
    Private _CommendCount As Integer
    Public ReadOnly Property CommendCount() As Integer
        Get
            Return _CommendCount
        End Get
    End Property
    Public ReadOnly Property AwardCount() As Integer
        Get
            Return _MedalCount + _CommendCount
        End Get
    End Property
    Private _TotalScore As Single
    Public ReadOnly Property TotalScore() As Single
        Get
            Return _TotalScore
        End Get
    End Property
    Private _TotalPoints As Integer
    Public ReadOnly Property TotalPoints() As Integer
        Get
            Return _TotalPoints
        End Get
    End Property
    Private _MailBackCount As Integer
    Public ReadOnly Property MailBackCount() As Integer
        Get
            Return _MailBackCount
        End Get
    End Property
    Private _DestroyCount As Integer
    Public ReadOnly Property DestroyCount() As Integer
        Get
            Return _DestroyCount
        End Get
    End Property
    Private _HoldCount As Integer
    Public ReadOnly Property HoldCount() As Integer
        Get
            Return _HoldCount
        End Get
    End Property
    Private _ForwardCount As Integer
    Public ReadOnly Property ForwardCount() As Integer
        Get
            Return _ForwardCount
        End Get
    End Property
    ''' <summary>
    ''' Totals are zeroed first, so each call gives the true totals. EntrantCount counts only IDs
    ''' that resolve to an entrant.
    ''' </summary>
    Friend Sub recalcTotals()
        _EntrantCount = 0 : _EntryCount = 0 : _AcceptanceCount = 0 : _MedalCount = 0 : _CommendCount = 0 : _TotalScore = 0 : _TotalPoints = 0 : _MailBackCount = 0 : _DestroyCount = 0 : _HoldCount = 0 : _ForwardCount = 0
        ' Sums the entrants' figures as they stand; this does not make any entrant recalculate.
        For Each Ent As clsEntrant In EntrantList
            With Ent
                _EntrantCount += 1
                _EntryCount += .EntryCount
                _AcceptanceCount += .AcceptanceCount
                _MedalCount += .MedalCount
                _CommendCount += .CommendCount
                _TotalScore += .TotalScore
                _TotalPoints += .TotalPoints
                _MailBackCount += .MailBackCount
                _DestroyCount += .DestroyCount
                _HoldCount += .HoldCount
                _ForwardCount += .ForwardCount
            End With
        Next
    End Sub
    '============================================================================
    ' Special Events
    Public Sub New(Optional ByVal parent As Object = Nothing)
        MyBase.New(parent)
    End Sub
    Public Function SortKey(ByVal sortType As Short)
        Select Case sortType
            ' Both name codes map to SortName. The club key goes through owner, so a package
            ' without an owner sorts with a blank club. Unknown codes fall back to ID.
            Case cskName, cskEntrantName : Return SortName
            Case cskEmail : Return Email
            Case cskEmailID : Return emailID
            Case cskCountry : Return Country
            Case cskClub
                Dim ownerEntrant As clsEntrant = owner
                Return If(ownerEntrant Is Nothing, "", ownerEntrant.ClubName)
            Case Else : Return ID
        End Select
    End Function
    Public Overloads Overrides Function ToString() As String
        Return FullName
    End Function
    Public Function CompareTo(other As clsPackage) As Integer Implements IComparable(Of clsPackage).CompareTo
        For Each key As Int16 In sortKeys
            ' The key is made positive before lookup, and only Math.Sign applies the direction.
            ' For example, key -cskEmail puts "b@" before "a@".
            Dim k = Math.Abs(key)
            If SortKey(k) <> other.SortKey(k) Then
                Return IIf(other.SortKey(k) > SortKey(k), -1, +1) * Math.Sign(key)
            End If
        Next
        Return 0
    End Function
    Friend Sub addEntrant(ent As clsEntrant)
        EntrantIDs.Add(ent.ID)
        ' Sets the entrant's back-link to this package so that both sides agree.
        ent.PackageID = ID
        _wasUpdated = True
    End Sub
    Friend Sub removeEntrant(ent As clsEntrant)
        EntrantIDs.Remove(ent.ID)
        ' The package link and ownership are cleared before calcFee(False) runs, so the fee is
        ' worked out with PackageID 0.
        ent.PackageID = 0
        ent.IsPackageOwner = False
        ent.Fee = ent.calcFee(False)
        _wasUpdated = True
    End Sub
End Class
