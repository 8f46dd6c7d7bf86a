''' <summary>
''' Groups eight Boolean flags and four Integer values as Friend fields with no logic, so any code
''' in the assembly can read or set them directly; fields never set stay False or 0.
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
