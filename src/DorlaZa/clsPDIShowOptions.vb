''' <summary>
''' Bundles eight Boolean flags and four Integer values as Friend fields with no logic; unset fields
''' keep Visual Basic's defaults, False and 0.
''' </summary>
Class clsPDIShowOptions
    Friend showRank As Boolean
    Friend showScore As Boolean
    Friend showTitle As Boolean
    Friend showEntrant As Boolean
    Friend showClub As Boolean
    Friend showFileName As Boolean
    Friend showID As Boolean
    Friend sequence As Integer
    Friend superimpose As Boolean
    Friend fadeInOut As Integer
    Friend fadeTime As Integer
    Friend hideTime As Integer
End Class
