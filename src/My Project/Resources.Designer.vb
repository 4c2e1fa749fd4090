Namespace My.Resources

    'The images of the program's buttons and menus, read from Resources.resx.
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("obratec.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Add_16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Add_16x16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property addressbook_edit() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("addressbook_edit", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property administrative_tools() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("administrative_tools", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property arrow25251() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("arrow25251", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property book() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("book", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bookmark_edit() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bookmark_edit", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property dollars() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("dollars", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property download() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("download", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property gnome_logout() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("gnome_logout", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property info() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("info", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property key() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("key", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property logo1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("logo1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property money() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("money", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property report_user() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("report_user", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property search_button() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("search_button", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property service_manager() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("service_manager", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property settings() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("settings", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tit2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("tit2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property user_male_add() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("user_male_add", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

    End Module
End Namespace
