Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  The library's resources (My.Resources): the table button's image.
    '''</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("TordaRa.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property table() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("table"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
