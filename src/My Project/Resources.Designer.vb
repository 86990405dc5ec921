Namespace My.Resources

    ' The strongly typed access to Resources.resx, as the resource designer writes it.
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("TaskClock.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Clock_01() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Clock_01"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Settings() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Settings"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PDF() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PDF"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Play() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Play"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Pause() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Pause"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Checked_Accept() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Checked_Accept"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Trash_Empty_icon() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Trash_Empty_icon"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Trash_Full_icon() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Trash_Full_icon"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property wallppr045() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("wallppr045"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module

End Namespace
