Namespace My.Resources

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("にゃんずプロセッサ.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property modosu() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("modosu"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 検索0() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("検索0"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Ques1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Ques1"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
