''' <summary>
''' Holds settings only and checks nothing, so callers must supply sensible values. A new instance
''' shows no details and has zero for sequence, fadeInOut and both timings until they are set,
''' because Visual Basic starts Boolean fields as False and Integer fields as 0.
''' </summary>
Class clsPDIShowOptions
    '''<summary>
    '''Display rank on the certificate
    '''</summary>
    Friend showRank As Boolean
    '''<summary>
    '''Display score on the certificate
    '''</summary>
    Friend showScore As Boolean
    '''<summary>
    '''Display the section name on the certificate
    '''</summary>
    Friend showTitle As Boolean
    '''<summary>
    '''Display the entrant/group name on the certificate
    '''</summary>
    Friend showEntrant As Boolean
    '''<summary>
    '''Display the club name on the certificate
    '''</summary>
    Friend showClub As Boolean
    '''<summary>
    '''Display the image name on the certificate
    '''</summary>
    Friend showFileName As Boolean
    '''<summary>
    '''Display the image id on the certificate
    '''</summary>
    Friend showID As Boolean
    '''<summary>
    '''Defines the order in which data is presented on the screen
    '''</summary>
    Friend sequence As Integer
    '''<summary>
    '''Defines whether the image fades in on top of the previous image
    '''</summary>
    Friend superimpose As Boolean
    '''<summary>
    '''Defines or reads whether the images fades in and out, as Opposed to using a cut fade
    '''</summary>
    Friend fadeInOut As Integer
    '''<summary>
    '''The time an image takes to fade in or out
    '''</summary>
    Friend fadeTime As Integer
    '''<summary>
    '''The length of time before the image is replaced by the next image
    '''</summary>
    Friend hideTime As Integer
End Class
