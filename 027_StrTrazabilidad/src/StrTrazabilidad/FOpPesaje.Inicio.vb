Namespace StrTrazabilidad

    Partial Friend Class FOpPesaje

        ''' <summary>
        ''' The start of the weighing screen: this
        '''  workstation's scale in the visor (a piece record for pieces, a box for finished
        ''' product, else the scale's own kind), its label printer, the lane classifier, the origin and destination, and the states to choose.
        ''' </summary>
        Private Sub FOpPesaje_Load(sender As Object, e As EventArgs) Handles Me.Load
            Try
                Dim tipo = CalriRia.__Core.__Empresa.__Produccion.__TiposRegistros.tiposRegistro.__
                If _Operacion = TiposOperacion.Piezas Then tipo = CalriRia.__Core.__Empresa.__Produccion.__TiposRegistros.tiposRegistro.PZ
                If _Operacion = TiposOperacion.PT Then tipo = CalriRia.__Core.__Empresa.__Produccion.__TiposRegistros.tiposRegistro.CJ
                Visor1.IniciarVisor(_ST.Core, tipo)
                CargarEtiquetas()
                ' The lane classifier (Modbus) that each weighing asks for its lane, when one is set.
                _ClasificadorModBusTCP = New StrT.Utilidades.__ClasificadorModBus()
                _ClasificadorModBusTCP.Iniciar()
                ' Where the weighed goods come from and go to, as Elemento takes them; the destinations
                ' in the order of TiposDestinoPesaje (location, transformation type, sales order).
                If CoOrigen.Items.Count = 0 Then
                    CoOrigen.Items.AddRange({"Matanza", "Recepcion", "Transformacion", "Reagrupacion"})
                    CoOrigen.Text = If(_Operacion = TiposOperacion.Recepcion OrElse _Operacion = TiposOperacion.Deposito, "Recepcion", "Transformacion")
                End If
                If CoDestino.Items.Count = 0 Then
                    CoDestino.Items.AddRange({"Almacen", "Transformacion", "Expedicion"})
                    CoDestino.SelectedIndex = TiposDestinoPesaje.Ubicacion
                End If
                ' A reception starts on the location its wizard chose (Recepcionar's _UbicacionMP).
                If _UbicacionMP <> "" Then SW.Form.Control.Combo.Situar(CoDetalleDestino, _UbicacionMP)
                ' The states to choose for an article that has none (EstadoActual takes the initial).
                If CoEstado.Items.Count = 0 Then CoEstado.Items.AddRange({"Fresco", "Congelado"})
                ' A reception starts on the state its wizard chose (F/C, Recepcionar's _Estado).
                If _Estado <> "" Then CoEstado.SelectedIndex = If(_Estado = "C", 1, 0)
                ' Shipping an order: its lines are the articles to weigh; a reception: its purchase order's lines, or
                ' the articles received (CH_RECEPCION) for an order made in the wizard (RellenaArticulos' Recepcion branch).
                If _CodPedidoVenta <> "" OrElse _Operacion = TiposOperacion.Recepcion Then RellenaArticulos()
            Catch ex As Exception
                Util.MostrarError(ex)
            End Try
        End Sub

    End Class

End Namespace
