Namespace My.Resources
    '' Images of the part's buttons and backgrounds (blank placeholders in Resources.resx).
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then resourceMan = New Global.System.Resources.ResourceManager("Inventory_Stocks.Resources", GetType(Resources).Assembly)
                Return resourceMan
            End Get
        End Property
        Friend ReadOnly Property Barcode_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Barcode_icon"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property Exit_32x32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Exit_32x32"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property Glyphish_Glyphish_195_barcode() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Glyphish_Glyphish_195_barcode"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property Glyphish_Glyphish_32_iphone() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Glyphish_Glyphish_32_iphone"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property Search() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Search"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property add_32x32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("add_32x32"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property delete_32x32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("delete_32x32"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property down_32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("down_32"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property edit_32x32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("edit_32x32"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property error_32x32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("error_32x32"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property folder_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("folder_icon"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property lens_32x32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("lens_32x32"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property loading31() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("loading31"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property prev_over() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("prev_over"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property print_32x32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("print_32x32"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property refresh_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("refresh_icon"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property save_32x32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("save_32x32"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property undo_32x32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("undo_32x32"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property xl() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("xl"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
