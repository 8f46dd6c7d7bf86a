''' <summary>
''' Extends clsClass with two Boolean flags and two Collections, each behind a read/write property
''' that stores or returns the value as given, without checks.
''' </summary>
Public Class clsPCMCclass
    Inherits clsClass

    Private _Rosettes As Boolean = False
    Private _SingleWinner As Boolean = False
    ''' <summary>
    ''' Both collections start empty rather than Nothing. The getters hand out this same instance,
    ''' so items added through a property change this object's own contents.
    ''' </summary>
    Private _ClassAwardCollection As New Collection
    Private _PCMCentryList As New Collection

    Public Sub New()
        MyBase.New(Nothing)
    End Sub

    Public Property Rosettes() As Boolean
        Get
            Return _Rosettes
        End Get
        Set(ByVal value As Boolean)
            _Rosettes = value
        End Set
    End Property

    Public Property SingleWinner() As Boolean
        Get
            Return _SingleWinner
        End Get
        Set(ByVal value As Boolean)
            _SingleWinner = value
        End Set
    End Property

    Public Property ClassAwardCollection() As Collection
        Get
            Return _ClassAwardCollection
        End Get
        Set(ByVal value As Collection)
            ' Nothing is accepted here, after which the getter returns Nothing.
            _ClassAwardCollection = value
        End Set
    End Property

    Public Property PCMCentryList() As Collection
        Get
            Return _PCMCentryList
        End Get
        Set(ByVal value As Collection)
            _PCMCentryList = value
        End Set
    End Property

End Class
