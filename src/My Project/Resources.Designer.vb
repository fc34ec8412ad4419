Namespace My.Resources

    'Strongly typed access to "My Project/Resources.resx": the toolbar images of FrmPrincipale.
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("print_your_list.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property _660574() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("660574"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _66print0755() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("66print0755"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _exit() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("exit"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property about() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("about"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property apri() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("apri"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property reset() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("reset"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
