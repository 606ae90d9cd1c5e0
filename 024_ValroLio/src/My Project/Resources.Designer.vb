Namespace My.Resources

    ''' <summary>The project's resources (My Project\Resources.resx).</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("ValroLio.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Ok_16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Ok_16x16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Ok_32x32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Ok_32x32"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Cancel_16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Cancel_16x16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Cancel_32x32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Cancel_32x32"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Retry_16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Retry_16x16"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
