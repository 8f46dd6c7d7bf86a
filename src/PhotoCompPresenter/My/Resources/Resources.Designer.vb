' The resources that the Presenter's code reads through My.Resources. No art came with the
' program: Resources.resx points each one at the blank placeholders in build/.
Namespace My.Resources

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("PhotoCompPresenter.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        ''' <summary>The invisible cursor shown over the projected image and the keypad score.</summary>
        Friend ReadOnly Property noCursor() As System.Windows.Forms.Cursor
            Get
                Return CType(ResourceManager.GetObject("noCursor"), System.Windows.Forms.Cursor)
            End Get
        End Property

        Friend ReadOnly Property UpArrow() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("UpArrow"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DownArrow() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("DownArrow"), System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
