' Gives components and sections an ordering by their Seq value, so lists of them can be sorted and
' shown by sequence number. SortKey supplies that value to both CompareTo and ToString. The
' section subclass also keeps a height value that nothing here reads.
Option Compare Text

Public Class clsComponent : Inherits clsComponentBase
    Implements IComparable(Of clsComponent)

    Public Sub New(Optional ByVal parent As Object = Nothing)
        MyBase.New(parent)
    End Sub

    Public Function SortKey() As Object
        Return Seq
    End Function

    Public Overrides Function ToString() As String
        Return SortKey()
    End Function

    ''' <summary>
    ''' The keys are boxed integers, so they compare numerically. For example, if this Seq is 3 and
    ''' the other is 5, the other is larger and the result is -1, so this item sorts first. Equal
    ''' Seq values give 0.
    ''' </summary>
    Public Function CompareTo(ByVal other As clsComponent) As Integer Implements System.IComparable(Of clsComponent).CompareTo
        If SortKey() = other.SortKey() Then
            Return 0
        Else : Return IIf(other.SortKey() > SortKey(), -1, 1)
        End If
    End Function
End Class

Public Class clsSection : Inherits clsSectionBase
    Implements IComparable(Of clsSection)

    ''' <summary>
    ''' Plain backing store for height; nothing in this class reads it.
    ''' </summary>
    Private _height As Integer
    Property height As Integer
        Get
            Return _height
        End Get
        Set(value As Integer)
            _height = value
        End Set
    End Property

    Public Sub New(Optional ByVal parent As Object = Nothing)
        MyBase.New(parent)
    End Sub

    Public Function SortKey() As Object
        Return Seq
    End Function

    ''' <summary>
    ''' Converts the boxed Seq to its string form, so a section with Seq 7 displays as "7".
    ''' </summary>
    Public Overrides Function ToString() As String
        Return SortKey()
    End Function

    Public Function CompareTo(ByVal other As clsSection) As Integer Implements System.IComparable(Of clsSection).CompareTo
        If SortKey() = other.SortKey() Then
            Return 0
        Else : Return IIf(other.SortKey() > SortKey(), -1, 1)
        End If
    End Function
End Class
