Namespace My.Resources

    ''' <summary>
    ''' The toolbar and menu images, read from the embedded Resources.resx.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property backup_48() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("backup_48"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property continue_24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("continue_24"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property continue_48() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("continue_48"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property copy_24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("copy_24"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property copy_48() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("copy_48"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property del_24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("del_24"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property del_48() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("del_48"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property help_48() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("help_48"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property license_48() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("license_48"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property new_24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("new_24"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property new_48() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("new_48"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pause_24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pause_24"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pause_48() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pause_48"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property rename_24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("rename_24"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property rename_48() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("rename_48"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property stop_24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("stop_24"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property stop_48() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("stop_48"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
