Option Compare Text
''' <summary>
''' What the results screens add to the shared entry (the rest of clsEntry is in the core).
''' </summary>
Partial Public Class clsEntry
    ''' <summary>
    ''' The entry's total score in a score round (pass), -1 the current one: the judges' total, or
    ''' for a portfolio class the sum over its round.
    ''' </summary>
    Public ReadOnly Property scoreTotal(round As Integer) As Single
        Get
            Return score(round)
        End Get
    End Property
End Class
