Namespace My.Resources

    '''<summary>
    '''  Classe di risorse fortemente tipizzata per la ricerca di stringhe localizzate e così via.
    '''</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("SoftMS.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property _16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cancel_48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cancel_48"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property floppy_disk_48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("floppy_disk_48"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
