Imports SW
Imports SL
Namespace StrTrazabilidad.StrT
Partial Public Class Doc

    Partial Friend Class MatV

#Region "Liquidación"
        Partial Public Class Liquidacion


        End Class

#End Region

    End Class


End Class
End Namespace
