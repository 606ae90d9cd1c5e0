' What 027 calls and 004 lacks: the equivalences between a code of another system and ours,
' which are the alternative codes of the masters (Equivalencias = CodigosAlternativos).
Partial Public Class __Conexion

    Public ReadOnly Property Equivalencias As __CodigosAlternativos
        Get
            Return CodigosAlternativos
        End Get
    End Property

End Class

Partial Public Class __CodigosAlternativos

    ''' <summary>With inversa our code for another system's code (CodigoOrigen); without, the other system's code for ours (CodigoAlternativo).</summary>
    Public Function DimeEquivalenciaInversa(maestro As String, tipo As String, codigo As String, inversa As Boolean) As String
        Return If(inversa, CodigoOrigen(maestro, tipo, codigo), CodigoAlternativo(maestro, tipo, codigo))
    End Function

End Class
