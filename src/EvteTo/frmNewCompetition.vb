''' <summary>
''' Declares a class whose body is empty, defining no members.
''' </summary>
Class frmNewCompetition

End Class
