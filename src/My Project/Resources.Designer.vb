Namespace My.Resources

    'The program's icon and pictures, read from Resources.resx.
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("KBoost.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property KBoost() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("KBoost"), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property Unboosted() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Unboosted"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Processing() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Processing"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Boosted() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Boosted"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Report() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Report"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Settings() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Settings"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property List() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("List"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Quit() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Quit"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property refresh() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("refresh"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property remove() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("remove"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property add() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("add"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property edit() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("edit"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property search() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("search"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
