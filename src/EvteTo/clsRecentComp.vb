' Represents one recently used competition that sorts by when it was last used, falling back to
' its competition date when LastUsedDate is 1 January 1900. ToString builds the display text and
' trims it to the shared controlToFit when one is set. Template instances are never written out as
' XML.
Option Compare Text

Public Class clsRecentComp
    Inherits clsRecentCompBase
    Implements IComparable(Of clsRecentComp)

    Private _isTemplate As Boolean = False
    ''' <summary>
    ''' This is shared by every instance, so setting it once changes how all of them render in
    ''' ToString.
    ''' </summary>
    Public Shared controlToFit As Control = Nothing

    Property isTemplate() As Boolean
        Get
            Return _isTemplate
        End Get
        Set(value As Boolean)
            _isTemplate = value
        End Set
    End Property

    ''' <summary>
    ''' This is because the combination of name and compDate is not always unique.
    ''' 
    Shadows ReadOnly Property ID As String
        Get
            ' Adding the bracketed Path keeps two entries apart even when they share a name and a
            ' formatted date.
            Return Name & " " & pcsDateFormat(CompDate) & " [" & Path & "]"
        End Get
    End Property


    Sub New(Optional ByVal parent As Object = Nothing)
        MyBase.New(parent)
    End Sub

    ''' <summary>
    ''' This is an IComparable function to provide a default sort order for the class.
    ''' 
    Function SortKey()
        ' The fixed yyyy-MM-dd HH:mm:ss layout makes plain string order follow time order.
        If LastUsedDate = New DateTime(1900, 1, 1) Then
            Return Format(CompDate, "yyyy-MM-dd HH:mm:ss")
        Else
            Return Format(LastUsedDate, "yyyy-MM-dd HH:mm:ss")
        End If
    End Function

    Overrides Function ToString() As String
        If Name Is Nothing Then Return ""

        Dim t = Name
        ' When CompDate is 1 January 1900, the text shows the name alone, with no date suffix.
        If CompDate <> New DateTime(1900, 1, 1) Then
            t = t & " on " & pcsDateFormat(CompDate)
        End If
        If controlToFit Is Nothing Then
            Return t
        Else
            Return fitStringToField(t, controlToFit)
        End If
    End Function

    ''' <summary>
    ''' This provides comparison based on the SortKey
    ''' 
    Public Function CompareTo(other As clsRecentComp) As Integer Implements IComparable(Of clsRecentComp).CompareTo
        If SortKey() = other.SortKey Then
            CompareTo = 0
        Else
            ' The entry with the larger key sorts later, so lists come out oldest first.
            CompareTo = IIf(other.SortKey > SortKey(), -1, 1)
        End If
    End Function

    Public Overrides Sub writeData(xmlWriter As clsXMLwriter)
        ' Template entries write nothing to the XML.
        If _isTemplate Then
            Return
        End If

        MyBase.writeData(xmlWriter)
    End Sub

End Class
