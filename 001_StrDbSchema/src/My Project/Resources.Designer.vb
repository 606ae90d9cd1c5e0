Namespace My.Resources

    ''' <summary>The project's resources (My Project\Resources.resx): the images of FSchema's buttons.</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("StrDbSchema.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property RehacerLista_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("RehacerLista_16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property openHS() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("openHS"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PropertiesHS() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PropertiesHS"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CascadeWindowsHS() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CascadeWindowsHS"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Cerrar16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Cerrar16"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
