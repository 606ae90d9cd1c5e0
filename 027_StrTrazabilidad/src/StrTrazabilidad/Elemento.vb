' Holds the traceability data for one element in private fields exposed through properties,
' several of them read-only, and adds shared helpers that work on an element ID in the
' ELEM_RECEPCION table. DimeDatosVenta reads the sale fields through DimeValorCampos, derives a
' per-package weight, reconciles the client with the one on the sales order and looks up the
' client's tariff. AsignarPrecioTarifa builds on it: it prices the article with that tariff and
' writes the result into PrecioVenta. DimeValorCampo is the single-field form of the same read.
' None of the helpers throw: on failure they show a message box or call Util.MostrarError and
' return False or an empty string.
Imports SW

Namespace StrTrazabilidad
Partial Class Elemento
#Region "Datos"
    ''' <summary>
    ''' Exposed only through the read-only Id property, so outside code can read the element's key
    ''' but cannot change it.
    ''' </summary>
    Private _Id As String
    Private _Logistica As CalriRia.__Logistica
    Private _IdInicial As String
    Private _Origen As String
    Private _Destino As String
    Private mvarFechaOrigen As Date
    Private mvarFechaDestino As Date
    Private mvarOrigenDetalle As String
    Private mvarCantidadOrigen As Double
    Private mvarCantidadDestino As Double
    Private mvarUd As String
    Private mvarTipoPrecio As Integer
    Private _Contador As Integer
    Private _TotalContador As Integer
    Private _LoteOrigen As String
    Private mvarFechaRec As Date
    Private mvarCodProveedor As String
    Private _CodPedidoCompra As String
    Private mvarPrecioCompra As Double
    Private mvarPartidaT As String
    Private mvarClasificacion As String
    Private _Sexo As String
    Private _SgaOk As Boolean
    Private _FechaBloqueo As String
    Private _UsuarioBloqueo As String
    ''' <summary>
    ''' Data row for the element, published read-only through drElem; callers get the DataRow
    ''' reference itself, so they can still change its columns.
    ''' </summary>
    Private _drElem As DataRow
    Private _usuarioRev As String
    Private _puestoRev As String
    Private _ReagrupacionOrigen As String
    Private _CodArticuloCaja As String
    Private _CodArticuloPalet As String
    Private _Grasa As Decimal
    Private _Operario As String
    Private _Formato As String
    Private _SeriePrOrigen As String
    Private _Ubicacion As String
    Private _SeriePrDestino As String
    Private _CodPedidoVenta As String
    Private _LinPedidoVenta As Integer
    Private _FechaVenta As Date
    Private _LinPedidoCompra As Integer
    Private _Palet As String
    Private _Cont_ET As Integer
    Private _CodCaja As String
    Private _Despiece As String
    Private _Provisional As Boolean
    Private _IdCorto As String
    Private _Estado As String
    Private _CentroCosteOrigen As String
    Private _TerceroInterno As String
    Private _CentroCosteDestino As String
    Private _DestinoClasificador As Integer
    Private _DestinoDetalle As String
    Private _MatVId As Integer
    Private _MatVLinea As Integer


    ''' <summary>
    ''' Shared, so there is one value for the whole class rather than one per element.
    ''' </summary>
    Private Shared _tipoEvento As String = "Elem"
#End Region

#Region "Propiedades"
    Public ReadOnly Property Id As String
        Get
            Return _Id
        End Get
    End Property
    Public Property Logistica As CalriRia.__Logistica
        Get
            Return _Logistica
        End Get
        Set(value As CalriRia.__Logistica)
            _Logistica = value
        End Set
    End Property

    Public Property IdInicial As String
        Get
            Return _IdInicial
        End Get
        Set(value As String)
            _IdInicial = value
        End Set
    End Property

    ''' <summary>
    ''' Read-only, like Destino below: no member shown here lets callers change the element's origin
    ''' or destination.
    ''' </summary>
    Public ReadOnly Property Origen As String
        Get
            Return _Origen
        End Get
    End Property

    Public ReadOnly Property Destino As String
        Get
            Return _Destino
        End Get
    End Property

    Public Property Contador As Integer
        Get
            Return _Contador
        End Get
        Set(value As Integer)
            _Contador = value
        End Set
    End Property

    Public Property TotalContador As Integer
        Get
            Return _TotalContador
        End Get
        Set(value As Integer)
            _TotalContador = value
        End Set
    End Property

    Public Property LoteOrigen As String
        Get
            Return _LoteOrigen
        End Get
        Set(value As String)
            _LoteOrigen = value
        End Set
    End Property

    Public Property CodPedidoCompra As String
        Get
            Return _CodPedidoCompra
        End Get
        Set(value As String)
            _CodPedidoCompra = value
        End Set
    End Property

    Public Property Sexo As String
        Get
            Return _Sexo
        End Get
        Set(value As String)
            _Sexo = value
        End Set
    End Property

    Public Property SgaOk As Boolean
        Get
            Return _SgaOk
        End Get
        Set(value As Boolean)
            _SgaOk = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the same reference held in _drElem rather than a copy.
    ''' </summary>
    Public ReadOnly Property drElem As DataRow
        Get
            Return _drElem
        End Get
    End Property

    Public Property usuarioRev As String
        Get
            Return _usuarioRev
        End Get
        Set(value As String)
            _usuarioRev = value
        End Set
    End Property

    Public Property puestoRev As String
        Get
            Return _puestoRev
        End Get
        Set(value As String)
            _puestoRev = value
        End Set
    End Property

    Public Property ReagrupacionOrigen As String
        Get
            Return _ReagrupacionOrigen
        End Get
        Set(value As String)
            _ReagrupacionOrigen = value
        End Set
    End Property

    Public Property CodArticuloCaja As String
        Get
            Return _CodArticuloCaja
        End Get
        Set(value As String)
            _CodArticuloCaja = value
        End Set
    End Property

    Public Property CodArticuloPalet As String
        Get
            Return _CodArticuloPalet
        End Get
        Set(value As String)
            _CodArticuloPalet = value
        End Set
    End Property

    Public Property Grasa As Decimal
        Get
            Return _Grasa
        End Get
        Set(value As Decimal)
            _Grasa = value
        End Set
    End Property

    Public Property Operario As String
        Get
            Return _Operario
        End Get
        Set(value As String)
            _Operario = value
        End Set
    End Property

    ''' <summary>
    ''' The block date is kept as a String rather than a Date, so callers get whatever text was
    ''' stored, unparsed.
    ''' </summary>
    Public ReadOnly Property FechaBloqueo As String
        Get
            Return _FechaBloqueo
        End Get
    End Property

    ''' <summary>
    ''' Backed by mvarFechaRec; it is one of the few mvar fields that has a property.
    ''' </summary>
    Public ReadOnly Property FechaRec As Date
        Get
            Return mvarFechaRec
        End Get
    End Property

    Public ReadOnly Property UsuarioBloqueo As String
        Get
            Return _UsuarioBloqueo
        End Get
    End Property
    Public Property Formato As String
        Get
            Return _Formato
        End Get
        Set(value As String)
            _Formato = value
        End Set
    End Property

    Public Property SeriePrOrigen As String
        Get
            Return _SeriePrOrigen
        End Get
        Set(value As String)
            _SeriePrOrigen = value
        End Set
    End Property

    Public Property Ubicacion As String
        Get
            Return _Ubicacion
        End Get
        Set(value As String)
            _Ubicacion = value
        End Set
    End Property

    Public Property SeriePrDestino As String
        Get
            Return _SeriePrDestino
        End Get
        Set(value As String)
            _SeriePrDestino = value
        End Set
    End Property

    Public Property CodPedidoVenta As String
        Get
            Return _CodPedidoVenta
        End Get
        Set(value As String)
            _CodPedidoVenta = value
        End Set
    End Property

    Public Property LinPedidoVenta As Integer
        Get
            Return _LinPedidoVenta
        End Get
        Set(value As Integer)
            _LinPedidoVenta = value
        End Set
    End Property

    Public Property FechaVenta As Date
        Get
            Return _FechaVenta
        End Get
        Set(value As Date)
            _FechaVenta = value
        End Set
    End Property

    Public Property LinPedidoCompra As Integer
        Get
            Return _LinPedidoCompra
        End Get
        Set(value As Integer)
            _LinPedidoCompra = value
        End Set
    End Property

    Public Property Palet As String
        Get
            Return _Palet
        End Get
        Set(value As String)
            _Palet = value
        End Set
    End Property

    Public Property Cont_ET As Integer
        Get
            Return _Cont_ET
        End Get
        Set(value As Integer)
            _Cont_ET = value
        End Set
    End Property

    Public Property CodCaja As String
        Get
            Return _CodCaja
        End Get
        Set(value As String)
            _CodCaja = value
        End Set
    End Property

    Public Property Despiece As String
        Get
            Return _Despiece
        End Get
        Set(value As String)
            _Despiece = value
        End Set
    End Property

    Public Property Provisional As Boolean
        Get
            Return _Provisional
        End Get
        Set(value As Boolean)
            _Provisional = value
        End Set
    End Property

    Public Property IdCorto As String
        Get
            Return _IdCorto
        End Get
        Set(value As String)
            _IdCorto = value
        End Set
    End Property
    Public Property Estado As String
        Get
            Return _Estado
        End Get
        Set(value As String)
            _Estado = value
        End Set
    End Property

    Public Property CentroCosteOrigen As String
        Get
            Return _CentroCosteOrigen
        End Get
        Set(value As String)
            _CentroCosteOrigen = value
        End Set
    End Property
    Public Property TerceroInterno As String
        Get
            Return _TerceroInterno
        End Get
        Set(value As String)
            _TerceroInterno = value
        End Set
    End Property
    Public Property CentroCosteDestino As String
        Get
            Return _CentroCosteDestino
        End Get
        Set(value As String)
            _CentroCosteDestino = value
        End Set
    End Property

    Public Property DestinoClasificador As Integer
        Get
            Return _DestinoClasificador
        End Get
        Set(value As Integer)
            _DestinoClasificador = value
        End Set
    End Property

    Public Property DestinoDetalle As String
        Get
            Return _DestinoDetalle
        End Get
        Set(value As String)
            _DestinoDetalle = value
        End Set
    End Property
    Public Property MatVId As Integer
        Get
            Return _MatVId
        End Get
        Set(value As Integer)
            _MatVId = value
        End Set
    End Property

    Public Property MatVLinea As Integer
        Get
            Return _MatVLinea
        End Get
        Set(value As Integer)
            _MatVLinea = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Results come back through the ByRef parameters, so a caller can omit any of them. The
    ''' Boolean only says whether the element's fields could be read and no exception occurred.
    ''' </summary>
    Public Shared Function DimeDatosVenta(Id As String,
                                       Optional ByRef CodPedidoVenta As String = "",
                                       Optional ByRef CodCliente As String = "",
                                       Optional ByRef CodCentro As String = "",
                                       Optional ByRef TipoTercero As String = "",
                                       Optional ByRef Tarifa As String = "",
                                       Optional ByRef CodArticulo As String = "",
                                       Optional ByRef Ud_CalcPrecio As Double = 0,
                                       Optional ByRef Kg_CalcPrecio As Double = 0,
                                       Optional ByRef Marca As String = "") As Boolean
        Try
            ' The results are read by position, so indexes 0 to 5 below must follow the order of
            ' this comma-separated field list; reordering the list without changing the indexes
            ' would swap the values.
            Dim aCampos = DimeValorCampos(Id, "COD_CLIENTE,COD_PEDIDO_VENTA,COD_ARTICULO,CantidadDestino,Num_Bultos,Marca", "ELEM_RECEPCION")
            If Not aCampos Is Nothing Then
                CodCliente = aCampos(0).ToString
                CodPedidoVenta = aCampos(1).ToString
                CodArticulo = aCampos(2).ToString
                ' Quantity and package count go through Db.A_Double rather than a direct cast,
                ' because the raw field values are not Doubles yet.
                Dim dCantidad As Double = _Sesion.Db.A_Double(aCampos(3))
                Dim dBultos As Double = _Sesion.Db.A_Double(aCampos(4))
                Marca = aCampos(5).ToString
                ' A package count of 0 is treated as 1, which avoids a division by zero. For
                ' example, 12 kg with 0 packages gives Kg_CalcPrecio 12 and Ud_CalcPrecio 1.
                If dBultos = 0 Then
                    dBultos = 1
                End If

                ' Dividing gives the weight per package, and Abs turns negative quantities
                ' positive: CantidadDestino -25 with 5 packages gives 5 kg per package and 5
                ' units.
                dCantidad = Math.Abs(dCantidad / dBultos)
                Ud_CalcPrecio = dBultos
                Kg_CalcPrecio = dCantidad

                ' TipoTercero and CodCentro are never assigned in this method. Whatever they hold
                ' after this call to DimeTercero is what the tariff lookup below receives.
                Dim CodCliente_PV As String = _ST.Core.Empresa.Docs.AlbV.DimeTercero(CodPedidoVenta, TipoTercero, CodCentro, "", "")
                ' A mismatch is always reported, even when the order returns an empty client. The
                ' client is replaced only when the order's client is non-empty; otherwise the
                ' element's own client is kept.
                If CodCliente_PV <> CodCliente Then
                    MsgBox("Compruebe la pesada " & Id & " -  Tiene mal asignado el cliente")
                    If CodCliente_PV <> "" Then
                        CodCliente = CodCliente_PV
                    End If
                End If

                ' The tariff depends on the possibly corrected client, so this lookup must come
                ' after the reconciliation above.
                Tarifa = _ST.Core.Empresa.Tarifas.DimeTarifa(False, TipoTercero, CodCliente, CodCentro, False)

            Else
                ' Nothing from DimeValorCampos means the element's fields could not be read, and
                ' no output parameter is touched.
                Return False
            End If
            Return True
        Catch ex As Exception
            ' If the exception comes late, some ByRef outputs may already hold new values even
            ' though the result is False.
            Util.MostrarError(ex, "")
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Returns True only when a non-zero price was found and the UPDATE succeeded. Tarifa is
    ''' returned ByRef so the caller can see which tariff was used.
    ''' </summary>
    Public Shared Function AsignarPrecioTarifa(Id As String, Optional sFechaCalculo As String = "", Optional ByRef Tarifa As String = "") As Boolean
        Try
            ' An empty date means today. Format with "d" gives the short date text, so the same
            ' string form reaches DimePrecio either way.
            If sFechaCalculo = "" Then
                sFechaCalculo = Format(Now, "d")
            End If
            ' CDate also checks the date: a string it cannot parse raises an exception, which the
            ' Catch turns into False.
            Dim dFechaCalculo As Date = CDate(sFechaCalculo)

            ' Tarifa is reset first, so a caller never gets back the value it passed in when the
            ' sale data cannot be read.
            Tarifa = ""
            Dim CodArticulo As String = ""
            Dim CodCliente As String = ""
            Dim CodCentro As String = ""
            Dim TipoTercero As String = ""
            Dim dKg As Double = 0
            Dim dUd As Double = 0
            Dim Marca As String = ""

            ' The blank argument skips CodPedidoVenta, so the order code is not kept here. The
            ' tariff comes back already reconciled with the order's client.
            If Elemento.DimeDatosVenta(Id, , CodCliente, CodCentro, TipoTercero, Tarifa, CodArticulo, dUd, dKg, Marca) Then
                If Tarifa = "" Then
                    ' With no tariff there is nothing to price, so the element is left unchanged
                    ' and False is returned after the message.
                    MsgBox("El cliente " & CodCliente & " no tiene tarifa")
                Else
                    ' The price is asked for the element's article, using the per-package weight
                    ' dKg, the calculation date and the element's Marca.
                    Dim dPrecio As Double = _ST.Core.Empresa.Tarifas.DimePrecio(False, Tarifa, CodArticulo, 1, dKg, "", sFechaCalculo, False, "", Marca, False, Nothing, 0)
                    ' A zero price leaves PrecioVenta untouched and returns False without a
                    ' message.
                    If dPrecio <> 0 Then
                        ' The price is written with Db.SQL.A_Numero and the Id is quoted with
                        ' PonComillas before being joined into the SQL text. Only a True result
                        ' from EjecutarSql counts as success.
                        If _Sesion.Db.EjecutarSql("UPDATE ELEM_RECEPCION SET PrecioVenta=" & _Sesion.Db.SQL.A_Numero(dPrecio) & " WHERE ID=" & _Sesion.Db.SQL.PonComillas(Id), False) Then
                            Return True
                        Else
                            MsgBox("ERROR ACTUALIZANDO ID=" & Id)
                        End If
                    End If
                End If
            End If
            ' Every path except a successful update ends here: unreadable data, missing tariff,
            ' zero price or failed UPDATE.
            Return False
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads one field through the same DimeValorCampos call and returns it as text. If several
    ''' comma-separated fields are named, only the first is returned.
    ''' </summary>
    Public Shared Function DimeValorCampo(id As String, campo As String, Optional tablaDatos As String = "ELEM_RECEPCION") As String
        Dim aCampos = DimeValorCampos(id, campo, tablaDatos)
        If Not aCampos Is Nothing Then
            Return aCampos(0).ToString
        End If
        ' An empty string is returned when nothing could be read, so a caller cannot tell a
        ' missing element from a field whose value converts to an empty string.
        Return ""
    End Function


End Class
End Namespace
