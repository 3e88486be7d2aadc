Namespace My.Resources

    'A strongly-typed resource class, for looking up the images in Resources.resx.
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("AirMusic.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property cog() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cog"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property default_album_cover2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("default_album_cover2"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property gray_background() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("gray_background"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property list_gray() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("list_gray"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property planetearthinspacehires() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("planetearthinspacehires"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property playing_gif() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("playing_gif"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property wmp_background() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("wmp_background"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property wmp_background2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("wmp_background2"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property wmp_background3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("wmp_background3"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
