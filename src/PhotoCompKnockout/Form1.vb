''' <summary>
''' Declares the form class Form1, which defines no members or behaviour here.
''' </summary>
Public Class Form1

End Class
