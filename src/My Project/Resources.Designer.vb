Namespace My.Resources

    'Typed access to the images in My Project/Resources.resx.
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("DorreLio.Printer.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property apply_32x32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("apply_32x32"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cancel_32x32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cancel_32x32"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LORVOTOR_Logo_White_Horz() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("LORVOTOR_Logo_White_Horz"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Apex_Logo_11_30_17_cmyk_MASTER() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Apex_Logo_11_30_17_cmyk_MASTER"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
