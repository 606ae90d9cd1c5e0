Imports CalriRia.__Core.__Utilidades.__Etiquetado

Namespace StrTrazabilidad

    ' What FOpPesaje and its callers use: the start by operation,
    ' the reception start, the origin data kept by its FDatosOrigen, the state, the label type and
    ' the summary, detail and touch lists of the weighings made at this workstation.
    Partial Friend Class FOpPesaje

        Public Enum TiposDestinoPesaje As Integer
            Ubicacion = 0
            TipoTrans = 1
            PedidoVenta = 2
        End Enum

        Private _UltimoArticulo As String = ""
        ' The last scale read gave no weight (unstable, or no answer): no save until a weight is read or typed.
        Private _PesoNoLeido As Boolean
        ' A scale read is going on (the visor pauses between its retries and the window takes keys).
        Private _LeyendoPeso As Boolean

        Public Sub New(Operacion As TiposOperacion)
            InitializeComponent()
            _Operacion = Operacion
            LFecha.Text = Format(Now, "d")
        End Sub

        Public ReadOnly Property Operacion As TiposOperacion
            Get
                Return _Operacion
            End Get
        End Property

        Public ReadOnly Property OrdenProd As String
            Get
                Return _OrdenProd
            End Get
        End Property

        Public ReadOnly Property Visor As CalriRia.StrVisor
            Get
                Return Visor1
            End Get
        End Property

        Public ReadOnly Property Parte As String
            Get
                Return Visor1.Logistica.Parte
            End Get
        End Property

        Private Property TipoGrupoArticulos As String
            Get
                Return _tipoGrupoArticulos
            End Get
            Set(value As String)
                _tipoGrupoArticulos = value
            End Set
        End Property

        Private ReadOnly Property EtiquetadoDesactivado As Boolean
            Get
                Return _EtiquetadoDesactivado
            End Get
        End Property

        Private Property TiposPosiblesCaja As String
            Get
                Return LTiposPosiblesCaja.Text
            End Get
            Set(value As String)
                LTiposPosiblesCaja.Text = value
            End Set
        End Property

        ''' <summary>The origin data of the weighings (countries, plants, dates, lot), kept by one FDatosOrigen.</summary>
        Friend ReadOnly Property frmDatosOrigen As FDatosOrigen
            Get
                If _frmDatosOrigen Is Nothing OrElse _frmDatosOrigen.IsDisposed Then _frmDatosOrigen = New FDatosOrigen(_CodProveedor & "")
                Return _frmDatosOrigen
            End Get
        End Property

        Public Property PaisOri As String
            Get
                Return frmDatosOrigen.PaisOri
            End Get
            Set(value As String)
                frmDatosOrigen.PaisOri = value
            End Set
        End Property

        Public Property PaisCri As String
            Get
                Return frmDatosOrigen.PaisCri
            End Get
            Set(value As String)
                frmDatosOrigen.PaisCri = value
            End Set
        End Property

        Public Property PaisMat As String
            Get
                Return frmDatosOrigen.PaisMat
            End Get
            Set(value As String)
                frmDatosOrigen.PaisMat = value
            End Set
        End Property

        Public Property PaisDes As String
            Get
                Return frmDatosOrigen.PaisDes
            End Get
            Set(value As String)
                frmDatosOrigen.PaisDes = value
            End Set
        End Property

        Public Property NrsMat As String
            Get
                Return frmDatosOrigen.NrsMat
            End Get
            Set(value As String)
                frmDatosOrigen.NrsMat = value
            End Set
        End Property

        Public Property NrsDes As String
            Get
                Return frmDatosOrigen.NrsDes
            End Get
            Set(value As String)
                frmDatosOrigen.NrsDes = value
            End Set
        End Property

        Public Property FechaSacrificio As String
            Get
                Return frmDatosOrigen.FechaSacrificio
            End Get
            Set(value As String)
                frmDatosOrigen.FechaSacrificio = value
            End Set
        End Property

        Public Property FechaProduccion As String
            Get
                Return frmDatosOrigen.FechaProduccion
            End Get
            Set(value As String)
                frmDatosOrigen.FechaProduccion = value
            End Set
        End Property

        Public Property FechaCaducidad As String
            Get
                Return frmDatosOrigen.FechaCaducidad
            End Get
            Set(value As String)
                frmDatosOrigen.FechaCaducidad = value
            End Set
        End Property

        ''' <summary>The state of the weighed goods: the article's own, or the one chosen when it has none.</summary>
        Public Function EstadoActual() As String
            If CoEstado.Visible Then Return Strings.Left(CoEstado.Text, 1)
            Return LEstadoArticulo.Text
        End Function

        ''' <summary>The label type of the operation.</summary>
        Private Function DimeTipoEti() As TiposEtiqueta
            Select Case _Operacion
                Case TiposOperacion.Recepcion : Return TiposEtiqueta.Recepcion
                Case TiposOperacion.Piezas : Return TiposEtiqueta.Pieza
                Case TiposOperacion.Deposito : Return TiposEtiqueta.Deposito
                Case Else : Return TiposEtiqueta.Producto
            End Select
        End Function

        ''' <summary>Starts the reception weighing of a purchase delivery note with the data its wizard took.</summary>
        Public Function Recepcionar(CodPedido As String, Ubicacion As String, EsNuevoPedido As Boolean, PartidaT As String,
                                    PaisOri_ As String, PaisCri_ As String, PaisMat_ As String, NrsMat_ As String, PaisDes_ As String, NrsDes_ As String,
                                    FechaProd As String, FechaCad As String, LoteProd As String, Estado As String) As Boolean
            _CodPedidoCompra = CodPedido
            _EsNuevoPedidoCompra = EsNuevoPedido
            _UbicacionMP = Ubicacion
            _PartidaT = PartidaT
            _Estado = Estado
            Dim p As Object() = _Sesion.Db.DimeValorCampos("SELECT TIPO_TERCERO,COD_TERCERO,COD_CENTRO,NOMBRE_TERCERO FROM TB_ALBC_CAB WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido))
            If p IsNot Nothing Then
                _TipoProveedor = p(0) & "" : _CodProveedor = p(1) & "" : _CodCentroProveedor = p(2) & "" : _NombreProveedor = p(3) & ""
                ' Grabar takes the weighing's supplier from TProveedor (the Variables tab), as its picker BProveedor leaves it.
                TProveedor.Text = _CodProveedor : ColocaNombreProve()
            End If
            PaisOri = PaisOri_ : PaisCri = PaisCri_ : PaisMat = PaisMat_ : NrsMat = NrsMat_ : PaisDes = PaisDes_ : NrsDes = NrsDes_
            FechaProduccion = FechaProd : FechaCaducidad = FechaCad
            frmDatosOrigen.LoteOrigen = LoteProd
            ShowDialog()
            Return True
        End Function

        ''' <summary>Ends the reception: the delivery note's lines are recalculated from its weighings and the screen closes.</summary>
        Public Function FinalizarRecepcion() As Boolean
            If _CodPedidoCompra = "" Then Return False
            If MsgBox("¿Finalizar la recepción " & _CodPedidoCompra & "?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Return False
            _Sesion.Db.EjecutarSql("UPDATE TB_ALBC_LIN SET KG_REAL=(SELECT SUM(E.PESO_BRUTO-E.TARA) FROM ELEM_RECEPCION E WHERE E.CODPEDIDOCOMPRA=TB_ALBC_LIN.COD_PEDIDO AND E.COD_ARTICULO=TB_ALBC_LIN.COD_ARTICULO)" &
                                   ",UD_REAL=(SELECT SUM(E.NUM_BULTOS) FROM ELEM_RECEPCION E WHERE E.CODPEDIDOCOMPRA=TB_ALBC_LIN.COD_PEDIDO AND E.COD_ARTICULO=TB_ALBC_LIN.COD_ARTICULO)" &
                                   " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(_CodPedidoCompra))
            Close()
            Return True
        End Function

        ''' <summary>Checks that what a weighing needs is there: article, date, for receptions the delivery note, and a weight when the scale gives none.</summary>
        Private Function ComprobarDatos() As Boolean
            If TCodArticulo.Text = "" OrElse LNombreArticulo.Text = "" Then
                MsgBox("Indique el artículo") : TCodArticulo.Focus() : Return False
            End If
            If Not IsDate(LFecha.Text) Then
                MsgBox("Fecha incorrecta") : Return False
            End If
            If _Operacion = TiposOperacion.Recepcion AndAlso _CodPedidoCompra = "" Then
                MsgBox("No hay albarán de compra") : Return False
            End If
            If CoEstado.Visible AndAlso CoEstado.Text = "" Then
                MsgBox("Indique el estado") : CoEstado.Focus() : Return False
            End If
            ' A weighing with no weight yet (the visor is cleared after each save) takes the scale's reading first, unless a read is going on.
            If Not _LeyendoPeso AndAlso Visor1.PesoBrutoVisor = 0 AndAlso _ST.Core.Utilidades.Basculas.NumBasculaActual > 0 Then ColocaPeso()
            If _PesoNoLeido AndAlso Visor1.PesoBrutoVisor = 0 Then
                MsgBox("Peso inestable o sin leer: vuelva a pesar") : Return False
            End If
            Return True
        End Function

        ''' <summary>Takes the scale's reading into the visor; False when it gave no weight (the visor's LeerPeso gives 0).</summary>
        Private Function ColocaPeso() As Boolean
            ' While the read lasts (the visor pauses between its retries and the window takes keys) there is no weight to save either.
            _PesoNoLeido = True : _LeyendoPeso = True
            _PesoNoLeido = Visor1.LeerPeso(True) = 0
            _LeyendoPeso = False
            Return Not _PesoNoLeido
        End Function

        ''' <summary>Shows what the origin element typed in CoDetalleOrigen holds.</summary>
        Private Sub ColocaDatosIdOrigen()
            Dim v As Object() = Elemento.DimeDatos(CoDetalleOrigen.Text, "COD_ARTICULO,PESO_BRUTO-TARA,LOTE")
            If v Is Nothing Then
                LInfoOrigen.Text = ""
            Else
                LInfoOrigen.Text = v(0) & "  " & Format(SL.__DB.__A_Double(v(1)), _ST.Core.FormatoPeso) & " kg  " & v(2)
                If v(2) & "" <> "" Then TLote.Text = v(2) & ""
            End If
        End Sub

        ''' <summary>Asks for the lot of the weighings.</summary>
        Private Sub SeleccionarLote()
            Dim l As String = TLote.Text
            If SW.Util.StrInputBox("Lote:", l, False, False, "", False, False, True, False) Then TLote.Text = l
        End Sub

        ''' <summary>Sets the lot (and its date when given) that comes from the plant's management system.</summary>
        Private Sub CambiarLoteECM(Lote As String, Fecha As String)
            If Lote <> "" Then TLote2.Text = Lote
            If IsDate(Fecha) Then LFecha.Text = Format(CDate(Fecha), "d")
        End Sub

        ''' <summary>Weighing from the identification point: box records, scanning the towers.</summary>
        Private Sub IniciarPuntoIdEcm()
            _IniciarPuntoIdECM = True
            If Visor1.Logistica.TipoRegistro <> CalriRia.__Core.__Empresa.__Produccion.__TiposRegistros.tiposRegistro.CJ Then
                Visor1.Logistica.TipoRegistro = CalriRia.__Core.__Empresa.__Produccion.__TiposRegistros.tiposRegistro.CJ
            End If
            _escaneandoTorres = True
        End Sub

        ''' <summary>The sorter's counter label is green while it is in use, grey when at zero.</summary>
        Private Sub ClasificadorColocarColor()
            LClasificador.BackColor = If(Val(LClasificador.Text) > 0, Color.LightGreen, Color.LightGray)
        End Sub

        Private Function SqlPesadasPuesto() As String
            Dim Sql As String = " FROM ELEM_RECEPCION WHERE ID LIKE " & _Sesion.Db.SQL.PonComillas(_ST.Core.Puesto & "%")
            If _CodPedidoCompra <> "" Then Sql &= " AND CODPEDIDOCOMPRA=" & _Sesion.Db.SQL.PonComillas(_CodPedidoCompra)
            If _CodPedidoVenta <> "" Then Sql &= " AND COD_PEDIDO_VENTA=" & _Sesion.Db.SQL.PonComillas(_CodPedidoVenta)
            Return Sql
        End Function

        ''' <summary>Weighings of this workstation totalled by article (and lot when asked).</summary>
        Private Sub RellenaResumen()
            Try
                If _strGridResumen Is Nothing Then _strGridResumen = New DorraLor.XtraGridManager(GridResumen, _Sesion.Db, "StrT_PesajeResumen")
                Dim g As String = "COD_ARTICULO" & If(ChResumenLote.Checked, ",LOTE", "")
                _strGridResumen.RellenaLista("SELECT " & g & ",COUNT(ID) AS PESADAS,SUM(NUM_BULTOS) AS BULTOS,SUM(PESO_BRUTO-TARA) AS NETO" & SqlPesadasPuesto() &
                                             If(ChResumenArticulo.Checked AndAlso TCodArticulo.Text <> "", " AND COD_ARTICULO=" & _Sesion.Db.SQL.PonComillas(TCodArticulo.Text), "") &
                                             " GROUP BY " & g & " ORDER BY " & g)
            Catch ex As Exception
                SW.Util.MostrarError(ex)
            End Try
        End Sub

        ''' <summary>Each weighing of this workstation, the latest first; its id is the first column.</summary>
        Private Sub RellenaDetalle()
            Try
                If _strGridDetalle Is Nothing Then _strGridDetalle = New DorraLor.XtraGridManager(GridDetalle, _Sesion.Db, "StrT_PesajeDetalle")
                _strGridDetalle.RellenaLista("SELECT ID,COD_ARTICULO,LOTE,NUM_BULTOS,PESO_BRUTO,TARA,PESO_BRUTO-TARA AS NETO" & SqlPesadasPuesto() & " ORDER BY ID DESC")
            Catch ex As Exception
                SW.Util.MostrarError(ex)
            End Try
        End Sub

        ''' <summary>One button per article of the list; its Tag holds the code (BTactil_Click weighs it).</summary>
        Private Sub RellenaBotonesTactil()
            FlowLayoutPanelTactil.Controls.Clear()
            Dim dt As DataTable = _Sesion.Db.DataTable("SELECT COD_ARTICULO,NOMBRE FROM ARTICULOS" & If(_CodArticulos <> "", " WHERE COD_ARTICULO IN ('" & Replace(Replace(_CodArticulos, "'", "''"), ",", "','") & "')", "") & " ORDER BY COD_ARTICULO", Nothing, "Table", False)
            If dt Is Nothing Then Return
            For Each r As DataRow In dt.Rows
                Dim b As New Button With {.Text = r(1) & "", .Tag = r(0) & "", .Size = BTactil.Size, .Font = BTactil.Font}
                AddHandler b.Click, AddressOf BTactil_Click
                FlowLayoutPanelTactil.Controls.Add(b)
            Next
        End Sub

        Private Sub BEtiDireccion_Click(sender As Object, e As EventArgs) Handles BEtiDireccion.Click
            If _CodPedidoVenta = "" Then Return
            _ST.Core.Empresa.Docs.AlbV.SacarEtiquetaCliente(_CodPedidoVenta)
        End Sub

        Private Sub BCerrar_Click(sender As Object, e As EventArgs) Handles CerrarMenuItem.Click
            Close()
        End Sub

    End Class

End Namespace
