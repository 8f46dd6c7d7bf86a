' Holds one person's name parts, honours, text and awards, and builds display, award and sort
' strings from them. Instances are ordered by the ReportSeq of each one's first award, so sorting
' a list puts lower report sequences first.
Imports System

Public Class clsAwarded
	Implements IComparable(Of clsAwarded)

	Public Overridable Property MediumName As String = ""
	Public Overridable Property ClassName As String = ""
	Public Overridable Property LastName As String = ""
	Public Overridable Property FirstName As String = ""
	Public Overridable Property Title As String = ""
	Public Overridable Property Honours As String = ""
	Public Overridable Property Text As String = ""
	Public ReadOnly Property AwardList As New List(Of clsAward)

	Public ReadOnly Property ShortName
		Get
			' Trim drops the joining space when a part is empty: FirstName "" and LastName "Smith"
			' give "Smith".
			Return (_FirstName & " " & _LastName).Trim
		End Get
	End Property

	Public ReadOnly Property FullName
		Get
			Return (ShortName & " " & _Honours).Trim
		End Get
	End Property

	''' <summary>The award names, joined by spaces (the awards field reads this).</summary>
	Public ReadOnly Property awardString As String
		Get
			Return String.Join(" ", AwardList.Select(Function(a) a.Name)).Trim
		End Get
	End Property

	Public ReadOnly Property SortName As String
		Get
			Return _LastName & " " & _FirstName
		End Get
	End Property

	Function CompareTo(other As clsAwarded) As Integer Implements IComparable(Of clsAwarded).CompareTo

		' Sorts ascending by the first award's ReportSeq: this 2 and other 5 give -1. Both
		' AwardList collections need at least one item, or Item(0) throws.
		Return If(other.AwardList.Item(0).ReportSeq > AwardList.Item(0).ReportSeq, -1, If(other.AwardList.Item(0).ReportSeq <> AwardList.Item(0).ReportSeq, 1, 0))

	End Function

End Class
