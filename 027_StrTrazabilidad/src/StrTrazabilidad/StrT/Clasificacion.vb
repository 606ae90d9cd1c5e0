Namespace StrTrazabilidad.StrT
Partial Public Class Doc

    Partial Friend Class MatV

#Region "Clasificación"

        Partial Public Class Clasificacion


        End Class

#End Region

    End Class


End Class
End Namespace
