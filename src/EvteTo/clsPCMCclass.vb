''' <summary>
''' Holds the settings and lists for one class, adding two flags (Rosettes and SingleWinner, both
''' False by default) and two collections to what clsClass provides. The collection getters return
''' the live Collection objects rather than copies, so anything a caller adds lands in this
''' instance. The setters replace a collection outright, and any caller still holding the old
''' reference keeps the old list.
''' </summary>
Public Class clsPCMCclass
    Inherits clsClass

    Private _Rosettes As Boolean = False
    Private _SingleWinner As Boolean = False

    Private _ClassAwardCollection As New Collection             'objects of type clsAward
    Private _PCMCentryList As New Collection                    'objects of type clsParticipantEntry


    Public Property Rosettes As Boolean
        Get
            Rosettes = _Rosettes
        End Get
        Set(value As Boolean)
            _Rosettes = value
        End Set
    End Property

    Public Property SingleWinner As Boolean
        Get
            SingleWinner = _SingleWinner
        End Get
        Set(value As Boolean)
            _SingleWinner = value
        End Set
    End Property

    Public Property ClassAwardCollection() As Collection
        Get
            ClassAwardCollection = _ClassAwardCollection
        End Get
        Set(ByVal value As Collection)
            _ClassAwardCollection = value
        End Set
    End Property

    Public Property PCMCentryList As Collection
        Get
            PCMCentryList = _PCMCentryList
        End Get
        Set(ByVal value As Collection)
            _PCMCentryList = value
        End Set
    End Property

End Class
