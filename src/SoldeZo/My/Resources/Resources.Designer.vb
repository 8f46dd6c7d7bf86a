Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  The program's resources (My/Resources/Resources.resx).
    '''</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then resourceMan = New Global.System.Resources.ResourceManager("SoldeZo.Resources", GetType(Resources).Assembly)
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  The slide show's cursor (hides the mouse pointer over the images).
        '''</summary>
        Friend ReadOnly Property noCursor() As System.Windows.Forms.Cursor
            Get
                Return CType(ResourceManager.GetObject("noCursor"), System.Windows.Forms.Cursor)
            End Get
        End Property
    End Module
End Namespace
