' Saves one weighing as a new traceability element built from the form's state, and returns the
' new element id, or "" when a check stops it, the write fails or an exception is caught. Control
' runs through a fixed sequence. Lot text is prepared and the article may be swapped by weight
' range. Receptions are checked for remaining shelf life, then the location, channel, destination
' id and crotal are resolved. An Elemento is filled step by step and written once by GrabarNuevo.
' Only after that write do the document, label, strapping, classifier and totals steps run. Form
' fields such as _NumeroCanal, _usuarioRev and _LaEtiquetaDePiezaLlevaPeso are read and reset
' during the call, and the Finally block clears the forced box type on every exit.
Imports StrExtensiones

Namespace StrTrazabilidad
    Partial Friend Class FOpPesaje
        Inherits System.Windows.Forms.Form

        ''' <summary>
        ''' fecha is used both as entry date and production date. codArticulo is passed by value, so
        ''' switching it here (weight range or post-save article change) only affects this call and
        ''' the form via CambiarCodArticulo.
        ''' </summary>
        Private Function Grabar(fecha As Date, codArticulo As String) As String
            Try
                ' Clearing the status label first means any text left in it afterwards comes from
                ' this call.
                LInfo.Text = ""
                Dim CodAlmacen As String = ""
                Dim Despiece As String = TDespiece.Text
                ' The label code is taken before anything is written; it is remembered as
                ' _UltimaEtiqueta only when the save succeeds.
                Dim codEtiqueta As String = CodigoEtiqueta()
                Dim Lote As String = TLote.Text
                ' A leading "@" is stripped, so "@1234" becomes "1234"; the empty check keeps
                ' Substring from failing on an empty lot.
                If Lote <> "" AndAlso Lote.Substring(0, 1) = "@" Then
                    Lote = Lote.Substring(1)
                End If
                Dim Lote2 As String = TLote2.Text
                ' With the OmitirRangos parameter on, no range lookup happens and the selected
                ' article is used as is.
                If ST.Core.ParametroConfiguracion("OmitirRangos").A_Boolean Then
                Else
                    Dim RangoCodArticulo As String = ""
                    Dim RangoModeloAlbaran As String = ""
                    Dim RangoCodGS1 As String = ""
                    ' DimeRango fills RangoCodArticulo by reference from the current net weight;
                    ' only a non-empty code different from the selected one switches the form to
                    ' that article.
                    If StrT.Datos.Articulos.Rangos.DimeRango(codArticulo, Visor1.Logistica.PesoNeto, RangoModeloAlbaran, RangoCodGS1, RangoCodArticulo) Then
                        If RangoCodArticulo <> "" And Not RangoCodArticulo = codArticulo Then
                            codArticulo = RangoCodArticulo
                            ' The expiry date text is kept across CambiarCodArticulo and written
                            ' back afterwards, so the operator's date survives the article switch.
                            Dim fc As String = TFechaCaducidad2.Text
                            CambiarCodArticulo(codArticulo)
                            TFechaCaducidad2.Text = fc

                        End If


                    End If
                End If
                ' Shelf-life check for receptions only. The minimum percentage comes from the
                ' article's P_CAD_MINIMA, else its family's P_CAD_MINIMA, else the
                ' AlbCPCaducidadMinima parameter; zero at every level skips the check.
                If _Operacion = TiposOperacion.Recepcion Then
                    Dim CadMin As Integer = 0
                    Dim c As Object() = StrT.Datos.Articulos.DimeValorCampos(codArticulo, "P_CAD_MINIMA, FAMILIA")
                    If c IsNot Nothing Then
                        ' c(0) is the article's P_CAD_MINIMA and c(1) its family, in the order the
                        ' field list was requested.
                        CadMin = SL.__DB.__A_Integer(c(0))
                        Dim Familia As String = c(1).ToString
                        If CadMin = 0 And Not Familia = "" Then
                            CadMin = SL.__DB.__A_Integer(ST.Core.Empresa.Familias.ValorCampo_C("CODIGO=" & Sesion.Db.SQL.PonComillas(Familia), "P_CAD_MINIMA"))
                        End If
                        If CadMin = 0 Then
                            CadMin = ST.Core.ParametroConfiguracion("AlbCPCaducidadMinima").A_Integer

                        End If
                    End If
                    If CadMin > 0 Then
                        Dim CadDíasElab_Años As Integer
                        Dim CadMínimaMeses As Integer
                        ' DimeCaducidades fills the two lifetimes by reference; which one applies
                        ' is decided by EstadoActual below.
                        ST.Core.Empresa.Articulos.DimeCaducidades(codArticulo, _CodProveedor, CadMínimaMeses, CadDíasElab_Años)
                        ' Without a valid expiry date the operator gets one prompt; if the date is
                        ' still invalid the save stops with nothing written.
                        If Not IsDate(TFechaCaducidad2.Text) Then
                            SW.Util.DarMensaje("No se ha indicado la caducidad")
                            frmDatosOrigen.PreguntarFechaCaducidad()
                            If Not IsDate(TFechaCaducidad2.Text) Then Return ""
                        End If

                        ' Whole days from now to the expiry date; a date already past gives a
                        ' negative count, which always fails the check when DiasMin is positive.
                        Dim Dias As Long = DateDiff(DateInterval.Day, Now, CDate(TFechaCaducidad2.Text))
                        Dim TipoCaducidad As String
                        TipoCaducidad = Me.EstadoActual
                        Dim DiasMin As Long
                        ' State "C" uses the days/years value times 30, other states use the
                        ' months value as is, both scaled by the percentage. Example: 12 with 50%
                        ' in state "C" gives 12*30*50/100 = 180 days; 6 with 50% otherwise gives
                        ' 3.
                        Select Case TipoCaducidad
                            Case "C"
                                DiasMin = CadDíasElab_Años * 30 * CadMin / 100
                            Case Else
                                DiasMin = CadMínimaMeses * CadMin / 100
                        End Select
                        ' Example: 150 days left against 180 required stops the save here, before
                        ' any database write.
                        If DiasMin > Dias Then
                            MsgBox("Sólo quedan " & Dias.ToString & " días de caducidad." & vbCrLf & "Deberían quedar como mínimo: " & " " & DiasMin.ToString & " días")
                            Return ""
                        End If

                    End If
                End If

                ' An empty warehouse location stops the save before anything is written.
                If CoDestino.Text = "Almacen" AndAlso SW.Form.Control.Combo.CodigoSeleccionado(CoDetalleDestino) = "" Then
                    LInfo.ForeColor = Color.Red
                    LInfo.Text = "UBICACION INCORRECTA !!!!"
                    Return ""
                End If

                Dim IdOrigen As String = ""
                ' The channel number is asked only when the option is on and no number is pending.
                ' A non-numeric answer makes CInt throw, which the Catch turns into a "" result.
                If ChPreguntarNumeroAnimal.Checked Then
                    If _NumeroCanal = 0 Then
                        Dim respuesta As String = ""
                        If SW.Util.StrInputBox("Nº de canal", respuesta, True) Then
                            _NumeroCanal = CInt(respuesta)
                            If _NumeroCanal > 0 Then
                                ' For Piezas and PT a positive channel gives IdOrigen, the element
                                ' whose data will be loaded into the new one.
                                Select Case _Operacion
                                    Case TiposOperacion.Piezas, TiposOperacion.PT
                                        IdOrigen = ST.Core.Empresa.MatV.Partidas.Lineas.DimeIdElem(_NumeroCanal)

                                End Select
                            End If
                        End If
                    End If
                End If

                ' Country of origin starts from PaisOri and may be replaced by the crotal's
                ' two-letter prefix further down.
                Dim PaisOrigenEar As String = PaisOri
                Dim IdDestino As String

                ' Only PT resolves a destination id; every other operation continues with
                ' IdDestino empty.
                Select Case _Operacion
                    Case TiposOperacion.PT
                        ' With PT_Lote2Obligatorio on, a PT weighing without Lote2 is refused
                        ' before anything is written.
                        If Lote2 = "" AndAlso ST.Core.ParametroConfiguracion("PT_Lote2Obligatorio").A_Boolean Then
                            MsgBox("DEBE INDICAR EL LOTE2")
                            Return ""
                        End If
                        ' A new SSCC is drawn for the pallet only when the checkbox is both
                        ' checked and visible.
                        If ChMoverContadorPalet.Checked AndAlso ChMoverContadorPalet.Visible Then
                            LCodPalet.Text = ST.Core.Empresa.ProduccionAgrupaciones.DimeNuevoSSCC(False)
                        End If
                        IdDestino = CoDetalleOrigen.Text
                        ' The origin text is accepted as a 13-digit numeric id or as a 4-character
                        ' short code translated by DimeIdDadoCodCorto; anything else, such as 12
                        ' digits, is discarded.
                        If (IdDestino.Length = 13 And IsNumeric(IdDestino)) OrElse IdDestino.Length = 4 Then
                            If IdDestino.Length = 4 Then
                                IdDestino = Elemento.DimeIdDadoCodCorto(IdDestino)
                            End If
                        Else
                            IdDestino = ""
                        End If
                        ' Fallback: when the origin-discount option is on and a channel is known,
                        ' the destination id is taken from that channel.
                        If IdDestino = "" Then
                            If ChDescontarOriginal.Checked And _NumeroCanal <> 0 Then IdDestino = ST.Core.Empresa.MatV.Partidas.Lineas.DimeIdElem(_NumeroCanal)
                        End If
                    Case Else
                        IdDestino = ""
                End Select

                ' Substitution order matters: "{TipoArticulo:" placeholders are filled from the
                ' article type first, then Lote2 gets article fields, and date tokens are replaced
                ' last in both lots.
                If InStr(Lote, "{TipoArticulo:") > 0 Or InStr(Lote2, "{TipoArticulo:") > 0 Then
                    Dim tipoarticulo As String = ST.Core.Empresa.Articulos.ValorCampo_s(codArticulo, "TIPO_ARTICULO")
                    Lote = ST.Core.Empresa.ArticulosTipos.ReemplazaCampos(tipoarticulo, Lote, "{TipoArticulo:")
                    Lote2 = ST.Core.Empresa.ArticulosTipos.ReemplazaCampos(tipoarticulo, Lote2, "{TipoArticulo:")
                End If
                Lote2 = ST.Core.Empresa.Articulos.ReemplazaCampos(codArticulo, Lote2)
                Lote = StrT.Datos.ReemplazaFecha(Lote)
                Lote2 = StrT.Datos.ReemplazaFecha(Lote2)

                Dim NumLote As Long = Lote.A_Long

                Dim IdDestinoConDatos As String = ""
                ' Only an id that DimeDatos finds is used; otherwise IdDestino is cleared and the
                ' new element gets no initial id.
                If IdDestino <> "" Then

                    'Comprobamos si el Origen existe o no como elemento 
                    Dim c As Object() = Elemento.DimeDatos(IdDestino, "COD_ARTICULO,PESO_BRUTO-TARA")
                    If c IsNot Nothing Then
                        Dim ele As Elemento
                        Dim IdEntrada As String
                        Dim NoDividir As Boolean
                        ' With ChIdOrigenNoDividir checked the existing element itself enters
                        ' transformation with NoDividir False. Otherwise it is loaded, its crotal,
                        ' channel and slaughter date fill any blanks on the form, and Dividir with
                        ' the current logistics produces the id that enters with NoDividir True.
                        If ChIdOrigenNoDividir.Checked Then
                            IdEntrada = IdDestino
                            NoDividir = False
                        Else
                            ele = New Elemento
                            ele.CargarDatos((IdDestino))
                            If Me.z_Crotal = "" Then
                                z_Crotal = ele.Crotal
                            End If
                            If _NumeroCanal = 0 Then
                                _NumeroCanal = ele.NumeroMatanza
                            End If
                            If TFechaMatanza.Text = "" Then
                                TFechaMatanza.Text = ele.FechaMatanza
                            End If
                            IdDestinoConDatos = ele.Dividir(Visor1.Logistica)
                            IdEntrada = IdDestinoConDatos
                            NoDividir = True
                        End If
                        ' The transformation entry is recorded with fecha for both dates and type
                        ' "PT", before the box type, tare and location checks further down.
                        ST.Core.Empresa.ProduccionElementos.EntradaEnTransformacion(IdEntrada, fecha, NumLote, Lote2, CoDetalleDestino.Text, "PT", TSeriePr.Text, , , fecha, Parte, , , , NoDividir)
                    Else
                        IdDestino = ""
                    End If
                End If

                'Comprobamos si tenemos un codigo de Origen
                Dim CodOrigen As String = CoOrigen.Text
                ' en gathers every value from here on and is written to the database only by
                ' GrabarNuevo.
                Dim en As New Elemento

                'Si se indica un ID origen, marcamos los campos origen en el producto
                If IdOrigen <> "" Then
                    en.CargarDatos(IdOrigen)
                    en.IdInicial = IdOrigen
                    ' When the split copy exists, discounting is on and destination and origin are
                    ' the same element, the split row is deleted from ELEM_RECEPCION and the
                    ' origin code becomes "Matanza".
                    If IdDestinoConDatos <> "" And ChDescontarOriginal.Checked Then
                        If IdDestino = IdOrigen Then
                            Sesion.Db.EjecutarSql("DELETE FROM ELEM_RECEPCION WHERE ID=" & IdDestinoConDatos.SQL_EntreComillas)
                            CodOrigen = "Matanza"
                        End If
                    End If
                End If

                ' Crotal precedence: the loaded origin element, then z_Crotal, then TCrotal; the
                ' operator may still override it when ChPreguntarCrotal is checked.
                Dim CrotalOrigen As String = en.Crotal
                If CrotalOrigen = "" Then
                    CrotalOrigen = z_Crotal
                End If
                If CrotalOrigen = "" Then
                    CrotalOrigen = TCrotal.Text
                End If
                If ChPreguntarCrotal.Checked Then
                    If SW.Util.StrInputBox("Crotal", CrotalOrigen) Then
                        ' A crotal of at least two characters whose first two are not numeric
                        ' gives the origin country, so "ES0123" yields "ES" while "0123" keeps
                        ' PaisOri.
                        If Not CrotalOrigen = "" AndAlso Not CrotalOrigen.Length < 2 Then
                            If Not IsNumeric(CrotalOrigen.Substring(0, 2)) Then
                                PaisOrigenEar = CrotalOrigen.Substring(0, 2)
                            End If

                        End If
                    End If
                End If

                If IsDate(_FechaNacimiento) Then
                    en.FechaNacimiento = _FechaNacimiento
                End If
                If _Sexo <> "" Then
                    en.Sexo = _Sexo
                End If
                en.SeriePrOrigen = TSeriePr.Text

                ' Expedicion is stored as destination "Almacen"; its location code comes from the
                ' UbicacionExpe parameter below.
                Dim CodDestino As String = CoDestino.Text
                If CodDestino = "Expedicion" Then
                    CodDestino = "Almacen"
                End If

                ' With zero packages and PesajeColocarUd1 on, a count of 1 is set in the field
                ' that matches the record type. ParteCajas sets the visor's own box count and
                ' zeroes the pallets.
                If Visor1.Logistica.NumBultos = 0 Then
                    If ST.Core.ParametroConfiguracion("PesajeColocarUd1").A_Boolean Then
                        Select Case Visor1.Logistica.TipoRegistro
                            Case CalriRia.__Core.__Empresa.__Produccion.__TiposRegistros.tiposRegistro.ParteMas
                                Visor1.Logistica.NumeroPalets = 1
                                Visor1.Logistica.NumeroCajas = 1
                            Case CalriRia.__Core.__Empresa.__Produccion.__TiposRegistros.tiposRegistro.ParteNumero
                                Visor1.Logistica.NumeroUnidadesDato = 1
                            Case CalriRia.__Core.__Empresa.__Produccion.__TiposRegistros.tiposRegistro.ParteUnidad
                                Visor1.Logistica.NumeroUnidadesDato = 1
                            Case CalriRia.__Core.__Empresa.__Produccion.__TiposRegistros.tiposRegistro.ParteKilos, CalriRia.__Core.__Empresa.__Produccion.__TiposRegistros.tiposRegistro.ParteBultos
                                Visor1.Logistica.NumeroUnidadesDato = 1
                            Case CalriRia.__Core.__Empresa.__Produccion.__TiposRegistros.tiposRegistro.ParteCajas
                                Visor1.Logistica.NumeroPalets = 0
                                Visor1.NumeroCajas = 1
                        End Select
                    End If
                End If

                ' Id_Inicial receives IdDestino, which is "" unless a PT destination was found;
                ' origin and destination details use the combo codes, not their display text.
                en.AsignarDatosBasicos(Visor1.Logistica, EstadoActual, CodOrigen, CodDestino, fecha, fecha, OrigenDetalle:=SW.Form.Control.Combo.CodigoSeleccionado(CoDetalleOrigen), DestinoDetalle:=SW.Form.Control.Combo.CodigoSeleccionado(CoDetalleDestino), Lote_Origen:=Lote, ParteOri:=Parte, LineaParteOri:=Visor1.Logistica.LineaParte, Id_Inicial:=IdDestino, Lote2:=Lote2, CentroCosteDes:=_CentroCosteDestino, Provisional:=ChProvisional.Checked)

                If Not LCliente.Text = "" Then
                    en.CodCliente = LCliente.Text
                End If
                Dim TerceroInterno As String = CoTerceroInterno.Text
                TerceroInterno = SL.Datos.VCad(TerceroInterno, "")
                en.TerceroInterno = TerceroInterno
                If TMarca.Text <> "" Then en.Marca = TMarca.Text
                ' Each country is taken from the loaded element, else from the form, else "ES".
                ' The despiece country differs: a non-empty PaisDes always overrides whatever was
                ' loaded.
                If en.PaisOrigen = "" Then
                    If Not PaisOrigenEar = "" Then
                        en.PaisOrigen = PaisOrigenEar
                    End If
                    If en.PaisOrigen = "" Then en.PaisOrigen = "ES"
                End If
                If en.PaisCrianza = "" Then
                    If Not PaisCri = "" Then en.PaisCrianza = PaisCri
                    If en.PaisCrianza = "" Then en.PaisCrianza = "ES"
                End If
                If Not PaisDes = "" Then en.PaisDespiece = PaisDes
                If en.PaisDespiece = "" Then
                    en.PaisDespiece = "ES"
                End If
                If en.PaisMatanza = "" Then
                    If Not PaisMat = "" Then en.PaisMatanza = PaisMat
                    If en.PaisMatanza = "" Then en.PaisMatanza = "ES"
                End If
                If Not NrsDes = "" Then en.NrsDespiece = NrsDes
                If Not NrsMat = "" Then en.NrsMatadero = NrsMat
                en.CodCaja = LCodCaja.Text
                en.Palet = LCodPalet.Text
                Dim Cont_ET As Integer = 0
                Dim CodArticuloCajaProceso As String = ""
                en.Despiece = Despiece
                If IsDate(FechaSacrificio) Then
                    en.FechaMatanza = FechaSacrificio
                End If

                ' Traceability receives the form values again, including the crotal chosen above
                ' and the channel number before it is cleared.
                en.AsignarDatosTrazabilidad_(PaisOrigenEar, PaisCri, PaisMat, NrsMat, PaisDes, NrsDes, Lote, Lote2, FechaSacrificio, _NumeroCanal, CrotalOrigen, TCrotalPropio.Text, FechaProduccion, FechaCaducidad, frmDatosOrigen.FechaCongelacion)
                If _Operacion = TiposOperacion.Recepcion AndAlso Not frmDatosOrigen.LoteOrigen = "" Then
                    en.LoteOrigen = frmDatosOrigen.LoteOrigen
                End If
                _CodProveedor = TProveedor.Text
                ' The channel is cleared so the next weighing prompts again; en already holds the
                ' number.
                _NumeroCanal = 0
                Dim LineaAlbaran As Integer = 0
                Dim ContadorDespiece As Boolean = False
                Dim NumEtiquetas As Integer
                LAgrupacion.Text = ""
                ' Recepcion takes the delivery line only from a visible, numeric TLineaAlbaran and
                ' the label copies from the article's N_ETI_RECEPCION. PT assigns a despiece
                ' counter and shows it when active. For other operations NumEtiquetas stays 0.
                Select Case _Operacion
                    Case TiposOperacion.Recepcion
                        If TLineaAlbaran.Visible Then
                            If IsNumeric(TLineaAlbaran.Text) Then
                                LineaAlbaran = TLineaAlbaran.Text.A_Integer
                            End If
                        End If
                        NumEtiquetas = SL.__DB.__A_Integer(ST.Core.Empresa.Articulos.ValorCampo(en.Logistica.CodArticulo, "N_ETI_RECEPCION"))
                        en.AsignarDatosCompra((LFecha.Text), _CodProveedor, _CodPedidoCompra, LineaAlbaran, PartidaT:=_PartidaT, Clasificacion:=CoClasificacion.Text.Trim)
                    Case TiposOperacion.PT
                        ContadorDespiece = AsignarContadorDespiece(Despiece, codArticulo, en, Cont_ET, CodArticuloCajaProceso)
                        If ContadorDespiece Then
                            LAgrupacion.Text = "Cont.Desp.:" & Cont_ET.ToString
                        End If
                End Select
                en.CodProveedor = _CodProveedor
                If ChClasificacion.Checked Then
                    en.Clasificacion = CoClasificacion.Text.Trim
                End If
                ' A client code kept from earlier calls wins; the form's code is taken only when
                ' both the name and code labels are filled.
                If _CodCliente = "" Then
                    If Not LClienteNombre.Text = "" And Not LCliente.Text = "" Then
                        _CodCliente = LCliente.Text
                    End If
                End If
                en.CodCliente = _CodCliente
                Dim TablaPiezas As String

                ' An empty warehouse location stops the save before the new element is written.
                ' It is also checked earlier, before the transformation entry and the deletions above.
                If CoDestino.Text = "Almacen" Then
                    ' Almacen takes the combo code, Expedicion takes UbicacionExpe, and any other
                    ' destination leaves CodAlmacen empty.
                    CodAlmacen = SW.Form.Control.Combo.CodigoSeleccionado(CoDetalleDestino)
                    If CodAlmacen = "" Then
                        LInfo.ForeColor = Color.Red
                        LInfo.Text = "UBICACION INCORRECTA !!!!"
                        Return ""
                    End If
                ElseIf CoDestino.Text = "Expedicion" Then
                    CodAlmacen = ST.Core.ParametroConfiguracion("UbicacionExpe")
                End If
                ' The chosen table is reused for the write, the piece deletion, the box count
                ' query, the rollback delete and the deposit update.
                Select Case _Operacion
                    Case TiposOperacion.Piezas
                        TablaPiezas = ST.Core.ParametroConfiguracion("TablaPiezas")
                        If TablaPiezas = "" Then
                            TablaPiezas = "ELEM_PIEZAS"
                        End If
                    Case Else
                        TablaPiezas = "ELEM_RECEPCION"
                End Select
                Dim IdElemEliminadoEsp As String = ""
                ' For Piezas the row with id ST.Core.Puesto is removed first, through
                ' BorrarElemento when BorrarPiezasMaestro is on, and by a direct DELETE when that
                ' is off or returns False. The same id goes to GrabarNuevo.
                If _Operacion = TiposOperacion.Piezas Then
                    IdElemEliminadoEsp = ST.Core.Puesto
                    Dim Borrado As Boolean = False

                    If ST.Core.ParametroConfiguracion("BorrarPiezasMaestro").A_Boolean Then
                        Borrado = ST.Core.Empresa.ProduccionElementos.BorrarElemento(ST.Core.Puesto, False, , , , , True, tablaDatos:=TablaPiezas)
                    End If

                    If Not Borrado Then
                        Dim sqlBorrarPieza As String = "DELETE FROM " & TablaPiezas & " WHERE ID=" & Sesion.Db.SQL.PonComillas(ST.Core.Puesto)
                        ST.Core.dbE.EjecutarSql(sqlBorrarPieza)
                    End If
                End If

                Dim OmitirEtiqueta As Boolean = False
                Dim Via As String = ""
                Dim NumVia As Integer = 0

                'pasamos LA VIA DE CLASIFICACION DEL ARTICULO A LA ETIQUETA.

                If Not _ClasificadorCodigo = "" Then
                    If _Operacion = TiposOperacion.PT Or _Operacion = TiposOperacion.Piezas Then
                        NumVia = ST.Core.ParametroConfiguracion("ClasifCalleForzada").A_Integer
                        If Despiece = "" Then
                            If Parte <> "" Then
                                Dim cf As Object() = (StrT.Doc.Partes.DimeValorCamposL(Parte, Visor1.Logistica.LineaParte, "LINEA_PR,ENVASE,PZ_OMITIR_ETI", True))
                                If cf IsNot Nothing Then
                                    If IsNumeric(cf(0)) Then
                                        NumVia = CInt(cf(0))
                                        Via = cf(1).ToString
                                        ' Skipping the label is taken from the part line's
                                        ' PZ_OMITIR_ETI for Piezas only; PT always prints.
                                        If _Operacion = TiposOperacion.Piezas Then
                                            OmitirEtiqueta = Extensiones.A_Boolean_O(cf(2))
                                        Else
                                            OmitirEtiqueta = False
                                        End If
                                    End If
                                End If
                            End If
                            If NumVia = 0 Then
                                Dim cf As Object() = (StrT.Datos.Articulos.DimeValorCampos(codArticulo, "LINEA_PR"))
                                If cf IsNot Nothing Then
                                    If IsNumeric(cf(0)) Then
                                        NumVia = CInt(cf(0))
                                    End If
                                End If
                            End If
                        End If

                        Dim viaForzada As Integer = ST.Core.ParametroConfiguracion("ClasifCalleForzada").A_Integer
                        If Not viaForzada = 0 Then
                            NumVia = viaForzada
                        End If
                    End If
                End If
                en.DestinoClasificador = NumVia
                LClasificador.Text = NumVia.ToString
                ' For Piezas the label carries weight only when the net weight is non-zero. That
                ' flag sets IdContainer to 1 or 0, a label format mentioning "IdContainer" forces
                ' -1, and the flag is then reset for the next call.
                If _Operacion = TiposOperacion.Piezas Then
                    If Visor1.Logistica.PesoNeto = 0 Then
                        _LaEtiquetaDePiezaLlevaPeso = False
                    Else
                        _LaEtiquetaDePiezaLlevaPeso = True
                    End If
                End If
                If _LaEtiquetaDePiezaLlevaPeso Then
                    en.IdContainer = 1
                Else
                    en.IdContainer = 0
                End If
                If InStr(StrEtiquetado1.FormatoEtiqueta, "IdContainer") > 0 Then en.IdContainer = -1
                _LaEtiquetaDePiezaLlevaPeso = False

                ' While scanning towers a forced box type is required and is applied to the
                ' logistics; an empty one stops the save, and the second comparison confirms the
                ' type actually took.
                If _escaneandoTorres Then
                    If Not Me.tipoCajaForzado = "" Then
                        If Not Visor1.Logistica.TipoCaja = Me.tipoCajaForzado Then
                            Visor1.Logistica.TipoCaja = tipoCajaForzado
                        End If
                    Else
                        SW.Util.DarMensaje("Error tipo de caja: " & tipoCajaForzado)
                        Return ""
                    End If
                    If Not Visor1.Logistica.TipoCaja = Me.tipoCajaForzado Then
                        SW.Util.DarMensaje("Error tipo de caja: " & Visor1.Logistica.TipoCaja & " Deberia ser:" & tipoCajaForzado)
                        Return ""
                    End If
                End If
                Select Case _Operacion
                    Case TiposOperacion.PT
                        ' PT refuses an empty box type when scanning towers or when
                        ' PT_TipoCajaObligat is on, and a zero tare when PT_TaraMayorCero is on.
                        If _escaneandoTorres OrElse ST.Core.ParametroConfiguracion("PT_TipoCajaObligat").A_Boolean Then
                            If Visor1.Logistica.TipoCaja = "" Then
                                ST.Core.Utilidades.W_Ko("Error. No hay tipo de caja.")
                                Return ""
                            End If
                        End If
                        If Visor1.Logistica.Tara = 0 Then
                            If ST.Core.ParametroConfiguracion("PT_TaraMayorCero").A_Boolean Then
                                ST.Core.Utilidades.W_Ko("La tara no puede ser cero")
                                Return ""
                            End If
                        End If
                End Select
                en.ReagrupacionOrigen = _Reagrupacion

                ' The article is compared before and after GrabarNuevo; if the write changed it,
                ' the form is switched to the final article after the save.
                Dim ArticuloAntes As String = en.Logistica.CodArticulo

                ' With the Modbus classifier running, its assigned lane replaces
                ' DestinoClasificador. NumVia itself is unchanged and is still what the label
                ' shows and what DCM_EnviarAlClasificador receives.
                If _ClasificadorModBusTCP.Iniciado Then
                    Dim g As Integer = Elemento.DimeViaClasificacionCanales(en.Logistica.CodArticulo, Parte, Visor1.Logistica.LineaParte)
                    g = _ClasificadorModBusTCP.AsignarVia(g)
                    en.DestinoClasificador = g
                End If
                ' The reviewer user and station go with this element and are cleared only after a
                ' successful write.
                en.usuarioRev = _usuarioRev
                en.puestoRev = _puestoRev

                ' GrabarNuevo returns the new id; "" sends control to the Else branch, which
                ' zeroes the visor gross weight and returns "".
                Dim NuevoId As String = en.GrabarNuevo(IdElemEliminadoEsp, TablaPiezas)

                Dim ArticuloFinal As String = en.Logistica.CodArticulo

                If NuevoId <> "" Then

                    ' A PT weighing with a sales order is added to the delivery note. Record types
                    ' "PL", "CT" and "CR" count one more pallet. A failure only shows a message;
                    ' the element stays saved.
                    If _Operacion = TiposOperacion.PT Then

                        If _CodPedidoVenta <> "" Then

                            Dim lineaPedidoVenta As Integer = 0
                            If LVArticulos.SelectedItems.Count > 0 Then
                                ' The sales order line is read from column 8 of the selected row,
                                ' and defaults to 0 when no row is selected.
                                lineaPedidoVenta = LVArticulos.SelectedItems(0).SubItems(8).Text.A_Integer
                            End If

                            Dim incrementarUnPalet As Boolean
                            Select Case Visor1.Logistica.TipoRegistro.ToString
                                Case "PL", "CT", "CR"
                                    incrementarUnPalet = True
                                Case Else
                                    incrementarUnPalet = False
                            End Select


                            If Not ST.Core.Empresa.Docs.AlbV.ExpedicionPorId(_CodPedidoVenta, lineaPedidoVenta, NuevoId, incrementarUnPalet) Then
                                ST.Core.Utilidades.W_Ko("Error rellenando el albaran")
                            Else
                                SW.Util.DarMensaje("Exp. OK")
                            End If
                        End If
                    End If

                    _usuarioRev = ""
                    _puestoRev = ""
                    Me._UltimoPesoNeto = Visor1.Logistica.PesoNeto

                    If ChGenerarDatosProcesados.Checked Then
                        ST.Core.Empresa.ProduccionElementos.ElementosProcesados.GrabarDatosProcesados(NuevoId, GrDatosProcesados)
                    End If
                    If ArticuloAntes <> ArticuloFinal Then
                        codArticulo = ArticuloFinal
                        CambiarCodArticulo(ArticuloFinal)

                    End If

                    ' The new row goes to the top of LVP with channel, net weight to two decimals
                    ' and crotal.
                    Dim Item As New System.Windows.Forms.ListViewItem
                    Item.Text = en.NumeroMatanza.ToString
                    Item.SubItems.Add(Format(en.Logistica.PesoNeto, "0.00"))
                    Item.SubItems.Add(CrotalOrigen)
                    LVP.Items.Insert(0, Item)

                    _UltimoId = NuevoId
                    _UltimaEtiqueta = codEtiqueta
                    Dim Tabla As String = ""
                    ' Labels read from "ElemProc" only when processed data are both generated and
                    ' used for labelling; otherwise they read the table just written.
                    If ChGenerarDatosProcesados.Checked AndAlso ChEtiquetarConDatosProcesados.Checked Then
                        Tabla = "ElemProc"
                    Else
                        Tabla = TablaPiezas
                    End If
                    Dim PreguntaCopias As Boolean

                    ' Copies are asked for when the checkbox is hidden, or when it is visible and
                    ' checked.
                    If ChPreguntarNumeroEtiquetas.Visible Then
                        PreguntaCopias = ChPreguntarNumeroEtiquetas.Checked
                    Else
                        PreguntaCopias = True
                    End If
                    ' A label is skipped either by the part line's PZ_OMITIR_ETI or by labelling
                    ' being disabled; NumEtiquetas is 0 except for receptions.
                    If OmitirEtiqueta OrElse EtiquetadoDesactivado Then
                        LInfo.Text = "Etiqueta omitida"
                    Else
                        en.SacarEtiqueta(DimeTipoEti, codEtiqueta, , NumEtiquetas, Tabla, LInfoCom, OmitirPreguntarNumeroEtiquetas:=Not PreguntaCopias)
                    End If

                    ' Strapping runs only when a strapping device exists; the pause parameter is
                    ' only shown to the operator (2500 ms appears as 2.5 s), and Flejar is asked
                    ' for one more strap than NumeroFlejes.
                    If Me._FlejadoModBusTCP IsNot Nothing Then
                        Dim pausa As Integer = ST.Core.ParametroConfiguracion("PausaFlejado_ms").A_Integer
                        If pausa > 0 Then
                            ST.Core.Utilidades.W_Ok("Pegue la etiqueta" & vbCrLf & "Esperando " & (pausa / 1000).ToString & " s")
                        End If
                        _FlejadoModBusTCP.Flejar(Visor1.Logistica.NumeroFlejes + 1)
                    End If

                    ' The classifier is sent the computed NumVia together with the despiece
                    ' counter data.
                    DCM_EnviarAlClasificador(NumVia, NuevoId, Despiece, ContadorDespiece, en.Cont_ET)


                    If en.SgaOk Then
                        SW.Util.DarMensaje("OK->SGA")
                    End If
                    Select Case _Operacion
                        Case TiposOperacion.PT
                            ' For PT with a positive IdContainer the location must register; on
                            ' failure the new row is deleted from TablaPiezas and "" is returned,
                            ' so totals are not incremented.
                            Dim idContainer As Integer = en.IdContainer
                            If idContainer > 0 Then
                                If Not RegistraUbicacionKJ((idContainer), CodAlmacen) Then
                                    MsgBox("TIRE LA ETIQUETA. EL REGISTRO NO SE HA REALIZADO Y SERA BORRADA.")
                                    Sesion.Db.EjecutarSql("DELETE FROM " & TablaPiezas & " WHERE ID=" & Sesion.Db.SQL.PonComillas(NuevoId))
                                    Return ""
                                End If
                            End If
                            ' Box filling by despiece needs every condition. Element articles of
                            ' the process box are read in code order with capacity UDS_SALIDA_T, 0
                            ' meaning 1, and this station's pieces with the same despiece, box and
                            ' counter are counted. The first article under capacity ends the loop;
                            ' if all are full, despiece totals are printed.
                            If ChAgruparPorDespiece.Checked And Despiece <> "" And Cont_ET > 0 And CodArticuloCajaProceso <> "" And ContadorDespiece Then
                                Dim sql As String = "SELECT COD_ELEMENTO,UDS_SALIDA_T FROM TB_DESPIECE_ELEM"
                                sql &= " WHERE COD_DESPIECE=" & Sesion.Db.SQL.PonComillas(Despiece)
                                sql &= " AND COD_ARTICULO=" & Sesion.Db.SQL.PonComillas(CodArticuloCajaProceso)
                                If ChAgruparPorArticulo.Checked Then
                                    sql &= " AND COD_ELEMENTO=" & Sesion.Db.SQL.PonComillas(codArticulo)
                                End If
                                sql &= " ORDER BY COD_ELEMENTO"
                                Dim tb As DataTable = Sesion.Db.DataTable(sql)
                                If tb Is Nothing OrElse tb.Rows.Count = 0 Then
                                Else
                                    Dim localizadoEntreArticulos As Boolean = False
                                    Dim ok_maxEnCaja As Boolean = False
                                    For Each Fila As DataRow In tb.Rows
                                        localizadoEntreArticulos = True
                                        Dim articulo As String = Fila(0).ToString
                                        Dim maxCajas As Integer = Sesion.Db.A_Integer(Fila(1))
                                        If maxCajas = 0 Then maxCajas = 1
                                        If maxCajas > 0 Then
                                            sql = "SELECT COUNT(ID) FROM " & TablaPiezas
                                            sql &= " WHERE Despiece=" & Sesion.Db.SQL.PonComillas(Despiece)
                                            sql &= " AND CodCaja=" & Sesion.Db.SQL.PonComillas(CodArticuloCajaProceso)
                                            sql &= " AND Cont_ET=" & Cont_ET.ToString
                                            sql &= " AND COD_ARTICULO=" & Sesion.Db.SQL.PonComillas(articulo)
                                            ' Ids beginning with ST.Core.Puesto limit the count to
                                            ' pieces from this station.
                                            sql &= " AND Id LIKE " & Sesion.Db.SQL.PonComillas(ST.Core.Puesto & "%")
                                            Dim ca As Object() = Sesion.Db.DimeValorCampos(sql)
                                            ' No row from the count query is treated as the first
                                            ' box; otherwise, with capacities 2 and 3 and counts 2
                                            ' and 1, the label reads "-A(2 de 2)-B(1 de 3)".
                                            If ca Is Nothing Then
                                                LAgrupacion.Text &= " (1 de " & maxCajas & ")"
                                                ok_maxEnCaja = True
                                                Exit For
                                            Else
                                                If Sesion.Db.A_Integer(ca(0)) < maxCajas Then
                                                    LAgrupacion.Text &= "-" & articulo & "(" & Sesion.Db.A_Integer(ca(0)) & " de " & maxCajas & ")"
                                                    ok_maxEnCaja = True
                                                    Exit For
                                                Else
                                                    LAgrupacion.Text &= "-" & articulo & "(" & maxCajas & " de " & maxCajas & ")"
                                                End If
                                            End If
                                        Else
                                            ok_maxEnCaja = True
                                        End If
                                    Next
                                    If Not ok_maxEnCaja Then
                                        Me.SacaTotalesDespiece(Cont_ET, Despiece, CodArticuloCajaProceso)
                                    End If
                                End If

                            End If
                        Case TiposOperacion.Recepcion

                            ' The purchase delivery line is incremented with net weight and
                            ' packages; the article name comes from the selected row only when its
                            ' code matches the article saved.
                            If _CodPedidoCompra <> "" Then
                                Dim NumCajas As Double = 1
                                Dim NumBultos As Decimal = Visor1.Logistica.NumBultos
                                Dim nombreArticulo As String = LNombreArticulo.Text
                                If LVArticulos.SelectedItems.Count > 0 Then
                                    If codArticulo = LVArticulos.SelectedItems(0).Text Then
                                        Dim numLinea As Integer = LVArticulos.SelectedItems(0).SubItems(8).Text.A_Integer
                                        nombreArticulo = LVArticulos.SelectedItems(0).SubItems(1).Text
                                    End If
                                End If

                                If Not StrT.Doc.AlbC.IncrementarLinea(_CodPedidoCompra, LineaAlbaran, codArticulo, Visor1.Logistica.PesoNeto, nombreArticulo, NumBultos, NuevoId,
                                            , , ChAlbCClasificacion.Checked, CoClasificacion.Text) Then
                                    MsgBox("Hubo errores completando el albarán")
                                End If

                            End If
                        Case TiposOperacion.Deposito
                            If z_CodDeposito <> "" Then
                                ' The element is entered into the deposit with the lot as a
                                ' number; a non-empty code means it was recorded.
                                Dim codigo As String = StrT.Doc.Depo.GrabarElemDeposito(z_CodDeposito, fecha, codArticulo, LNombreArticulo.Text, Visor1.Logistica.Tara, Visor1.Logistica.PesoBrutoConTapas, Visor1.Logistica.NumBultos, CodAlmacen,
                                , , ,
                                True, , ,
                                Lote.A_Integer, Lote2, , _Familia, ,
                                , ,
                                NuevoId)
                                If Not codigo = "" Then
                                    ' Marked as in the deposit, as the element's own entry does, so the stock lists leave it out.
                                    Sesion.Db.EjecutarSqlParametros("UPDATE " & TablaPiezas & " SET Destino='Deposito' WHERE ID={0}", {NuevoId})
                                    SW.Util.DarMensaje("Ok " & codigo)
                                End If

                            End If
                    End Select
                    ' Totals are reached only after a successful write that was not rolled back
                    ' above.
                    IncrementaTotales(codArticulo, Visor1.Logistica.NumBultos, Visor1.Logistica.PesoNeto)

                    LInfo.Text = "Grabado " & NuevoId
                    If OmitirEtiqueta Then

                        LInfo.Text &= " (sin etiqueta)"
                    End If
                    ' Focus returns to the origin field so the next id can be scanned over the old
                    ' text.
                    If ChRecuperarCursorIdOrigen.Enabled AndAlso ChRecuperarCursorIdOrigen.Checked Then
                        CoDetalleOrigen.Focus()
                        CoDetalleOrigen.SelectAll()
                    End If
                    ' ColocaDatosIdOrigen runs only when a destination id survived the existence
                    ' check.
                    If Not IdDestino = "" Then
                        ColocaDatosIdOrigen()
                    End If
                    Return NuevoId
                Else
                    Me.Visor1.Logistica.PesoBrutoVisor = 0
                    Return ""
                End If
            Catch ex As Exception
                SW.Util.MostrarError(ex)
                Return ""
            Finally
                ' Runs on every exit, early returns included, so a forced box type never carries
                ' to the next weighing; for PT ParteCajas the possible box types are cleared
                ' unless ChMantenerTipoCaja is checked.
                If Me.tipoCajaForzado <> "" Then Me.tipoCajaForzado = ""
                If _Operacion = TiposOperacion.PT And Visor1.Logistica.TipoRegistro = CalriRia.__Core.__Empresa.__Produccion.__TiposRegistros.tiposRegistro.ParteCajas Then
                    If ChMantenerTipoCaja.Checked Then

                    Else
                        TiposPosiblesCaja = ""
                    End If
                End If
            End Try
        End Function
    End Class
End Namespace
