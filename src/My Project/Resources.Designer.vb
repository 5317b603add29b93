Namespace My.Resources

    'Acesso às imagens de Resources.resx
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("ITT11Tool.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property ITT11() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ITT11"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Logo1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Logo1"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
