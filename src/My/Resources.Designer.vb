Option Strict On
Option Explicit On


Namespace My.Resources

    'Strongly-typed access to the images in Resources.resx.
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("WikiBrowser.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property gohome() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("gohome"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _1leftarrow() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("1leftarrow"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _1rightarrow() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("1rightarrow"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property reload() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("reload"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property player_play() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("player_play"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _stop() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("stop"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property playlist() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("playlist"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
