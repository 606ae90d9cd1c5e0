' What 027 calls: the equivalences between a code of another system and ours,
' which are the alternative codes of the masters (Equivalencias = CodigosAlternativos).
Partial Public Class __Conexion

    Public ReadOnly Property Equivalencias As __CodigosAlternativos
        Get
            Return CodigosAlternativos
        End Get
    End Property

End Class

Partial Public Class __CodigosAlternativos

    ''' <summary>
    ''' Our code for another system's code (CodigoOrigen). The last argument does not turn the
    ''' direction: 027's import of another branch's shipment passes True for the note's lines and
    ''' False for its packing list, and takes both results as our article.
    ''' </summary>
    Public Function DimeEquivalenciaInversa(maestro As String, tipo As String, codigo As String, opcion As Boolean) As String
        Return CodigoOrigen(maestro, tipo, codigo)
    End Function

End Class
