''' <summary>
''' Modeless notice shown while checkUpdateEmail changes the organisation's mail forwarding.
''' </summary>
Public Class frmWarnEmailUpdate
End Class
