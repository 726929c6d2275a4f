Namespace My.Resources
    '' Images of the part's buttons and backgrounds (blank placeholders in Resources.resx).
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then resourceMan = New Global.System.Resources.ResourceManager("BasicData.Resources", GetType(Resources).Assembly)
                Return resourceMan
            End Get
        End Property
        Friend ReadOnly Property Action_bookmark_silver_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Action_bookmark_silver_icon"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property Actions_bookmark_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Actions_bookmark_icon"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property Backup_restore_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Backup_restore_icon"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property Badge_tick() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Badge_tick"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property Barcode_Scanner_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Barcode_Scanner_icon"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property Barcode_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Barcode_icon"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property Camera_icon__2_() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Camera_icon__2_"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property Exit_32x32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Exit_32x32"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property Medical_invoice_information_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Medical_invoice_information_icon"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property Mimetypes_application_vnd_ms_excel_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Mimetypes_application_vnd_ms_excel_icon"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property Package_add_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Package_add_icon"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property Printer() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Printer"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property _15_Tick_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_15_Tick_icon"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property _17_Paste_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_17_Paste_icon"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property add_32x32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("add_32x32"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property barcode_icon__1_() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("barcode_icon__1_"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property basket_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("basket_icon"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property check_list_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("check_list_icon"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property check_mark_32x321() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("check_mark_32x321"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property coupon_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("coupon_icon"), System.Drawing.Bitmap)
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
        Friend ReadOnly Property error_32x321() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("error_32x321"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property gift_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("gift_icon"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property lens_32x32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("lens_32x32"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property library_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("library_icon"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property price_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("price_icon"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property print_32x32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("print_32x32"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property props() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("props"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property round_add_32x32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("round_add_32x32"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property save_32x32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("save_32x32"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property scissors_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("scissors_icon"), System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property undo_32x32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("undo_32x32"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
