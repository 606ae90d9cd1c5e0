' Records a scale weighing for a scanned Id on this form, by one of two paths. The beef path reads
' the stored element, checks its brand and date, and splits it into a new element when the article
' or weight differs. It then either enters that element into transformation or books it as a sale
' on the order line, prints labels, and can write off the original as waste. The pork path turns a
' carcass number into a full Id and refuses the same Id twice in a row. It then stamps the
' slaughter record, and GeneraRegistro adds the weight to the order line and prints the report
' line. Across calls these methods share Visor1's weights, the on-screen labels, Static locals and
' form-level flags and counters.
Imports StrExtensiones

Partial Public Class FrmOpMercanciaColgada
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Shows the carcass number that GrabarDatosPorcino resolved last.
    ''' </summary>
    Public WithEvents LNCanal As Label
    ''' <summary>
    ''' Holds the slaughter date; GrabarDatosPorcino reads it to expand short carcass numbers and
    ''' writes back the date it used.
    ''' </summary>
    Public WithEvents LFechaMatanza As Label
    ''' <summary>
    ''' Id entry box; failure paths and IncrementaTotales return focus here so the operator can scan
    ''' again.
    ''' </summary>
    Public WithEvents TId As TextBox

    ''' <summary>
    ''' Returns True only after an entry into transformation or an accepted dispatch has been
    ''' recorded. Id is ByRef and comes back as the split element's Id when a split happens.
    ''' Despiece is cleared when Lote is 0. Every exception is shown and turned into False.
    ''' </summary>
    Private Function GrabarDatosVacuno(ByRef Lote As Long, ByRef CodDesh As String, ByRef Despiece As String, ByRef Pedido As String, ByRef CodArticulo As String, ByRef Id As String, ByVal MarcasAComprobar As String) As Boolean
        Dim OkyEtiRistra As Boolean
        Dim SqlA As String
        Dim CodPartida As String
        Dim PesoNeto As Double
        Dim PaisOri As String
        Dim CodCorto As String
        Dim CodFamilia As String
        Dim Lote2 As String
        Dim NumBultos, OrdenMatanza, UltimoCont As Integer
        Dim NEtiExpe As Integer
        Dim CodPedidoCompra As String
        Dim Marca As String
        Dim FechaM As String
        Dim OkyEtiqueta As Boolean
        Dim dr() As Object
        Dim OkpRepetido As Boolean
        Debug.Print("REAL " + Id)
        Dim IdOriginal As String
        Try
            ' An unreadable date box is reset to _core.Fecha before CDate, so CDate cannot fail
            ' here.
            If Not IsDate(TFecha.Text) Then TFecha.Text = Format(_core.Fecha, "d")
            Dim Fecha As Date = CDate(TFecha.Text)
            ' When the chosen day is today, Fecha keeps the current time of day; other days stay
            ' at midnight.
            If TFecha.Text = Format(Now, "d") Then Fecha = Now Else Fecha = CDate(TFecha.Text)
            Dim IdComprobar As String
            ' A 10-character Id is looked up as "1111" plus its last 9 characters, so "A123456789"
            ' is searched as "1111123456789"; other lengths are searched unchanged.
            If Len(Id) = 10 Then IdComprobar = "1111" + Id.Substring(Id.Length - 9) Else IdComprobar = Id
            SqlA = "SELECT"
            SqlA = SqlA & " COD_ARTICULO,PESO_BRUTO,TARA"
            SqlA = SqlA & ",PAIS_ORIGEN,COD_CORTO,FAMILIA"
            SqlA = SqlA & ",LOTE2,NUM_BULTOS,MARCA"
            SqlA = SqlA & ",FECHA_MATANZA,CodPedidoCompra,FECHA_ENTRADA"
            SqlA = SqlA & " FROM " & _core.Empresa.ProduccionElementos.Tabla
            SqlA = SqlA & " WHERE ID=" & _core.dbE.SQL.PonComillas(IdComprobar)
            dr = _core.dbE.DimeValorCampos(SqlA)
            If dr Is Nothing Then
                CodPartida = ""
                SqlA = "SELECT ID FROM " & _core.Empresa.ProduccionElementos.Tabla
                ' Second attempt: treats the scan as a CROTAL and takes the heaviest element with
                ' no FECHA_ENTRADA yet.
                SqlA = SqlA & " WHERE CROTAL=" & Id.SQL_EntreComillas & " AND FECHA_ENTRADA IS NULL"
                SqlA = SqlA & " ORDER BY PESO_BRUTO DESC"
                dr = _core.dbE.DimeValorCampos(SqlA)
                If dr Is Nothing Then
                    ' Third attempt: a partida line with this CROTAL and no element; an Id is
                    ' generated from it only when its id is above zero.
                    SqlA = "SELECT id,Linea FROM MV_PartidasLin"
                    SqlA = SqlA & " WHERE CROTAL=" & Id.SQL_EntreComillas & " AND IdElem IS NULL"
                    dr = _core.dbE.DimeValorCampos(SqlA)
                    If dr Is Nothing Then
                    Else
                        Dim CodPartidaLineas As Integer = _core.dbE.A_Integer(dr(0))
                        Dim nLineaPartida As Integer = _core.dbE.A_Integer(dr(1))
                        If CodPartidaLineas > 0 Then
                            CodPartida = _core.Empresa.MatV.Partidas.Lineas.GenerarIdPesadaDefinitiva(CodPartidaLineas, nLineaPartida)
                        End If
                    End If
                Else
                    CodPartida = dr(0).ToString
                End If
                If CodPartida <> "" Then
                    ' Restarts the whole method with the Id that was found, so the element is read
                    ' again through the first query.
                    Return GrabarDatosVacuno(Lote, CodDesh, Despiece, Pedido, CodArticulo, CodPartida, MarcasAComprobar)
                Else
                    MsgBox("No encontrado " + Id)
                    Return False
                End If
            End If
            IdOriginal = Id
            ' Despite its name, CodPartida holds the element's COD_ARTICULO, which is later
            ' compared with CodArticulo.
            CodPartida = dr(0).ToString
            ' Stored net weight is PESO_BRUTO minus TARA, e.g. 230.0 - 2.5 = 227.5.
            PesoNeto = _core.dbE.A_Double(dr(1)) - _core.dbE.A_Double(dr(2))
            PaisOri = dr(3).ToString
            CodCorto = dr(4).ToString
            CodFamilia = dr(5).ToString
            Lote2 = dr(6).ToString
            NumBultos = _core.dbE.A_Integer(dr(7))
            Marca = dr(8).ToString
            FechaM = dr(9).ToString
            CodPedidoCompra = dr(11).ToString
            If CodPedidoCompra <> "" Then
                ' When index 11 of the row is non-empty, the operator must type 1 to go on; any
                ' other answer, including Cancel, refocuses TId and aborts.
                If InputBox("El ID ya estaba registrado. Generar nueva ristra: 1") = "1" Then
                Else
                    TId.Focus()
                    Return False
                End If
            End If
            If MarcasAComprobar <> "" Then
                Dim ok As Boolean = False
                ' The allowed brands are separated by semicolons, and empty entries are skipped.
                ' The match ignores case and surrounding spaces, so "ABC;XYZ" accepts a stored "
                ' xyz".
                Dim Par() As String = MarcasAComprobar.Split(";")
                For Each Mar As String In Par
                    If Mar <> "" Then
                        If Marca.ToUpper.Trim = Mar.ToUpper.Trim Then ok = True : Exit For
                    End If
                Next
                If Not ok Then
                    _core.Utilidades.W_Ko("LA PESADA " + Id + " (Marca=" + Marca + ")" + ControlChars.NewLine + "No coincide con la marca " + MarcasAComprobar)
                    TId.Focus()
                    Return False
                End If
            End If
            ' A True result from FallaNatur stops the weighing with False before anything is
            ' written.
            If _core.Empresa.Operaciones.ET.FallaNatur(Marca, FechaM, Format(Fecha, "d"), True) Then
                Return False
            End If
            Dim TipoP As Integer
            Dim GenerarET As Boolean
            TipoP = _core.Empresa.Articulos.DimeTipoPrecio(CodArticulo)
            GenerarET = False
            ' Same article: the element is split unless unit-priced items (TipoP 1) have the same
            ' package count, or the weight is within 0.4 kg. For example, 100.0 stored against
            ' 100.3 on the scale gives no split. A different article always starts as a split.
            If CodPartida = CodArticulo Then
                GenerarET = True
                If TipoP = 1 Then
                    If NumBultos = Visor1.Logistica.NumBultos Then GenerarET = False
                Else
                    If Math.Abs(PesoNeto - Visor1.PesoNeto) < 0.4 Then GenerarET = False
                End If
            Else
                GenerarET = True
                If Despiece = "" Then
                Else
                End If
            End If

            ' For TipoP 0 a difference under 0.1 kg also cancels the split, which only matters
            ' when the articles differ.
            If TipoP = 0 Then
                If Math.Abs(PesoNeto - Visor1.PesoNeto) < 0.1 Then GenerarET = False
            End If
            If GenerarET Then
                Dim pctPeso As Double = _core.ParametroConfiguracion("ET_PorcentajePeso").A_Double
                Dim PMax As Double
                ' With a percentage of zero or less, the limit is the stored net plus 5 kg;
                ' otherwise it is proportional. For example, 200 kg at 10 gives 220 kg.
                If pctPeso <= 0 Then PMax = PesoNeto + 5 Else PMax = PesoNeto * (1 + (pctPeso / 100))
                If Visor1.PesoNeto > PMax And PMax > 0 Then
                    _core.Conexion.Log.Registrar("Dividir", Id, "ExcesoPeso", _core.Identificacion.Usuario.Codigo, "Neto:" & Visor1.PesoNeto & " > " & PMax & " Origen:" & PesoNeto)
                    ' A negative percentage only logs the excess and lets the split go ahead; zero
                    ' or positive blocks the weighing.
                    If pctPeso < 0 Then
                    Else
                        _core.Utilidades.W_Bloquear("El peso neto del ID " & Id & " es " & Format(PesoNeto, _core.FormatoPeso))
                        Return False
                    End If
                End If
                ' Dividir returns the new element's Id, or "" when no element was created. In that
                ' case no later branch sets the result, so the method returns False.
                Id = _core.Empresa.ProduccionElementos.Dividir(Id, Visor1.Logistica)
                If Id <> "" Then
                    Dim CodOmi As String = ""
                    Dim MarcaCod As String = ""
                    Dim CodArticuloEntrante As String = _core.Empresa.Articulos.DimeArticuloCuarteo(CodArticulo, CodPartida, MarcaCod)
                    ' When DimeArticuloCuarteo gives no article and LOTE2 is set, the family's
                    ' ARTICULO_CM field supplies it.
                    If CodArticuloEntrante = "" Then
                        If Lote2 <> "" Then CodArticuloEntrante = _core.Empresa.Familias.ValorCampo(CodFamilia, "ARTICULO_CM").ToString
                    End If
                    If CodArticuloEntrante <> "" Then
                        _core.Empresa.ProduccionElementos.Actualizar(Id, {"COD_ARTICULO"}, {CodArticuloEntrante}, Nothing)
                    End If
                End If

            Else
                Id = Id
            End If

            If Id <> "" Then
                Dim CodEti As String = StrEtiquetado1.CodigoEtiqueta
                ' Transformation entry. Cont_ET is one more than the highest value among elements
                ' entered on that day, and the first of the day gets 1.
                If _EntradaTransformacion Then
                    SqlA = "SELECT Cont_ET"
                    SqlA = SqlA & " FROM " & _core.Empresa.ProduccionElementos.Tabla
                    SqlA = SqlA & " WHERE FECHA_ENTRADA>=" & _core.dbE.SQL.A_Fecha(Fecha)
                    SqlA = SqlA & " AND FECHA_ENTRADA<" & _core.dbE.SQL.A_Fecha(DateAdd(DateInterval.Day, 1, Fecha))
                    SqlA = SqlA & " ORDER BY Cont_ET DESC"
                    dr = _core.dbE.DimeValorCampos(SqlA)
                    If dr Is Nothing Then
                        UltimoCont = 1
                    Else
                        UltimoCont = _core.dbE.A_Integer(dr(0)) + 1
                    End If
                    Dim CamposRistra() As String = {"COD_ARTICULO"}
                    Dim ValoresRistra() As Object = {CodArticulo}

                    ' The short code is stored with a trailing "-" on this path and a trailing "+"
                    ' on the sale path.
                    If CodCorto <> "" Then _core.dbE.CV_Incrementar(CamposRistra, ValoresRistra, "COD_CORTO", CodCorto & "-")
                    If PaisOri <> "" Then _core.dbE.CV_Incrementar(CamposRistra, ValoresRistra, "PAIS_ORIGEN", PaisOri)
                    ' With no lot there is no transformation entry and no Cont_ET, and clearing
                    ' Despiece also suppresses the despiece labels below.
                    If Lote = 0 Then
                        Despiece = "" : Despiece = ""
                    Else
                        _core.Empresa.ProduccionElementos.EntradaEnTransformacion(Id, Fecha, Lote, LLote2.Text, Format(Fecha, "yyyyMMdd"), CodDesh, LSerieProduccion.Text, "", "", Fecha, "", "", 0, "", True, _Cliente)
                        _core.dbE.CV_Incrementar(CamposRistra, ValoresRistra, "Cont_ET", UltimoCont)
                        If Despiece <> "" Then _core.dbE.CV_Incrementar(CamposRistra, ValoresRistra, "Despiece", Despiece)
                    End If
                    ' A failed update only shows a message; labels and the True result still
                    ' follow.
                    If _core.Empresa.ProduccionElementos.Actualizar(Id, CamposRistra, ValoresRistra, Nothing) = False Then
                        MsgBox("Error actualizando registro " & Id)
                    End If

                    If Despiece <> "" Then
                        ' In one-ristra mode only the call that brings _ContEtiArticulo to 1
                        ' prints the despiece labels, and later calls skip them while the counter
                        ' stays above 1.
                        If _EtiDespieceUnaRistra Then
                            _ContEtiArticulo = _ContEtiArticulo + 1
                            If _ContEtiArticulo = 1 Then OkyEtiRistra = True Else OkyEtiRistra = False
                        Else
                            OkyEtiRistra = True

                        End If
                        If OkyEtiRistra Then
                            _core.Empresa.Operaciones.ET.GenerarDespiece(Id, Despiece, True, CodEti, _UltimaRistra, 0, "", UltimoCont)
                        End If
                    End If
                    ' Every non-empty entry of the semicolon-separated ET_Incidencias parameter
                    ' opens an incidence registration for this Id.
                    Dim Inc As String = _core.ParametroConfiguracion("ET_Incidencias")
                    If Inc <> "" Then
                        Dim Par() As String = Inc.Split(";")
                        For Each Variable As String In Par
                            If Variable <> "" Then
                                _core.Empresa.Produccion.Incidencias.WinPantallaRegistrarIncidencia(Id, "ET", 0, Variable)
                            End If
                        Next
                    End If
                    GrabarDatosVacuno = True
                    OkyEtiqueta = True
                    NEtiExpe = 1
                Else
                    ' Sale path: the element gets the order's article, personal "VENTA", the
                    ' customer shown on screen and the entry date.
                    Dim CamposVenta() As String = {"COD_ARTICULO", "COD_PERSONAL", "COD_CLIENTE"}
                    Dim ValoresVenta() As Object = {CodArticulo, "VENTA", LCodTercero.Text}
                    _core.dbE.CV_Incrementar(CamposVenta, ValoresVenta, "FECHA_ENTRADA", Fecha)
                    If CodCorto <> "" Then _core.dbE.CV_Incrementar(CamposVenta, ValoresVenta, "COD_CORTO", CodCorto & "+")
                    If PaisOri <> "" Then _core.dbE.CV_Incrementar(CamposVenta, ValoresVenta, "PAIS_ORIGEN", PaisOri)
                    _core.Empresa.ProduccionElementos.Actualizar(Id, CamposVenta, ValoresVenta, Nothing)
                    GrabarDatosVacuno = False
                    OkyEtiqueta = False
                    Dim LineaPedido As Integer = LNumLinea.Text.A_Integer
                    ' If the dispatch is refused, the method returns False without labels,
                    ' although the element was already updated just above.
                    If _core.Empresa.Docs.AlbV.ExpedicionPorId(Pedido, LineaPedido, Id, True, "NL") Then
                        GrabarDatosVacuno = True
                        NEtiExpe = _NEtiExpe
                    Else
                        Return False
                    End If

                End If

                If CodEti <> "" Then
                    ' NEtiExpe is 1 for transformation and _NEtiExpe for a sale. With _Cuarteo,
                    ' each copy also prints a label for the element as it was first scanned.
                    For L = 1 To NEtiExpe
                        _core.Empresa.ProduccionElementos.SacarEtiqueta(_TipoEtiqueta, Id, CodEti, "")
                        If _Cuarteo Then _core.Empresa.ProduccionElementos.SacarEtiqueta(_TipoEtiqueta, IdOriginal, CodEti, "")
                    Next
                End If
                _UltimoId = Id
            Else
            End If
            Dim KgMerma As Double = _core.ParametroConfiguracion("KgMermaAutomatica").A_Double
            ' A KgMermaAutomatica of 0 disables the write-off.
            If KgMerma = 0 Then
            Else
                ' After a successful split that stayed within the merma limit, the original
                ' element is booked as waste. For example, 100 kg stored, 98.5 weighed and a limit
                ' of 2 gives 1.5 < 2, so the original is written off.
                If Math.Abs(PesoNeto - Visor1.PesoNeto) < KgMerma And GenerarET And Id <> "" And Id <> IdOriginal Then
                    If _core.Empresa.ProduccionElementos.Actualizar(IdOriginal, {"FECHA_ENTRADA", "COD_PERSONAL", "LOTE", "COD_ARTICULO"},
                                                    {Fecha, "MERMA", 0, "MERMAS"}, Nothing) Then
                    Else
                        MsgBox("Error al grabar mermas. Compruebe que existe el artículo MERMAS y el personal MERMA.")
                    End If
                End If
            End If
            _UltimoIdVacuno = Id
            Return GrabarDatosVacuno
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Static IDAnterior survives between calls, and the Finally block sets it to the processed Id
    ''' on every exit, including errors and refusals. An empty Id only clears that memory and
    ''' returns False.
    ''' </summary>
    Private Function GrabarDatosPorcino(ByVal CodPedido As String, ByVal Linea As Integer, ByVal Id As String) As Boolean
        Static IDAnterior As String
        Dim Txt As String
        Dim Neto, CodGrasa As String
        Dim NumCanal As Integer
        Dim FechaM As Date
        Const CodArticulo As String = "MEDIA"
        Dim PesoBruto, Tara As Double
        Try
            If Id = "" Then IDAnterior = "" : Exit Function
            ' A pending _BorrarIdAnterior request clears the repeat memory once, so the next scan
            ' cannot count as a repeat.
            If _BorrarIdAnterior Then
                IDAnterior = ""
                _BorrarIdAnterior = False
            End If
            Dim SFecha As String = ""

            If Len(Id) = 18 Then
                ' Nothing here reads a carcass out of an 18-character code, so it is refused rather
                ' than booked with an empty Id.
                SW.Util.DarMensaje("ID Incorrecto: " & Id) : Return False
            Else
                ' Up to 4 characters is read as a carcass number on the slaughter date. The Id
                ' becomes "11", the year, the DiaJuliano value padded to 3 digits, and the number
                ' padded to 4, so carcass 27 ends in "0027".
                If Len(Id) <= 4 Then
                    If IsDate(LFechaMatanza.Text) Then
                        FechaM = CDate(LFechaMatanza.Text)
                    Else
                        ' With no date on screen, the calendar keeps reopening until a date is
                        ' picked.
                        While SFecha = ""
                            SW.Util.MostrarCalendario(SFecha)
                            If SFecha <> "" Then FechaM = CDate(SFecha)
                        End While
                    End If
                    NumCanal = Id.A_Integer
                    Id = "11" + Format(FechaM, "yyyy") + Format(SL.Datos.Fecha.DiaJuliano(FechaM), "000") + Format(NumCanal, "0000")
                End If
                Dim SqlA As String = "SELECT FECHA,N_ANIMAL FROM " & _core.Empresa.MatP.TablaMatanza & " WHERE ID=" & Id.SQL_EntreComillas
                Dim dr() As Object = _core.dbE.DimeValorCampos(SqlA)
                ' When no slaughter record exists, FechaM and NumCanal keep what was typed or, for
                ' a full Id, the default Date and zero.
                If dr Is Nothing Then

                Else
                    If IsDate(dr(0)) Then
                        SFecha = dr(0).ToString
                        FechaM = CDate(dr(0))
                    End If
                    NumCanal = _core.dbE.A_Integer(dr(1))
                End If
            End If
            ' The same Id twice in a row is refused with a message, and its label is reprinted
            ' with an undefined label type.
            If Id = IDAnterior Then
                SW.Util.DarMensaje("REPETIDO·")
                Dim CodEti As String = StrEtiquetado1.CodigoEtiqueta
                If CodEti <> "" Then _core.Empresa.ProduccionElementos.SacarEtiqueta(__Core.__Utilidades.__Etiquetado.TiposEtiqueta.Sin_definir, Id, CodEti, "")
                Return False
            End If
            LFechaMatanza.Text = Format(FechaM, "d")
            LNCanal.Text = Format(NumCanal)
            ' GeneraRegistro runs whether or not the slaughter UPDATE succeeds; success only adds
            ' the "OK MATANZA" message.
            If _core.dbE.EjecutarSql("UPDATE " & _core.Empresa.MatP.TablaMatanza & " SET COD_PEDIDO=" & CodPedido.SQL_EntreComillas & ",NETO_VENTA=" & _core.dbE.SQL.A_Numero(Visor1.PesoNeto) & ",ALBV_LINEA=" & Linea & " WHERE ID=" & Id.SQL_EntreComillas) Then
                SW.Util.DarMensaje("OK MATANZA")
                Return GeneraRegistro(CodPedido, Linea, Id, FechaM, NumCanal)
            Else
                Return GeneraRegistro(CodPedido, Linea, Id, FechaM, NumCanal)
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        Finally
            IDAnterior = Id
        End Try
    End Function
    ''' <summary>
    ''' Static locals track the order and line of the previous call. CodPedidoAnterior and
    ''' LineaAnterior change only after IncrementarLinea succeeds, so after a failure the next call
    ''' may still be treated as a new line. The method returns True even when the weight could not
    ''' be added.
    ''' </summary>
    Private Function GeneraRegistro(ByVal CodPedido As String, ByVal Linea As Integer, ByVal Id As String, ByVal FechaM As Date, ByVal OrdenMatanza As Integer) As Boolean
        Dim CondicionAlbVLin As String
        Static ConceptoAnterior As String
        Static ContRegistros As Integer
        Static CodPedidoAnterior As String
        Static LineaAnterior As Integer
        Try

            If CodPedido <> CodPedidoAnterior Or Linea <> LineaAnterior Then
                ContRegistros = 0
                ConceptoAnterior = ""
            End If

            Dim PesoNeto As Decimal = Visor1.Logistica.PesoNeto
            GrabarDetalleVaquero(CodPedido, Linea, Visor1.Logistica.CodArticulo, LNombreArticulo.Text, LCodTercero.Text, Id, OrdenMatanza, FechaM, PesoNeto)
            CondicionAlbVLin = "COD_PEDIDO=" & CodPedido.SQL_EntreComillas & " AND SIGES_NMLINEA=" & Linea

            ' On a line's first carcass, its concept gets the carcass number added, e.g. "MEDIA
            ' CANAL" becomes "MEDIA CANAL-Nº12". The second carcass restores "MEDIA CANAL", so
            ' only a one-carcass line shows a number.
            If ContRegistros = 0 Then
                Dim Sql As String = "SELECT CONCEPTO,COD_ARTICULO"
                Sql = Sql & " FROM " & _core.Empresa.Docs.TablaAlbVLin
                Sql = Sql & " WHERE " & CondicionAlbVLin
                Dim dr() As Object = _core.dbE.DimeValorCampos(Sql)
                If dr Is Nothing Then

                Else
                    ConceptoAnterior = dr(0).ToString
                    _core.dbE.EjecutarSql("UPDATE " & _core.Empresa.Docs.TablaAlbVLin & " SET CONCEPTO=" & _core.dbE.SQL.PonComillas(ConceptoAnterior + "-Nº" & OrdenMatanza) & " WHERE " + CondicionAlbVLin)
                End If
            ElseIf ContRegistros = 1 And ConceptoAnterior <> "" Then
                _core.dbE.EjecutarSql("UPDATE " & _core.Empresa.Docs.TablaAlbVLin & " SET CONCEPTO=" & _core.dbE.SQL.PonComillas(ConceptoAnterior) & " WHERE " + CondicionAlbVLin)
            End If
            ContRegistros = ContRegistros + 1
            If _core.Empresa.Docs.AlbV.Lineas.IncrementarLinea(CodPedido, Linea, Visor1.Logistica) Then
                SW.Util.DarMensaje("SALIDA OK")
                ' A new order prints the previous totals and an 80-dash separator first; the very
                ' first call also counts as a new order.
                If CodPedidoAnterior <> CodPedido Then
                    TotalizarPesadas()
                    ImprimirLinea(New String("-", 80))
                End If
                CodPedidoAnterior = CodPedido
                LineaAnterior = Linea
                Dim CodEtiSalida As String = StrEtiquetado1.CodigoEtiqueta
                If CodEtiSalida <> "" Then _core.Empresa.ProduccionElementos.SacarEtiqueta(__Core.__Utilidades.__Etiquetado.TiposEtiqueta.Expedicion, Id, CodEtiSalida, "")
                ' Any non-zero ImprimirExpeCanales prints the line and updates the counters. The
                ' running kilos add the weight as formatted by FormatoPeso, so they match the
                ' printed figures.
                If _core.ParametroConfiguracion("ImprimirExpeCanales").A_Integer Then
                    ImprimirLinea("  " & CodPedido & "   " & Format(OrdenMatanza).STR_PonEspacios(4) & "  " & Format(PesoNeto, _core.FormatoPeso).STR_PonEspacios(12))
                    _ContPesadas += 1
                    _ContPesadasNeto += Format(PesoNeto, _core.FormatoPeso).A_Double
                End If
            Else
                MsgBox("Ojo, no se ha grabado el peso en el pedido")
            End If
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Adds one weighing, Uds and PesoNeto to the totals by parsing the labels' current text, e.g.
    ''' "120.5" plus 30 shows 150.5 in FormatoPeso.
    ''' </summary>
    Private Function IncrementaTotales(ByVal Uds As Double, ByVal PesoNeto As Double) As Boolean
        Try
            Dim ListPantalla As ListViewItem = Nothing
            LTotalPesadas.Text = Format(LTotalPesadas.Text.A_Double + 1)
            LTotalUd.Text = Format(LTotalUd.Text.A_Double + Uds, "0.##")
            LTotalKg.Text = Format(LTotalKg.Text.A_Double + PesoNeto, _core.FormatoPeso)
            ' Clears the gross reading in the logistics data before focus returns to TId, with its
            ' text selected for the next scan.
            Visor1.Logistica.PesoBrutoVisor = 0
            If ChFijarUds.Checked = False Then

            End If
            TId.Focus()
            TId.SelectAll()
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function

End Class
