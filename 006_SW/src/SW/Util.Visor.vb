Namespace SW
Partial Public Class Util
    ''' <summary>Viewers of MostrarArchivo. The value goes in its page argument, and PDF (0) keeps the current page.</summary>
    Public Class Visor
        Public Enum eVisor
            PDF = 0
        End Enum
    End Class
End Class
End Namespace
