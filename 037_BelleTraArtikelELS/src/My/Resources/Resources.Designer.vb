Namespace My.Resources
    ''' <summary>
    ''' The images of My/Resources/Resources.resx (the buttons of the supplier dialog, the wait form).
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Public Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager

        Public ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then resourceMan = New Global.System.Resources.ResourceManager("BelleTra.ArtikelELS.Resources", GetType(Resources).Assembly)
                Return resourceMan
            End Get
        End Property

        Public ReadOnly Property close() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("close"), System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property add() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("add"), System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property wait() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("wait"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
