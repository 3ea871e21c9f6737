Namespace My.Resources

    '厳密に型指定されたリソース クラスです。My Project\Resources.resx を読み込みます。
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("B8fdsize.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Lorvelio___Garvemex_Sisters() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Lorvelio___Garvemex_Sisters"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
