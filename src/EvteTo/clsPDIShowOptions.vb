''' <summary>
''' Plain settings holder; unset flags read as False and unset times as 0.
''' </summary>
Friend Class clsPDIShowOptions
    Friend showRank As Boolean  ' show rank on slide
    Friend showScore As Boolean  ' show score on slide
    Friend showTitle As Boolean
    Friend showEntrant As Boolean
    Friend showClub As Boolean
    Friend showFileName As Boolean
    Friend showID As Boolean
    Friend sequence As Integer ' can the be changed by: randomising / sequencing / by rank magnitude
    Friend superimpose As Boolean       'whether to use gradings / personal awards
    Friend fadeInOut As Integer     'time for fade in/out
    Friend fadeTime As Integer  'how long a fade in/out is
    Friend hideTime As Integer  'hide scores/score/award/achievement until
End Class
