Namespace My.Resources
    ''' <summary>
    ''' The images of this library. The image files are not part of the sources, so each one is a
    ''' blank 16x16 placeholder of the size the toolbars and buttons expect.
    ''' </summary>
    Friend Module Resources
        Private Function Imagen() As System.Drawing.Bitmap
            Return New System.Drawing.Bitmap(16, 16)
        End Function

        Friend ReadOnly Property Anular_16x16() As System.Drawing.Bitmap
            Get
                Return Imagen()
            End Get
        End Property

        Friend ReadOnly Property ArrowDown_16x16() As System.Drawing.Bitmap
            Get
                Return Imagen()
            End Get
        End Property

        Friend ReadOnly Property ArrowUp_16x16() As System.Drawing.Bitmap
            Get
                Return Imagen()
            End Get
        End Property

        Friend ReadOnly Property Calendario_16x16() As System.Drawing.Bitmap
            Get
                Return Imagen()
            End Get
        End Property

        Friend ReadOnly Property Cancel_16x16() As System.Drawing.Bitmap
            Get
                Return Imagen()
            End Get
        End Property

        Friend ReadOnly Property Clone_16x16() As System.Drawing.Bitmap
            Get
                Return Imagen()
            End Get
        End Property

        Friend ReadOnly Property Close_16x16() As System.Drawing.Bitmap
            Get
                Return Imagen()
            End Get
        End Property

        Friend ReadOnly Property Copy_16x16() As System.Drawing.Bitmap
            Get
                Return Imagen()
            End Get
        End Property

        Friend ReadOnly Property Cut_16x16() As System.Drawing.Bitmap
            Get
                Return Imagen()
            End Get
        End Property

        Friend ReadOnly Property Delete_16x16() As System.Drawing.Bitmap
            Get
                Return Imagen()
            End Get
        End Property

        Friend ReadOnly Property New_16x16() As System.Drawing.Bitmap
            Get
                Return Imagen()
            End Get
        End Property

        Friend ReadOnly Property Ok_16x16() As System.Drawing.Bitmap
            Get
                Return Imagen()
            End Get
        End Property

        Friend ReadOnly Property Open_16x16() As System.Drawing.Bitmap
            Get
                Return Imagen()
            End Get
        End Property

        Friend ReadOnly Property Paste_16x16() As System.Drawing.Bitmap
            Get
                Return Imagen()
            End Get
        End Property

        Friend ReadOnly Property Preview_16x16() As System.Drawing.Bitmap
            Get
                Return Imagen()
            End Get
        End Property

        Friend ReadOnly Property Print_16x16() As System.Drawing.Bitmap
            Get
                Return Imagen()
            End Get
        End Property

        Friend ReadOnly Property PropiedadesConexion_16x16() As System.Drawing.Bitmap
            Get
                Return Imagen()
            End Get
        End Property

        Friend ReadOnly Property Propiedades_16x16() As System.Drawing.Bitmap
            Get
                Return Imagen()
            End Get
        End Property

        Friend ReadOnly Property Recurrence_16x16() As System.Drawing.Bitmap
            Get
                Return Imagen()
            End Get
        End Property

        Friend ReadOnly Property Save_16x16() As System.Drawing.Bitmap
            Get
                Return Imagen()
            End Get
        End Property
    End Module
End Namespace
