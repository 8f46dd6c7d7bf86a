' Extends clsClass with two flags and two collections; the properties simply pass through to the
' fields, so the collection setters replace the whole object and anyone holding the old reference
' stops seeing changes.
Option Explicit On
Option Strict On

Public Class clsPCMCclass
    Inherits clsClass

    Private _Rosettes As Boolean = False
    Private _SingleWinner As Boolean = False
    ''' <summary>
    ''' Both collections start as empty objects rather than Nothing, so callers can add items
    ''' without assigning a collection first.
    ''' </summary>
    Private _ClassAwardCollection As New Collection
    Private _PCMCentryList As New Collection

    Public Property Rosettes() As Boolean
        Get
            Rosettes = _Rosettes
        End Get
        Set(value As Boolean)
            _Rosettes = value
        End Set
    End Property
    Public Property SingleWinner() As Boolean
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
        Set(value As Collection)
            _ClassAwardCollection = value
        End Set
    End Property
    Public Property PCMCentryList() As Collection
        Get
            PCMCentryList = _PCMCentryList
        End Get
        Set(value As Collection)
            _PCMCentryList = value
        End Set
    End Property

End Class
