' Loads a production element record into this instance and then works from that state.
' Relabelling, container numbering, dispatch and the removal of KJ reception elements all read
' what the load filled in: _Id, Logistica, Lote2Origen, Marca, _Destino and _DestinoDetalle. The
' shared helpers lock and unlock a record by id, writing the FechaBloqueo and UsuBloqueo columns
' through SH_CambiarCampo; the table defaults to ELEM_RECEPCION. When "Antes"/"Despues" events are
' registered, they get the record as it was before the change and as it is after it. Most methods
' catch errors, show them with Util.MostrarError, and then return the function's default value.
Imports SL.Datos
Imports StrExtensiones
Imports CalriRia
Imports SW

Namespace StrTrazabilidad
Partial Friend Class Elemento
    Public Function BorrarEscandalloKj() As Boolean
        '------------------------------------------------------------------
        'FUNCION: BorrarEscandalloKj
        'Objetivo: Borrar los elementos de la recepcion caso de haber producido escandallos kh y ks a partir de la recepcion kj
        ' DEVUELVE: True o falso
        '------------------------------------------------------------------
        Try
            ' Works only when the ExpeSalaBorrarKJ parameter is on and this element is not itself
            ' a KJ. It uses this element's net weight and box count, so CargarDatos must have
            ' filled Logistica and Lote2Origen first.
            If _ST.Core.ParametroConfiguracion("ExpeSalaBorrarKJ").A_Boolean Then
                If Not UCase(Marca) = "KJ" Then
                    Dim PN As Decimal = Logistica.PesoNeto
                    Dim Tara = CType(Logistica.Tara, Double)
                    Dim nb As Integer = Logistica.NumBultos
                    ' Candidate KJ rows share this element's Lote2Origen and article, and are
                    ' transformation outputs sent to the warehouse; column 1 is their net weight.
                    Dim sql As String = "SELECT ID, PESO_BRUTO-TARA,TARA,NUM_BULTOS FROM ELEM_RECEPCION WHERE ORIGEN='Transformacion' AND Destino='Almacen' AND LOTE2ORIGEN=" & _Sesion.Db.SQL.PonComillas(Lote2Origen) &
                                        " AND COD_ARTICULO=" & _Sesion.Db.SQL.PonComillas(Logistica.CodArticulo) & " AND MARCA='KJ'"
                    Dim dt = _Sesion.Db.DataTable(sql)
                    If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                        For Each r As DataRow In dt.Rows
                            Dim idElemeKJ = r(0).ToString
                            Dim pnkj As Decimal = _Sesion.Db.A_Decimal(r(1))
                            Dim tarakj = _Sesion.Db.A_Double(r(2))
                            Dim nbkj As Integer = _Sesion.Db.A_Integer(r(3))
                            ' PN is how much net weight is still left to remove. Example: PN=30,
                            ' nb=3. A KJ row with 20 kg and 2 boxes is fully used up: it is
                            ' deleted, leaving PN=10 and nb=1. The next row, with 25 kg, is larger
                            ' than PN, so it is split.
                            If pnkj = PN Then
                                'Borrar KJ
                                _ST.Core.Empresa.ProduccionElementos.BorrarElemento(idElemeKJ)
                                Exit For
                            ElseIf pnkj > PN Then
                                'Dividir
                                Dim eToDivide As New Elemento
                                eToDivide.CargarDatos(idElemeKJ)
                                Dim LogisticaNew = eToDivide.Logistica.Clonar
                                LogisticaNew.NumBultos = Math.Max((nbkj - nb), 1)
                                LogisticaNew.PesoBrutoVisor = pnkj - PN + LogisticaNew.Tara
                                eToDivide.Dividir(LogisticaNew, "")
                                'Borrar KJ
                                _ST.Core.Empresa.ProduccionElementos.BorrarElemento(idElemeKJ)
                                Exit For
                            Else
                                ' A KJ lighter than the remaining weight is consumed whole and the
                                ' loop moves on to the next row. nb never drops below 1, so a
                                ' later split still gets a positive count.
                                PN -= pnkj
                                nb = Math.Max((nb - nbkj), 1)
                                'Borrar KJ
                                _ST.Core.Empresa.ProduccionElementos.BorrarElemento(idElemeKJ)
                            End If
                        Next
                    End If
                End If
            End If
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Function
    Public Function AsignarIdContainer() As Boolean
        Try
            ' The container number comes from the "ET"/"KJ" counter for the current company,
            ' delegation and the year of _ST.Core.DimeFecha, so numbering restarts per year and
            ' per delegation.
            IdContainer = _ST.Core.Empresa.Contadores.DimeNumero("ET", "KJ", _ST.Core.Sistema.Empresa.Codigo, _ST.Core.Sistema.Empresa.Delegacion, Format(_ST.Core.DimeFecha(), "yyyy"))
            Return True
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Function
    Public Shared Function SH_DimeValorCampos(Id As String, Campos As String, Optional tablaDatos As String = "ELEM_RECEPCION") As Object()
        Try
            ' Campos goes into the SELECT as written, so it can be a comma-separated list of
            ' columns; the row is looked up by ID in tablaDatos.
            Dim sql As String = "SELECT " & Campos & " FROM " & tablaDatos & " WHERE ID=" & _Sesion.Db.SQL.PonComillas(Id)
            Return _Sesion.Db.DimeValorCampos(sql)
        Catch ex As Exception
            Util.MostrarError(ex)
            Return Nothing
        End Try
    End Function
    Public Shared Function SH_DimeValorCampo(Id As String, Campo As String) As String
        Try
            ' Returns the first column of the lookup as text. It returns "" when the lookup gives
            ' Nothing or raises an error.
            Dim ValoresCampos() = DimeValorCampos(Id, Campo, "ELEM_RECEPCION")
            If ValoresCampos Is Nothing Then Return ""
            Return ValoresCampos(0).ToString
        Catch ex As Exception
            Util.MostrarError(ex)
            Return ""
        End Try
    End Function
    Public Shared Function SH_RepetirEtiqueta(id As String, Optional codEtiqueta As String = "", Optional prevaleceFormatoAnterior As Boolean = False) As Boolean
        Try
            ' A missing record, a failed print or an error all end with the default False; only a
            ' successful print shows "OK" and returns True.
            Dim eBD As New Elemento
            If eBD.CargarDatos(id) Then
                Dim CodEtiquetaAnterior = eBD.Formato
                Dim tipo As __Core.__Utilidades.__Etiquetado.TiposEtiqueta
                ' Only elements whose Origen is "Recepcion" use the reception label type; every
                ' other origin prints as an envasado label.
                If eBD.Origen = "Recepcion" Then
                    tipo = __Core.__Utilidades.__Etiquetado.TiposEtiqueta.Recepcion
                Else
                    tipo = __Core.__Utilidades.__Etiquetado.TiposEtiqueta.Envasado
                End If
                ' The format already stored on the element replaces the requested codEtiqueta only
                ' when the caller asks for it and the stored format is not empty.
                If CodEtiquetaAnterior <> "" AndAlso prevaleceFormatoAnterior = True Then
                    codEtiqueta = CodEtiquetaAnterior
                End If
                If eBD.SacarEtiqueta(tipo, codEtiqueta) Then
                    Util.DarMensaje("OK")
                    Return True
                End If
            End If
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Function
    Public Shared Function DimeViaClasificacionCanales(codArticulo As String, parte As String, parteLinea As Integer) As Integer
        Dim vRet As Integer
        ' The classification line is taken first from the LINEA_PR of the given part line. When
        ' there is no part, or the value is missing, not numeric or 0, it falls back to the
        ' article's LINEA_PR. Example: part line "3" gives 3; part line "" with article "5" gives
        ' 5; neither numeric gives 0.
        If parte <> "" Then
            Dim d() = StrT.Doc.Partes.DimeValorCamposL(parte, parteLinea, "LINEA_PR", True)
            If d IsNot Nothing Then
                If IsNumeric(d(0)) Then vRet = CInt(d(0))
            End If
        End If
        If vRet = 0 Then
            Dim d() = StrT.Datos.Articulos.DimeValorCampos(codArticulo, "LINEA_PR")
            If d IsNot Nothing Then
                If IsNumeric(d(0)) Then vRet = CInt(d(0))
            End If
        End If
        Return vRet
    End Function
    Public Shared Function SH_DimeTabla(Tabla As String) As String
        ' An empty table name means the default elements table, ELEM_RECEPCION.
        If Tabla = "" Then Tabla = "ELEM_RECEPCION"
        Return Tabla
    End Function
    Public Shared Function SH_Bloquear(Id As String, Optional Tabla As String = "") As Boolean
        ' A record that is already locked counts as success and is left untouched, so the original
        ' lock date and user stay in place.
        If _ST.Core.Empresa.ProduccionElementos.EstaBloqueado(Id, , Tabla) Then Return True
        Dim d As DataTable
        Dim ds As DataSet
        Dim r1 As DataRow
        If _ST.Eventos.ExistenEventos(_tipoEvento, "BloquearAntes") Then
            ' The "BloquearAntes" handler receives the record read before any column changes.
            d = _Sesion.Db.DataTable("SELECT * FROM " & SH_DimeTabla(Tabla) & " WHERE ID=" & _Sesion.Db.SQL.PonComillas(Id))
            If d IsNot Nothing Then
                r1 = d.Rows(0)
                _ST.Eventos.EjecutarEvento(_tipoEvento, "BloquearAntes", r1)
            End If
        End If
        ' Only the outcome of the FechaBloqueo update decides success; the UsuBloqueo write and
        ' the log entry follow it without their own check. Values go in as SQL literals, which is
        ' why the date is formatted and the user quoted here.
        If SH_CambiarCampo(Id, "FechaBloqueo", _Sesion.Db.SQL.A_Fecha(Now, True), Tabla) Then
            SH_CambiarCampo(Id, "UsuBloqueo", _Sesion.Db.SQL.PonComillas(_ST.Usuario), Tabla)
            _ST.Log.Registrar(_tipoEvento, Id, "BLOQUEO", _ST.Usuario, Tabla)
            If _ST.Eventos.ExistenEventos(_tipoEvento, "BloquearDespues") Then
                ' The record is read again so that the "BloquearDespues" handler sees the lock
                ' columns already set.
                d = _Sesion.Db.DataTable("SELECT * FROM " & SH_DimeTabla(Tabla) & " WHERE ID=" & _Sesion.Db.SQL.PonComillas(Id))
                If d IsNot Nothing Then
                    r1 = d.Rows(0)
                    _ST.Eventos.EjecutarEvento(_tipoEvento, "BloquearDespues", r1)
                End If
            End If
            Return True
        Else

        End If
    End Function
    Public Shared Function SH_Desbloquear(Id As String, Optional Tabla As String = "") As Boolean
        ' An element that is not locked returns True at once, with no events or log entry.
        If _ST.Core.Empresa.ProduccionElementos.EstaBloqueado(Id, , Tabla) Then
            Dim d As DataTable
            Dim ds As DataSet
            If _ST.Eventos.ExistenEventos(_tipoEvento, "DesbloquearAntes") Then
                d = _Sesion.Db.DataTable("SELECT * FROM " & SH_DimeTabla(Tabla) & " WHERE ID=" & _Sesion.Db.SQL.PonComillas(Id))
                If d IsNot Nothing Then
                    Dim r1 As DataRow = d.Rows(0)
                    _ST.Eventos.EjecutarEvento(_tipoEvento, "DesbloquearAntes", r1)
                End If
            End If
            ' "NULL" is passed as a raw SQL literal, so both lock columns are emptied rather than
            ' set to the text NULL.
            If SH_CambiarCampo(Id, "FechaBloqueo", "NULL", Tabla) Then
                SH_CambiarCampo(Id, "UsuBloqueo", "NULL", Tabla)
                _ST.Log.Registrar(_tipoEvento, Id, "DESBLOQUEO", _ST.Usuario, Tabla)
                If _ST.Eventos.ExistenEventos(_tipoEvento, "DesbloquearDespues") Then
                    d = _Sesion.Db.DataTable("SELECT * FROM " & SH_DimeTabla(Tabla) & " WHERE ID=" & _Sesion.Db.SQL.PonComillas(Id))
                    If d IsNot Nothing Then
                        Dim r1 As DataRow = d.Rows(0)
                        _ST.Eventos.EjecutarEvento(_tipoEvento, "DesbloquearDespues", r1)
                    End If
                End If
                Return True
            Else

            End If
        Else
            Return True
        End If
    End Function
    Public Shared Function SH_CambiarCampo(Id As String, Campo As String, ValorSql As String, Optional Tabla As String = "") As Boolean
        If Tabla = "" Then Tabla = "ELEM_RECEPCION"
        ' ValorSql is concatenated without quoting, so callers must pass a ready SQL literal
        ' (quoted text, formatted date or NULL). Returns True only when EjecutarSql reports
        ' success; otherwise it returns the default False.
        If _Sesion.Db.EjecutarSql("UPDATE " & Tabla & " SET " & Campo & "=" & ValorSql & " WHERE ID=" & _Sesion.Db.SQL.PonComillas(Id)) Then
            Return True
        Else

        End If
    End Function


    Private Function EnviarDestino() As Boolean
        Try
            ' Only warehouse destinations are forwarded, using _DestinoDetalle as the target;
            ' every other destination counts as done. An error shows a message box and returns
            ' False.
            If _Destino = "Almacen" Then
                Return _ST.Core.Empresa.ProduccionElementos.EnviarDestino(_DestinoDetalle)
            Else
                Return True
            End If
        Catch ex As Exception
            MsgBox("Error enviando a destino:" & ex.ToString)
        End Try
    End Function

    Public Function SacarEtiqueta(Tipo As __Core.__Utilidades.__Etiquetado.TiposEtiqueta, Optional CodEtiqueta As String = "", Optional ByRef FormatoEtiqueta As String = "", Optional NumeroEtiquetas As Integer = 0,
                                     Optional Tabla As String = "", Optional LInfoCom As Control = Nothing, Optional Etiquetadora As Integer = 0, Optional OmitirPreguntarNumeroEtiquetas As Boolean = False) As Boolean
        ' Prints by this element's _Id, so CargarDatos must have succeeded first. All other
        ' arguments are passed on unchanged.
        Return _ST.Core.Empresa.ProduccionElementos.SacarEtiqueta(_Id, Tipo, CodEtiqueta, FormatoEtiqueta, NumeroEtiquetas, Tabla, LInfoCom, Etiquetadora, OmitirPreguntarNumeroEtiquetas)
    End Function
    Private Function ReemplazaValoresAlbV(ByRef FormatoEti As String) As Boolean
        'A partir de un formato de etiqueta devuelve el albaran de venta
        Try
            'Albaran
            If _Destino = "Expedicion" Then
                Dim CodPedido = _DestinoDetalle
                ' Each pass handles the first {AlbV:...} placeholder and replaces every identical
                ' copy of it. The loop ends when none remain, or when one has an empty field name
                ' and is left as it is.
                Do While InStr(FormatoEti, "{AlbV:") > 0
                    Dim txtEntreLlaves = STR_TextoEntreTexto(FormatoEti, "{AlbV:", "}")
                    Dim Formato As String = ""
                    Dim p = InStr(txtEntreLlaves, ":")
                    Dim Campo As String
                    ' Text with a colon, as in {AlbV:FIELD:format}, is split by VCad into the
                    ' column and a format string. Text without a colon is used whole as the column
                    ' name, and the value is inserted unformatted.
                    If p > 0 Then
                        Formato = txtEntreLlaves
                        Campo = VCad(Formato, ":")
                    Else
                        Campo = txtEntreLlaves
                    End If
                    If Campo = "" Then Exit Do
                    Dim sql = "SELECT " & Campo & " FROM " & _ST.Core.Empresa.Docs.TablaAlbVCab & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido)
                    Dim d() = _Sesion.Db.DimeValorCampos(sql)
                    ' Without a delivery note header row the placeholder is cleared.
                    Dim resul As String = ""
                    If d IsNot Nothing Then
                        If Formato = "" Then
                            resul = d(0).ToString
                        Else
                            resul = Format(d(0), Formato)
                        End If
                    End If
                    FormatoEti = FormatoEti.Replace("{AlbV:" & txtEntreLlaves & "}", resul)
                Loop
            End If
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Function
    Public Function CargarDatos(Id As String, Optional tablaDatos As String = "") As Boolean
        Try
            ' The table argument is only defaulted here; the record itself comes from
            ' ProduccionElementos.Registro by id.
            If tablaDatos = "" Then tablaDatos = _ST.Core.Empresa.TablaElementos()
            ' A 4-character id is treated as a short code and translated to the full id. An empty
            ' result, or no record found, returns False before any field of this instance is
            ' changed.
            If Id.Length = 4 Then Id = DimeIdDadoCodCorto(Id)
            If Id = "" Then Return False
            Dim dr = _ST.Core.Empresa.ProduccionElementos.Registro(Id)
            If dr Is Nothing Then Return False
            ' _Id is set only after the record exists, so a failed load leaves the previous
            ' identity in place.
            _Id = Id
            _IdCorto = dr("COD_CORTO").ToString
            Logistica = __Logistica.__NuevaLogistica(_ST.Core, dr)
            CodArticuloCaja = dr("CodArticuloCaja").ToString
            CodArticuloPalet = dr("CodArticuloPalet").ToString
            _Grasa = _Sesion.Db.A_Decimal(dr("Grasa"))
            LoteOrigen = dr("LoteOrigen").ToString
            _Estado = dr("Estado").ToString
            _Despiece = dr("Despiece").ToString
            Operario = dr("COD_PERSONAL").ToString
            usuarioRev = dr("USUARIO_REV").ToString
            puestoRev = dr("PUESTO_REV").ToString
            _Ubicacion = dr("COD_UBICACION").ToString
            _Origen = dr("Origen").ToString
            Me.mvarOrigenDetalle = dr("OrigenDetalle").ToString
            ' For regrouped elements, the origin detail doubles as the regrouping source.
            If _Origen = "Reagrupacion" Then _ReagrupacionOrigen = mvarOrigenDetalle
            IdInicial = dr("ID_INICIAL").ToString
            If IsDate(dr("FechaOrigen")) Then Me.mvarFechaOrigen = dr("FechaOrigen")
            NetoOrigen = _Sesion.Db.A_Double(dr("NetoOrigen"))
            TaraOrigen = _Sesion.Db.A_Double(dr("TaraOrigen"))
            _Destino = dr("Destino").ToString
            _DestinoDetalle = dr("DestinoDetalle").ToString
            If IsDate(dr("FechaDestino")) Then Me.mvarFechaDestino = dr("FechaDestino")
            NetoDestino = _Sesion.Db.A_Double(dr("NetoDestino"))
            TaraDestino = _Sesion.Db.A_Double(dr("TaraDestino"))
            _CodCliente = dr("COD_CLIENTE").ToString
            _CodPedidoVenta = dr("COD_PEDIDO_VENTA").ToString
            ' When no sales order is stored, an element sent to Expedicion takes its order code
            ' from the destination detail.
            If _CodPedidoVenta = "" Then
                If _Destino = "Expedicion" Then
                    _CodPedidoVenta = _DestinoDetalle
                End If
            End If
            _LinPedidoVenta = _Sesion.Db.A_Integer(dr("LIN_PEDIDO"))
            If IsDate(dr("FechaVenta")) Then
                _FechaVenta = dr("FechaVenta")
            Else
                _FechaVenta = Nothing
            End If
            Me.mvarCantidadOrigen = _Sesion.Db.A_Double(dr("CantidadOrigen"))
            Me.mvarCantidadDestino = _Sesion.Db.A_Double(dr("CantidadDestino"))
            Me.mvarUd = dr("UD").ToString
            Me.mvarTipoPrecio = _Sesion.Db.A_Integer(dr("TIPO_PR"))
            If IsDate(dr("FechaRec")) Then Me.mvarFechaRec = dr("FechaRec")
            Me.mvarCodProveedor = dr("PROVEEDOR").ToString
            Me.mvarPrecioCompra = _Sesion.Db.A_Double(dr("PRECIO_COMPRA"))
            CodPedidoCompra = dr("CodPedidoCompra").ToString
            Me.mvarPartidaT = dr("PartidaT").ToString
            Contador = _Sesion.Db.A_Integer(dr("Contador"))
            TotalContador = _Sesion.Db.A_Integer(dr("TotalContador"))
            IdContainer = _Sesion.Db.A_Integer(dr("IdContainer"))
            _Cont_ET = _Sesion.Db.A_Integer(dr("Cont_ET"))
            PaisOrigen = dr("PAIS_ORIGEN").ToString
            PaisCrianza = dr("PAIS_CRIANZA").ToString
            PaisMatanza = dr("PAIS_SACRIFICIO").ToString
            PaisDespiece = dr("PAIS_DESPIECE").ToString
            NrsMatadero = dr("NRS_MATADERO").ToString
            NrsDespiece = dr("NRS_DESPIECE").ToString
            FechaDespiece = dr("FECHA_PROD").ToString
            FechaCongelacion = dr("FechaCong").ToString
            FechaCaducidad = dr("FECHA_CAD").ToString
            FechaCaducidadCong = dr("FechaCadCong").ToString
            FechaPreferente = dr("FECHA_PREF").ToString
            FechaMatanza = dr("FECHA_MATANZA").ToString
            NumeroMatanza = _Sesion.Db.A_Integer(dr("ORDEN"))
            Crotal = dr("CROTAL").ToString
            mvarClasificacion = dr("CLASIFICACION").ToString
            _Palet = dr("COD_PALET").ToString
            _CodCaja = dr("CodCaja").ToString
            _Formato = dr("Formato").ToString
            _CentroCosteOrigen = dr("CentroCosteOri").ToString
            _CentroCosteDestino = dr("CentroCosteDes").ToString
            _MatVId = _Sesion.Db.A_Integer(dr("MatVId"))
            _MatVLinea = _Sesion.Db.A_Integer(dr("MatVLinea"))
            ' A missing or non-date production date falls back to the short-date form of
            ' FechaOrigen.
            If Not IsDate(FechaDespiece) Then FechaDespiece = Format(mvarFechaOrigen, "d")
            ' The lock date is kept as general-format text; an empty string means the element is
            ' not locked.
            If IsDate(dr("FechaBloqueo")) Then
                _FechaBloqueo = Format(dr("FechaBloqueo"), "G")
            Else
                _FechaBloqueo = ""
            End If
            _UsuarioBloqueo = dr("UsuBloqueo").ToString
            If FechaCaducidad = "" Or FechaPreferente = "" Then

            End If
            Lote2Origen = dr("Lote2Origen").ToString
            Lote2Destino = dr("Lote2Destino").ToString
            DestinoClasificador = _Sesion.Db.A_Integer(dr("DestinoClasificador"))
            Return True
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Function

    Public Function CargarDatosTraza(IdOrigen As String) As Boolean
        Try
            Dim e As New Elemento
            ' Copies only the traceability fields of the origin element and leaves weights,
            ' destination and identity untouched. IdInicial becomes the origin id itself, not the
            ' origin's own IdInicial. Returns False when the origin cannot be loaded.
            If e.CargarDatos(IdOrigen) Then
                FechaMatanza = e.FechaMatanza
                NumeroMatanza = e.NumeroMatanza
                Crotal = e.Crotal
                CrotalPropio = e.CrotalPropio
                PaisOrigen = e.PaisOrigen
                PaisCrianza = e.PaisCrianza
                PaisDespiece = e.PaisDespiece
                PaisMatanza = e.PaisMatanza
                NrsDespiece = e.NrsDespiece
                NrsMatadero = e.NrsMatadero
                IdInicial = IdOrigen
                Operario = e.Operario
                Sexo = e.Sexo
                Return True
            End If
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Function

End Class
End Namespace
