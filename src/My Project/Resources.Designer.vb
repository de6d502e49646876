Namespace My.Resources

    ''' <summary>
    ''' The pictures of Resources.resx, read through one ResourceManager.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("KasaMiddle.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property ZalvoLix_Logo_100x100px_300dpi() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ZalvoLix_Logo_100x100px_300dpi"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property esir_cover_by_melroto_400x600px() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("esir_cover_by_melroto_400x600px"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property esir_cover_by_eszter_400x600px() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("esir_cover_by_eszter_400x600px"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
