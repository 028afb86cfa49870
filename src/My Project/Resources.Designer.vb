Namespace My.Resources
    ''' <summary>The program's images (blank placeholders), read from My Project/Resources.resx.</summary>
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager
        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Restaurant.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property _error() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_error", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property accept() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("accept", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property addinv() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("addinv", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property application_form_magnify() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("application_form_magnify", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property application_view_list() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("application_view_list", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property arrow_down() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("arrow_down", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property arrow_switch() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("arrow_switch", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property buscar() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("buscar", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cash() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cash", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property clientes() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("clientes", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property clock_error() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("clock_error", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property code_price() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("code_price", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cog_error() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cog_error", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property coins_add() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("coins_add", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property coins_delete() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("coins_delete", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property control_repeat() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("control_repeat", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cross() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cross", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property date_magnify() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("date_magnify", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property delete1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("delete1", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property deleteii() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("deleteii", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property disk() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("disk", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property diskcancel() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("diskcancel", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property door_out() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("door_out", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property help_here() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("help_here", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property lightning_go() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("lightning_go", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property lotesi() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("lotesi", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property medal_bronze_add() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("medal_bronze_add", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property money() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("money", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property page_white() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("page_white", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property preview() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("preview", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property printer_empty() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("printer_empty", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property report_user() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("report_user", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property style_edit() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("style_edit", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property table() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("table", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ticke() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ticke", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
