Namespace My.Resources

    ''' <summary>
    ''' The images the forms and Common name as My.Resources.X, from Resources.resx beside this file
    ''' (embedded as HGM8100N.Resources.resources). Each call returns a new Bitmap.
    ''' </summary>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("HGM8100N.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property BlackL() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("BlackL"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Green_Ulight() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Green_Ulight"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LED亮() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("LED亮"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Led_Q_gray() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Led_Q_gray"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Led_Q_red() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Led_Q_red"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NEW0() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("NEW0"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ULight() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ULight"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ULightBlack() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ULightBlack"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _auto() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_auto"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _stop() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_stop"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property gem_CO_gray() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("gem_CO_gray"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property gen_CO_green() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("gen_CO_green"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property gen_gray() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("gen_gray"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property gen_green() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("gen_green"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property load_gray() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("load_gray"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property load_green() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("load_green"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property main_gray() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("main_gray"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property mains_CO_gray() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("mains_CO_gray"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property mains_CO_green() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("mains_CO_green"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property mains_green() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("mains_green"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property manual() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("manual"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property start() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("start"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property xiaoyin() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("xiaoyin"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 开关_合() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("开关_合"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 开关_断() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("开关_断"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 急停_合() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("急停_合"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 急停_断() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("急停_断"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
