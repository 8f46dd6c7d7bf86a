''' <summary>
''' Declares a form class that adds no members or event handlers of its own.
''' </summary>
Public Class Form1

End Class
