Namespace SL
    Partial Public Class Dibujo
        Partial Public Class Fuente
            ''' <summary>Height of a line of the font in the surface's page units (025 steps multi-line text by it).</summary>
            Public Shared Function Altura(superficie As Graphics, fuente As Font) As Single
                If superficie Is Nothing OrElse fuente Is Nothing Then Return 0
                Return fuente.GetHeight(superficie)
            End Function
        End Class
    End Class
End Namespace
