Namespace My.Resources

    ''' <summary>
    ''' The context menu's images, read from Resources.resx. Each is a blank placeholder.
    ''' </summary>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Database.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Copy_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Copy_icon"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property paste_icon_2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("paste_icon_2"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property export_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("export_icon"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property import_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("import_icon"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
