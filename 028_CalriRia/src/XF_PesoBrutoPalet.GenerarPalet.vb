' Builds a new pallet in this weighing form, either from one typed lot or barcode or from a run of
' scanned EAN-128 codes, and fills the form's traceability, box, tare and pallet-type fields.
' Rellenar picks the path when no SSCC is set yet: the single-lot path resolves the lot, then asks
' for article, box count, box type and pallet type. The multi-lot path loops over scans, takes a
' new SSCC on the first valid one, and creates one production element per scan under that SSCC.
' Both paths use LeerParte, which reads the production part named "PP-" plus the lot and adds its
' data to parallel field-name and value arrays through CamposParte and IncrementarCamposTexto. The
' methods share form state: _codArticulo, _lote, _SSCC, the production and packaging dates, the
' origin fields and the type buttons.
Imports StrExtensiones

Partial Public Class XF_PesoBrutoPalet
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Atributos"

#End Region

    ''' <summary>
    ''' Returns True only when a lot is resolved, the article exists and a box count is entered.
    ''' Every earlier exit returns False, and any exception is shown and also returns False.
    ''' </summary>
    Private Function GenerarPaletMonolote() As Boolean
        Try

            LTipoRegistro.Text = "PL"
            Dim ssccCorrecto As String = ""

            Dim esECM As Boolean = _core.Sistema.Empresa.EsECM
            Dim dummy As String

            ' Stays 0 unless the lot is numeric. It is handed ByRef to LeerParte, which may
            ' replace it with the part's own lot number.
            Dim iLote As Long
            Dim strLote As String = _loteDefecto

            ' The loop body runs at most once, because both branches end in Exit While. The loop
            ' only gives the error branches a way to jump straight to the empty-lot check below.
            While True
                ' Static, so it is set on the first call only and kept between calls.
                Static titulo As String = "Lote // Datamatrix // Ean128"

                ' strLote starts from _loteDefecto and is read afterwards as the value entered.
                If SW.Util.StrInputBox(titulo, strLote) Then
                    dummy = ""
                    ' Input of up to 12 characters is taken as the lot itself; longer input is
                    ' decoded as a barcode. For example, "A1234" is used directly, while a
                    ' 30-character EAN-128 goes to DimeDatos. Empty input leaves ssccCorrecto
                    ' empty, so it is decoded too.
                    If strLote.Length <= 12 Then ssccCorrecto = strLote
                    If ssccCorrecto = "" Then
                        ' The lot and article come from the positions where ssccCorrecto and
                        ' _codArticulo are passed. A failed decode leaves ssccCorrecto empty, so
                        ' the check after the loop rejects it.
                        If _core.Empresa.Produccion.Ean128.DimeDatos(strLote, Nothing, Nothing, _codArticulo, ssccCorrecto, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing) = False Then Exit While
                    End If
                    If ssccCorrecto = "" Then
                        _core.Utilidades.W_Ko("El lote no está en el código " & strLote)
                        Exit While
                    End If

                    If ssccCorrecto <> "" Then
                        ssccCorrecto = ssccCorrecto.ToUpper()

                        ' Upper-cases first, then drops one trailing "+", so "l123+" becomes
                        ' "L123".
                        If ssccCorrecto.Substring(ssccCorrecto.Length - 1) = "+" Then ssccCorrecto = ssccCorrecto.Substring(0, ssccCorrecto.Length - 1)
                        LSSCC.Text = "Lote"
                        TSSCC.Text = ssccCorrecto

                        ' ECM companies take traceability and dates from SGI. All other companies
                        ' read it from the production part through LeerParte.
                        If esECM Then
                            If _core.SGI.DimeDatosLote(ssccCorrecto, _codArticulo, _fechaProd, _paisOri, _paisCri, _paisMat, _nrsMat, _paisDes, _nrsDes, _fechaMat, _fechaEnvasado) Then
                                ' A production date in the future is clamped to the current time.
                                If _fechaProd > Now Then _fechaProd = Now
                                Dim strFechaprod As String = Format(_fechaProd, "dd/MM/yyyy")

                                If SW.Util.StrInputBox("Fecha de producción", strFechaprod) Then
                                    ' If the date text is unchanged, the original value is kept,
                                    ' including any time part. Only edited text is validated and
                                    ' parsed.
                                    If strFechaprod = Format(_fechaProd, "dd/MM/yyyy") Then
                                    Else
                                        ' An invalid edited date aborts the whole generation, not
                                        ' just the date prompt.
                                        If _core.Empresa.Docs.ComprobarFecha(strFechaprod) = False Then Return False
                                        _fechaProd = CDate(strFechaprod)
                                        ' The packaging date follows an edited production date.
                                        _fechaEnvasado = _fechaProd
                                    End If
                                Else
                                    SW.Util.DarMensaje("Proceso cancelado")
                                    Return False
                                End If

                                ' Called only after the dates are final, so the traceability
                                ' display shows them.
                                RellenaTrazabilidad()
                                _lote = ssccCorrecto
                                SW.Util.DarMensaje("Ok! Lote: " & ssccCorrecto)
                            Else
                                _core.Utilidades.W_Ko("Lote no encontrado: " & ssccCorrecto)
                                ' Clearing the lot makes the check after the loop reject the
                                ' pallet.
                                ssccCorrecto = ""
                            End If
                        Else
                            _lote = ssccCorrecto
                            If IsNumeric(ssccCorrecto) Then iLote = CLng(ssccCorrecto)
                            ' ssccCorrecto goes in both as the lot and as the ByRef lote2. It can
                            ' come back rewritten, for example as "00123" for lot "123" when the
                            ' part's Lote2 is like "1P". _lote keeps the value entered, but the
                            ' label below shows the rewritten one.
                            LeerParte(ssccCorrecto, _codArticulo, iLote, ssccCorrecto)
                        End If
                    Else
                        'EAN 128 incorrecto
                        _core.Utilidades.W_Ko("EAN128 incorrecto")
                    End If

                    Exit While
                Else
                    'CANCELADO
                    SW.Util.DarMensaje("Cancelado")
                End If

                Exit While
            End While


            ' Reached from every failure inside the loop as well as from a cancelled prompt.
            If ssccCorrecto = "" Then
                MsgBox("No se ha indicado el SSCC")

                Return False
            End If

            XtraTabC.TabPages(1).Visible = False

            ' The short-lot and SGI paths may leave the article empty, so the user then picks one
            ' from finished products, excluding annulled ones.
            If _codArticulo = "" Then
                Dim strWhereArticulos As String = "CH_PRODUCTO_TERMINADO=1 AND {OmitirAnulados}"
                _codArticulo = _core.Empresa.Articulos.WinPantallaSeleccionar("{Codigo},{Nombre}", , , strWhereArticulos)
            End If

            ' The article must exist whether it was decoded, set before or picked. An empty code
            ' from the picker is rejected here too.
            If _core.Empresa.Articulos.Existe(_codArticulo) = False Then
                MsgBox("Artículo no encontrado:" & _codArticulo)
                Return False
            End If

            LArticulo.Text = _codArticulo & " - " & _core.Empresa.Articulos.DimeNombre(_codArticulo).AjustaLongitud(20) & "    LOTE:" & ssccCorrecto & "   ORIGEN:" & _paisOri

            Dim strNumCajas As String = ""
            ' Cancelling the box count returns False, but _lote, the dates and the labels set
            ' above stay changed.
            If SW.Util.StrInputBox("Nº de CAJAS:", strNumCajas, True) Then
                TNumCajas.Text = strNumCajas
                TNumCajas.Enabled = True

                Dim strTipoCaja As String
                ' Box type is taken in this order: the TipoCajaNuevoPalet setting, then the
                ' article's TIPO_CAJA, then a selection screen.
                strTipoCaja = _core.ParametroConfiguracion("TipoCajaNuevoPalet")

                If strTipoCaja = "" Then strTipoCaja = _core.Empresa.Articulos.ValorCampo(_codArticulo, "TIPO_CAJA").ToString
                If strTipoCaja = "" Then
                    strTipoCaja = _core.Empresa.ProduccionTiposCaja.WinPantallaSeleccionar("{Codigo},{Nombre}", , , "{OmitirAnulados}")
                    strTipoCaja = SL.Datos.VCad(strTipoCaja)
                End If
                ' With no box type, the button and _tipoCajaInicial are cleared and the box tare
                ' field is enabled for manual entry.
                If strTipoCaja = "" Then
                    SW.Util.DarMensaje("No hay tipo de caja")
                    Me.BtipoCaja.Text = ""
                    _tipoCajaInicial = ""
                    Me.TTaraCaja.Enabled = True
                Else
                    BtipoCaja.Text = strTipoCaja
                    _tipoCajaInicial = strTipoCaja
                    Dim taraCaja As Double = Extensiones.A_Double_O(_core.Empresa.ProduccionTiposCaja.ValorCampo(strTipoCaja, "Tara"))
                    TTaraCaja.Text = Format(taraCaja, FormatoPeso())
                End If

                ' Runs after the box type, so the pallet type and its tare are filled the same
                ' way.
                Call RellenaTipoPaletDefecto()
                TUnidadesCaja.Text = _core.Empresa.Articulos.ValorCampo(_codArticulo, "UDS_CAJA").ToString
                TUnidadesCaja.Enabled = True
                Dim TaraBqta As Double
                TaraBqta = Extensiones.A_Double_O(_core.Empresa.Articulos.ValorCampo(_codArticulo, "TARA_BQTA"))
                ' The article's TARA_BQTA is shown multiplied by 1000, so 0.015 displays as "15".
                TTaraPieza.Text = Format(TaraBqta * 1000, "")
                TTaraPieza.Enabled = True

                ' Hides the net weight, real tare and difference fields so a new pallet starts
                ' without them.
                If Me.LLNeto.Visible = True Then
                    LLNeto.Visible = False
                    LPesoNeto.Visible = False
                    LTaraReal.Visible = False
                    TTaraReal.Visible = False
                    LDiferencia.Visible = False
                    TDiferencia.Visible = False
                End If

                Return True
            Else
                SW.Util.DarMensaje("Cancelado")
                Return False
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Reads part "PP-" plus the lot only when the UsarPartesProd setting is on. It fills the
    ''' form's origin and date properties, appends part fields to campos and valores, and may
    ''' overwrite iLote, lote2, sEstado, taraPieza and UnidadesCaja. It always returns True, even
    ''' when the part is missing.
    ''' </summary>
    Private Function LeerParte(lote As String, codArticulo As String, ByRef iLote As Long, ByRef lote2 As String, Optional ByRef sEstado As String = "", Optional ByRef taraPieza As Decimal = 0, Optional ByRef UnidadesCaja As Integer = 0, Optional ByRef campos As String() = Nothing, Optional ByRef valores As Object() = Nothing) As Boolean
        Dim loteCrudo As String = ""
        ' Stays empty when parts are off, so no ParteOrigen field is added at the end.
        Dim strLote1 As String = ""

        If _core.ParametroConfiguracion("UsarPartesProd").A_Boolean = True Then
            strLote1 = lote

            Dim parteProd As String = "PP-" & lote
            Dim drParte As DataRow
            drParte = _core.Empresa.Produccion.Partes.DataRow(parteProd)
            If drParte Is Nothing Then
                MsgBox("Parte no encontrado PP-" & lote)
                ' Leaves early without touching lote2, so callers set lote2 before calling.
                Return True
            End If
            CamposParte(drParte, campos, valores)

            Me.PaisOri = drParte("PAIS_ORIGEN").ToString
            Me.PaisCri = drParte("PAIS_CRIANZA").ToString
            Me.PaisMat = drParte("PAIS_MATANZA").ToString
            Me.NrsMat = drParte("NRS_MATADERO").ToString
            Me.PaisDes = drParte("PAIS_DESPIECE").ToString
            Me.NrsDes = drParte("NRS_SALA").ToString

            ' FechaMat is stored as text in short-date format.
            If IsDate(drParte("FECHA_SACRIFICIO")) Then Me.FechaMat = Format(CDate(drParte("FECHA_SACRIFICIO")), "d")
            ' FECHA_DESPIECE wins over FECHA. If neither is a date, FechaProd keeps its previous
            ' value.
            If IsDate(drParte("FECHA_DESPIECE")) Then
                Me.FechaProd = CDate(drParte("FECHA_DESPIECE"))
            ElseIf IsDate(drParte("FECHA")) Then
                Me.FechaProd = CDate(drParte("FECHA"))
            End If
            Me.FechaEnvasado = Me.FechaProd
            If IsNumeric(drParte("Lote")) Then iLote = CLng(drParte("Lote"))
            loteCrudo = drParte("Lote2").ToString

            Dim drParteProdPT As DataRow
            ' Finds the part's finished-product line for this article; both values are quoted for
            ' SQL.
            drParteProdPT = _core.Empresa.Produccion.Partes.Partes_PT.DataRow_C("PARTE=" & parteProd.SQL_EntreComillas() & " AND COD_CAJAS=" & codArticulo.SQL_EntreComillas())
            If Not drParteProdPT Is Nothing Then
                UnidadesCaja = _core.dbE.A_Integer(drParteProdPT("PIEZAS_CAJA"))
                taraPieza = _core.dbE.A_Decimal(drParteProdPT("TARA_BQTA"))
                sEstado = drParteProdPT("ESTADO").ToString
                ' Only the first character is kept, so "Congelado" becomes "C". The multi-lot path
                ' maps "C" to Congelado.
                If sEstado.Length > 1 Then sEstado = sEstado.Substring(0, 1)
                If IsDate(drParteProdPT("FECHA_DESPIECE")) Then
                    ' The line's cutting date overrides the one taken from the part header.
                    Me.FechaProd = drParteProdPT("FECHA_DESPIECE")
                    Me.FechaEnvasado = Me.FechaProd
                End If
                ' A non-empty LOTE2 on the line overrides the part's Lote2.
                If drParteProdPT("LOTE2").ToString <> "" Then loteCrudo = drParteProdPT("LOTE2").ToString
                IncrementarCamposTexto(campos, valores, "MARCA", drParteProdPT("MARCA").ToString)
            End If
        End If

        If loteCrudo = "" Then
            lote2 = lote
        Else
            ' A two-character raw lot ending in "P" or "p" turns the lot number into five digits.
            ' For example, lot "123" with "1P" gives "00123". strLote1 is always set here, because
            ' loteCrudo is only filled when parts are on.
            If loteCrudo.Length = 2 AndAlso loteCrudo.Substring(1).ToUpper = "P" Then
                lote2 = Format(strLote1.A_Integer, "00000")
            Else
                lote2 = loteCrudo
            End If
        End If

        If strLote1 <> "" Then _core.dbE.CV_Incrementar(campos, valores, "ParteOrigen", "PP-" & strLote1)

        Return True
    End Function

    ''' <summary>
    ''' Keeps asking for EAN-128 codes until the prompt is cancelled. An invalid code just shows a
    ''' message and asks again. Each valid code with a box count creates one element under the same
    ''' SSCC, and cont counts the elements created.
    ''' </summary>
    Private Function GeneraPaletMultilote() As Boolean
        Try
            LTipoRegistro.Text = "PL"
            Dim cont As Integer = 0
            Do ' Para que nos vuelen pedir nuevo EAN128
                ' The title is reassigned on every pass, so being Static has no lasting effect.
                Static titulo As String
                titulo = "Ean 128:  (01)Articulo(10)Lote(37)Cajas"
                Dim ean128 As String = ""
                If SW.Util.StrInputBox(titulo, ean128) Then


                    Dim iLote As Double = 0
                    Dim codArticulo As String = ""
                    Dim lote As String = ""
                    ' The value returned in the tenth position is used as the box count, matching
                    ' the (37)Cajas part shown in the title.
                    If _core.Empresa.Produccion.Ean128.DimeDatos(ean128, Nothing, Nothing, codArticulo, lote, Nothing, Nothing, Nothing, Nothing, iLote) = True Then
                        Dim l_Lote As Integer = CInt(iLote)
                        Dim strUnidades As String

                        ' With no box count in the code, the user is asked for one. Cancelling
                        ' goes back to the scan prompt without creating anything.
                        If l_Lote = 0 Then
                            strUnidades = ""

                            If SW.Util.StrInputBox("Nº de cajas", strUnidades, True) Then l_Lote = strUnidades Else Continue Do
                        End If

                        ' Only the first valid scan takes a new SSCC and shows the add and delete
                        ' buttons; later scans reuse it. The SSCC is taken even if creating the
                        ' element later fails.
                        If _SSCC = "" Then
                            _SSCC = _core.Empresa.ProduccionAgrupaciones.DimeNuevoSSCC()
                            Me.TSSCC.Text = Me.SSCC
                            Me.BNuevosRegistros.Visible = True
                            Me.BEliminarRegistro.Visible = True
                        End If

                        ' The arrays start with COD_PALET and grow through LeerParte and
                        ' CodArticuloPalet before being passed to Nuevo_PT.
                        Dim campos(0) As String
                        Dim valores(0) As Object
                        campos(0) = "COD_PALET"
                        valores(0) = _SSCC

                        Dim strEstado As String = ""
                        Dim iPlacas As Integer = 0
                        Dim lote2Salida As String
                        Dim taraPieza As Decimal = 0
                        Dim iLote2 As Long

                        If IsNumeric(lote) Then iLote2 = CLng(lote)
                        ' Preset to the lot so it stays unchanged when LeerParte finds no part.
                        lote2Salida = lote
                        LeerParte(lote, codArticulo, iLote2, lote2Salida, strEstado, taraPieza, iPlacas, campos, valores)

                        'obtengo el codigo del articulo de palet por si es diferente para añadirlo al CV_Incrementar
                        Dim codArticuloP As String = _core.Empresa.Articulos.ValorCampo_s(codArticulo, "CodArticuloPalet")
                        If codArticuloP <> "" Then _core.dbE.CV_Incrementar(campos, valores, "CodArticuloPalet", codArticuloP)

                        ' Empty type buttons are filled from the article first. Only if still
                        ' empty does the matching tare control ask the user.
                        If Me.BtipoCaja.Text = "" Then Me.BtipoCaja.Text = _core.Empresa.Articulos.ValorCampo_s(codArticulo, "Tipo_Caja")
                        If Me.BTipoPalet.Text = "" Then Me.BTipoPalet.Text = _core.Empresa.Articulos.ValorCampo_s(codArticulo, "Tipo_palet", False)
                        If Me.BtipoCaja.Text = "" Then _controlTarasCJ.PreguntarTipo() 'Es por si tiene mas de un registro
                        If Me.BTipoPalet.Text = "" Then _controlTarasPL.PreguntarTipo() 'Es por si tiene mas de un registro

                        ' The part line's state wins, and the article's ESTADO is the fallback.
                        ' Only "C" means frozen; anything else, including empty, is fresh.
                        If strEstado = "" Then strEstado = _core.Empresa.Articulos.ValorCampo_s(codArticulo, "ESTADO")

                        Dim iEstado As __Core.__Empresa.__ProduccionElementos.Estados
                        If strEstado = "C" Then
                            iEstado = __Core.__Empresa.__ProduccionElementos.Estados.Congelado
                        Else
                            iEstado = __Core.__Empresa.__ProduccionElementos.Estados.Fresco
                        End If

                        Dim strTipoPalet As String = Me.BTipoPalet.Text
                        Dim strTipoCAJA As String = Me.BtipoCaja.Text
                        Dim lTaraIncluida As Boolean = True
                        ' Units per box and piece tare fall back to the article when the part line
                        ' gave 0.
                        If iPlacas = 0 Then iPlacas = _core.Empresa.Articulos.ValorCampo_s(codArticulo, "UDS_CAJA").A_Integer
                        If taraPieza = 0 Then taraPieza = _core.Empresa.Articulos.ValorCampo_s(codArticulo, "TARA_BQTA").A_Decimal
                        ' The units-per-box box is only filled on the first scan, and only when
                        ' empty.
                        If TUnidadesCaja.Text = "" And cont = 0 Then TUnidadesCaja.Text = Format(iPlacas, "")
                        ' Total units are boxes times units per box, so 40 boxes of 12 make 480.
                        Dim Unidades As Integer = l_Lote * iPlacas
                        Dim Reg As New __Logistica(_core, __Core.__Empresa.__Produccion.__TiposRegistros.tiposRegistro.PL, codArticulo, , , l_Lote, lTaraIncluida, Unidades)
                        Reg.TipoPalet = Me.BTipoPalet.Text
                        Reg.TipoCaja = Me.BtipoCaja.Text
                        Reg.TaraUnidad = taraPieza
                        Reg.UnidadesCaja = iPlacas

                        If Reg Is Nothing Then Return False

                        ' An empty id means nothing was created. cont is then not increased, and
                        ' the loop asks for the next code.
                        Dim idNuevo As String = _core.Empresa.ProduccionElementos.Nuevo_PT(Reg, FechaProd, Me.FechaEnvasado, iLote2, lote2Salida, iEstado, , , campos, valores)
                        If idNuevo <> "" Then
                            ' Any type button still empty is filled from what the new element
                            ' stored.
                            If Me.BtipoCaja.Text = "" Then Me.BtipoCaja.Text = _core.Empresa.ProduccionElementos.ValorCampo_s(idNuevo, "TipoCaja")
                            If Me.BTipoPalet.Text = "" Then Me.BTipoPalet.Text = _core.Empresa.ProduccionElementos.ValorCampo_s(idNuevo, "TipoPalet")
                            cont = cont + 1
                        End If
                    Else
                        'EAN 128 incorrecto
                        SW.Util.DarMensaje($"EAN 128 incorrecto: {ean128}")
                    End If
                Else
                    'CANCELADO
                    Exit Do
                End If
            Loop

            ' An empty SSCC here means no valid scan got as far as taking one. The form then
            ' closes with Cancel.
            If _SSCC = "" Then
                _core.Utilidades.W_Ko("Nuevo palet cancelado")
                DialogResult = DialogResult.Cancel
                Close()
                Return False
            Else
                RellenarListaRegistros(False)
            End If

            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Appends the part's series, batch, slaughter date, plant numbers, countries and client to the
    ''' arrays. The series is stored under both SERIE_PR and SeriePrOrigen. Returns True either way,
    ''' and does nothing for a null row.
    ''' </summary>
    Private Function CamposParte(drParte As DataRow, ByRef campos As String(), ByRef valores As Object()) As Boolean
        If drParte Is Nothing Then
            Return True
        Else
            Dim Serie As String
            Serie = drParte("Serie").ToString
            IncrementarCamposTexto(campos, valores, "SERIE_PR", Serie)
            IncrementarCamposTexto(campos, valores, "SeriePrOrigen", Serie)
            IncrementarCamposTexto(campos, valores, "PartidaT", drParte("Partida").ToString)

            ' The slaughter date is added only when it parses as a date.
            If IsDate(drParte("FECHA_SACRIFICIO")) Then
                _core.dbE.CV_Incrementar(campos, valores, "FECHA_MATANZA", CDate(drParte("FECHA_SACRIFICIO")))
            End If

            IncrementarCamposTexto(campos, valores, "NRS_MATADERO", drParte("NRS_MATADERO").ToString)
            IncrementarCamposTexto(campos, valores, "NRS_DESPIECE", drParte("NRS_SALA").ToString)
            IncrementarCamposTexto(campos, valores, "PAIS_ORIGEN", drParte("PAIS_ORIGEN").ToString)
            IncrementarCamposTexto(campos, valores, "PAIS_DESPIECE", drParte("PAIS_DESPIECE").ToString)
            IncrementarCamposTexto(campos, valores, "PAIS_CRIANZA", drParte("PAIS_CRIANZA").ToString)
            IncrementarCamposTexto(campos, valores, "PAIS_SACRIFICIO", drParte("PAIS_MATANZA").ToString)
            IncrementarCamposTexto(campos, valores, "COD_CLIENTE", drParte("COD_CLIENTE").ToString)

            Return True
        End If
    End Function

    Private Function IncrementarCamposTexto(ByRef campos As String(), ByRef valores As Object(), campo As String, valor As String) As Boolean
        ' Empty values are skipped so they add no field to the arrays.
        If valor = "" Then Return True
        Return _core.dbE.CV_Incrementar(campos, valores, campo, valor)
    End Function

    ''' <summary>
    ''' Does nothing if a pallet type is already set. Otherwise it tries the TipoPaletNuevoPalet
    ''' setting, then the article's TIPO_PALET (only when an article is known), then a selection
    ''' screen, and fills the pallet tare from the chosen type.
    ''' </summary>
    Private Function RellenaTipoPaletDefecto() As Boolean
        Try
            If Me.BTipoPalet.Text = "" Then
                Dim strTpaleta As String

                strTpaleta = _core.ParametroConfiguracion("TipoPaletNuevoPalet")
                If strTpaleta = "" And _codArticulo <> "" Then strTpaleta = _core.Empresa.Articulos.ValorCampo(_codArticulo, "TIPO_PALET").ToString
                If strTpaleta = "" Then
                    Static strWhere As String = "{OmitirAnulados}"
                    strTpaleta = _core.Empresa.ProduccionTiposPalet.WinPantallaSeleccionar("{Codigo},{Nombre}", , , strWhere)
                    strTpaleta = SL.Datos.VCad(strTpaleta)
                End If
                ' With no type found, the tare field is enabled so it can be entered by hand.
                If strTpaleta = "" Then
                    SW.Util.DarMensaje("No hay tipo de palet")
                    Me.BTipoPalet.Text = ""
                    Me.TTaraPalet.Enabled = True
                Else
                    Me.BTipoPalet.Text = strTpaleta
                    Dim taraPalet As Double = Extensiones.A_Double_O(_core.Empresa.ProduccionTiposPalet.ValorCampo(strTpaleta, "Tara"))
                    Me.TTaraPalet.Text = Format(taraPalet, FormatoPeso())
                End If
            End If

            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function


#Region "Con material"

    ''' <summary>
    ''' Without an SSCC, builds a new pallet of the kind set in _tipoPalet. With an SSCC already
    ''' set, it only reloads the record list.
    ''' </summary>
    Private Function Rellenar() As Boolean
        Try
            If _SSCC = "" Then
                If _tipoPalet = TiposPalet.NuevoMultiloteEan128 Then
                    Return GeneraPaletMultilote()
                ElseIf _tipoPalet = TiposPalet.NuevoMonolote Then
                    Return GenerarPaletMonolote()
                Else
                    MsgBox("Tipo de palet incorrecto: " & _tipoPalet.ToString)
                    Return False
                End If
            End If

            Return RellenarListaRegistros(True)
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function
#End Region

End Class
