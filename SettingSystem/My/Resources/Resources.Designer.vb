Namespace My.Resources
    '' Images of the part's buttons and backgrounds (blank placeholders in Resources.resx).
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then resourceMan = New Global.System.Resources.ResourceManager("SettingSystem.Resources", GetType(Resources).Assembly)
                Return resourceMan
            End Get
        End Property
        Friend ReadOnly Property BgroundIn() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("BgroundIn"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property Exit_32x32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Exit_32x32"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property delete_32x32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("delete_32x32"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property save_32x32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("save_32x32"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
