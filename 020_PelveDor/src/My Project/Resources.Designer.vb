Namespace My.Resources

    ''' <summary>The project's resources (My Project\Resources.resx).</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("PelveDor.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Aceptar_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Aceptar_16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Cancelar() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Cancelar"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
