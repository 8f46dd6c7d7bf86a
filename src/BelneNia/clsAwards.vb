' Passes the optional parent to its base class and adds nothing else.
Option Explicit On

Public Class clsAwards
  Inherits clsAwardsBase


  Public Sub New(Optional ByVal parent As Object = Nothing)
    MyBase.New(parent)
  End Sub
End Class
