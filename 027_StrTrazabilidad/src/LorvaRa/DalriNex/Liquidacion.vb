Imports SW
Imports SL
Namespace LorvaRa.DalriNex
Partial Public Class Doc

    Partial Friend Class MatV

#Region "Liquidación"
        Partial Public Class Liquidacion


        End Class

#End Region

    End Class


End Class
End Namespace
