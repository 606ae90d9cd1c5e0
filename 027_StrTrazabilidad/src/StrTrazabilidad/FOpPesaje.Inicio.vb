Namespace StrTrazabilidad

    Partial Friend Class FOpPesaje

        ''' <summary>
        ''' The start of the weighing screen, which the first commit calls for and lacks: this
        '''  workstation's scale in the visor (a piece record for pieces, a box for finished
        ''' product, else the scale's own kind), its label printer and the articles to weigh.
        ''' </summary>
        Private Sub FOpPesaje_Load(sender As Object, e As EventArgs) Handles Me.Load
            Try
                Dim tipo = CalriRia.__Core.__Empresa.__Produccion.__TiposRegistros.tiposRegistro.SinDefinir
                If _Operacion = TiposOperacion.Piezas Then tipo = CalriRia.__Core.__Empresa.__Produccion.__TiposRegistros.tiposRegistro.PZ
                If _Operacion = TiposOperacion.PT Then tipo = CalriRia.__Core.__Empresa.__Produccion.__TiposRegistros.tiposRegistro.CJ
                Visor1.IniciarVisor(_ST.Core, tipo)
                CargarEtiquetas()
                RellenaArticulos()
            Catch ex As Exception
                Util.MostrarError(ex)
            End Try
        End Sub

    End Class

End Namespace
