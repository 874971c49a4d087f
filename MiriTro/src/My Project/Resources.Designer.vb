Namespace My.Resources

    ''' <summary>
    ''' Strongly typed access to My Project/Resources.resx (embedded as MiriTro.Resources).
    ''' </summary>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("MiriTro.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property DaldaDorCircleBorderGlass() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("DaldaDorCircleBorderGlass"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Tools32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Tools32"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property checkbox_0() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("checkbox_0"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property conn_modem_shadow() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("conn_modem_shadow"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property exit_icon() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("exit_icon"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property info_32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("info_32"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property info_48() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("info_48"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property optimize48tools() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("optimize48tools"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property question48() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("question48"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property right_blue_buble() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("right_blue_buble"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property settings_load() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("settings_load"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property settings_original_yellow() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("settings_original_yellow"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property settings_reload() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("settings_reload"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property settings_save() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("settings_save"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property settings_windows_default() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("settings_windows_default"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property warning16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("warning16"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
