''' <summary>
''' Declares the class body, which adds no members or behaviour here.
''' </summary>
Public Class Form1

End Class
