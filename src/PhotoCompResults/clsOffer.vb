Option Compare Text
''' <summary>
''' Entry offer. Sorts and displays by Text only.
''' </summary>
Public Class clsOffer
    Inherits clsOfferBase
    Implements IComparable(Of clsOffer)

    Sub New(Optional parent As Object = Nothing)
        REM add session-specific code which should happen on object creation.            
        MyBase.New(parent)
    End Sub
    ''' <summary>
    ''' Uses Text, not getText, so offers with only translated text all sort as empty strings.
    ''' </summary>
    Public Overloads Function SortKey() REM implements iComparable 
        Return Text
    End Function
    REM Allow dropdown controls to show object as string.        
    Overrides Function ToString() As String
        ' Dropdowns show Text, which is blank when only a translation is filled.
        ToString = SortKey()
    End Function
    REM Add function for ArrayList Sort method.        
    Public Overloads Function CompareTo(other As clsOffer) As Integer _
    Implements IComparable(Of clsOffer).CompareTo

        REM NB don't add code to implement comparable unless/until instances replace Collection with List
        REM Sample code for getting a sort key
        REM sortkey is Key for  COLLECTION: String, Date or Double, etc.           
        REM for ARRAYLIST can be any object
        REM  If you are sorting on lists of things it makes sense to have SortKey return one atomic
        REM  value, like a date or number
        REM If you are sorting on specific events, the SortKey could return a vector value like event
        REM code ( or code & qualifying date ).  Comparable must return an integer (1, 0, -1) 
        REM so you couldn't compare event code and date.  If you wanted to compare a vector you 
        REM would have to return a collection but a string would also sort satisfactorily (incidently taking dates out of date order).
        REM If you want to compare a vector you'd have to add to compareTo something 
        REM like if sortKey1<sortKey2 then return -1
        REM If sortkey1 = sortkey2 then ...
        REM nb iif(eventcode Is "vv", -1, 1)

        CompareTo = If(SortKey() = other.SortKey, 0,
      IIf(other.SortKey() > SortKey(), -1, 1)) 'compare 2 sort keys.

    End Function

End Class
