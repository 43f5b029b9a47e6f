Namespace My.Resources

    'My Project/Resources.resx のリソースにアクセスするためのモジュールです。
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Prefecture_Silhouette.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        'タイトル画像 (PictureBox1)
        Friend ReadOnly Property 都道府県シルエット() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("都道府県シルエット"), System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
