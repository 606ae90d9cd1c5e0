' Loads every production record that shares one pallet SSCC, sums its boxes, pieces, tares and
' net, and lets the operator weigh the gross and compare the real tare with the theoretical one
' before saving. RellenarListaRegistros fills the grid and the fields, and it classifies the
' pallet into _tipoPalet. CalcularPesos, AjustarPesoBruto and AjustarTaraPalet derive weights only
' from the form's text fields, which serve as the shared state. The edit handlers rerun
' CalcularPesos on each change once _formCargado is set. Aceptar makes sure there is a gross
' weight, then dispatches on _tipoPalet. It either creates a new single-lot pallet or rewrites the
' weights of the existing records, and it closes the form with OK on success.
Imports StrExtensiones.Extensiones
Imports StrExtensiones
Partial Public Class XF_PesoBrutoPalet
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Returns False and closes the form with Cancel when the SSCC has no records. With
    ''' calcularTipoPalet True, the first row sets _tipoPalet and its label. With False, as used
    ''' after removing a record, the current classification is kept.
    ''' </summary>
    Private Function RellenarListaRegistros(calcularTipoPalet As Boolean) As Boolean
        Try
            Dim fila As Integer = 0

            LSSCC.Text = "SSCC"
            TSSCC.Text = _SSCC


            ' Neto is computed in the query as gross minus tare, so each row already carries its
            ' net. The same SQL feeds the grid and the DataTable loop below.
            Dim sql As String = "SELECT P.Id,P.COD_ARTICULO CodArticulo,A.Nombre"
            sql += ",P.PESO_BRUTO Bruto,P.Tara, P.PESO_BRUTO-P.Tara Neto,P.NUM_BULTOS Uds"
            sql += ",P.FECHA_PROD FechaProd,P.Lote2Origen Lote"
            sql += ",P.IdCaja,P.IdTorre,P.NetoTorre"
            sql += ",A.Tara_Bqta,A.UDS_CAJA,P.TipoRegistro"
            sql += ",P.TipoPalet,P.NumPalets,P.TaraPalets"
            sql += ",P.TipoCaja,P.NumCajas,P.TaraCajas"
            sql += ",P.NumUnidades,P.TaraUnidades"
            sql += ",P.FechaEnvasado"
            sql += " FROM " + _core.Empresa.ProduccionElementos.Tabla + " P WITH(NOLOCK)"
            sql += " JOIN ARTICULOS A WITH(NOLOCK) ON A.COD_ARTICULO=P.COD_ARTICULO"
            sql += " WHERE P.COD_PALET=" + SQL_EntreComillas(_SSCC)
            sql += " ORDER BY P.ID"

            ' The grid manager is created once and reused, so refilling after a record is removed
            ' re-queries into the same grid.
            If _strGridDetalle Is Nothing Then
                _strGridDetalle = New DorraLor.XtraGridManager(GridDetalle, _core.dbE, "SSCC_Detalle", "Evdebex1")
            End If

            _strGridDetalle.RellenaLista(sql)


            ' Totals are summed over all rows. tipoCaja, codArticulo and nombreArticulo hold the
            ' value common to all rows and fall back to "" as soon as two rows disagree.
            Dim tipoCaja As String = ""
            Dim codArticulo As String = ""
            Dim nombreArticulo As String = ""
            Dim sumaTarasCajas As Double = 0
            Dim numCajas As Integer = 0
            Dim sumaTarasPiezas As Double = 0
            Dim tarasCajas As Double = 0
            Dim tarasPiezas As Double = 0
            Dim sumaNetos As Double = 0
            Dim numPiezas As Integer = 0
            Dim numRegistros As Integer = 0

            Dim dt As DataTable = _core.dbE.DataTable(sql)
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                _core.Utilidades.W_Ko("No hay registros en el SSCC:" & _SSCC)
                DialogResult = Windows.Forms.DialogResult.Cancel
                Close()
                Return False
            End If

            ' The total row count is what tells a pallet with a single PL record apart from a PL
            ' pallet with several records.
            Dim registros As Integer = dt.Rows.Count

            For Each r As DataRow In dt.Rows
                numRegistros += 1
                Dim numID As String = r("id").ToString

                Dim regTipoCaja As String = r("TipoCaja").ToString
                Dim tipoPalet As String = r("TipoPalet").ToString

                Dim taraTotal As Decimal = _core.dbE.A_Decimal(r("Tara"))
                Dim neto As Double = _core.dbE.A_Double(r("Neto"))
                Dim taraCaja As Double
                Dim regCodArticulo As String = r("CodArticulo").ToString
                Dim regArticulo As String = r("Nombre").ToString
                Dim regUdsPieza As Integer = _core.dbE.A_Integer(r("Uds"))
                Dim regTaraPieza As Double = _core.dbE.A_Double(r("Tara_Bqta"))
                Dim regUdsCaja As Integer = _core.dbE.A_Integer(r("UDS_CAJA"))
                Dim regTipoRegistro As String = r("TipoRegistro").ToString
                Dim regNumPalets As Integer = _core.dbE.A_Integer(r("NumPalets"))
                Dim regTaraPalets As Decimal = _core.dbE.A_Decimal(r("TaraPalets"))
                Dim regNumCajas As Integer = _core.dbE.A_Integer(r("NumCajas"))
                Dim regTaraCajas As Decimal = _core.dbE.A_Decimal(r("TaraCajas"))
                Dim regNumUnidades As Integer = _core.dbE.A_Integer(r("NumUnidades"))
                Dim regTaraUnidades As Decimal = _core.dbE.A_Decimal(r("TaraUnidades"))

                ' A CJ record stands for one box, whose box tare is the whole tare of the record.
                If regTipoRegistro = "CJ" Then
                    regNumCajas = 1
                    taraCaja = taraTotal
                    regTaraCajas = taraTotal

                    ' For example, Uds 1 with UDS_CAJA 12 becomes 12 units, and that value is
                    ' written back to Num_Bultos of the record before the totals use it.
                    If regUdsPieza = 1 And regUdsCaja > 1 Then  'CAJA POR UDS, ANTES EN EL MANTENIMIENTO SE HABÍAN LOCAIZADO 1 UD
                        regUdsPieza = regUdsCaja
                        _core.Empresa.ProduccionElementos.Actualizar(numID, {"Num_Bultos"}, {regUdsPieza})
                    End If

                    ' Only the first row decides the classification. A CJ first row marks the
                    ' pallet as Multilote.
                    If calcularTipoPalet And numRegistros = 1 Then
                        _tipoPalet = TiposPalet.Multilote
                        LTipoPalet.Text = "Palet MULTILOTE (agrupación cajas)"
                    End If

                ElseIf regTipoRegistro = "PL" And registros = 1 Then
                    ' In a single PL record Uds counts boxes, so pieces are boxes times units per
                    ' box. For example, Uds 40 with UDS_CAJA 6 gives 40 boxes and 240 pieces.
                    regNumCajas = regUdsPieza
                    regUdsPieza = regUdsPieza * regUdsCaja
                    ' When no box tare is stored but a total tare exists, the box tare is derived.
                    ' If the record has a box type, it is that type's tare times the boxes.
                    ' Otherwise the whole tare is used, less the pallet tare when a pallet type is
                    ' known.
                    If regTaraCajas = 0 AndAlso taraTotal <> 0 Then
                        If taraCaja <> 0 Then
                            regTaraCajas = regNumCajas * taraCaja
                        Else
                            If regTipoCaja <> "" Then
                                taraCaja = _core.Empresa.ProduccionTiposCaja.TaraCaja(regTipoCaja)
                                regTaraCajas = regNumCajas * taraCaja
                            Else
                                regTaraCajas = taraTotal
                                If tipoPalet <> "" Then
                                    Dim tara As Decimal = _core.Empresa.ProduccionTiposPalet.TaraPalet(tipoPalet)
                                    ' The pallet tare is taken out only when the total tare
                                    ' exceeds 20 and exceeds one pallet's tare, counting at least
                                    ' one pallet. For example, total 45 with a pallet tare of 25
                                    ' and NumPalets 0 gives 1 pallet, TaraPalets 25 and box tare
                                    ' 20.
                                    If regTaraCajas > 20 AndAlso
                                    regTaraCajas > tara Then
                                        If regNumPalets = 0 Then regNumPalets = 1
                                        regTaraPalets = regNumPalets * tara
                                        regTaraCajas -= regTaraPalets
                                    End If
                                End If
                            End If
                        End If
                    End If
                    ' The per-box tare is the box tare total divided by the boxes, for example 20
                    ' / 40 = 0.5. With zero boxes the total is used as it is.
                    If regNumCajas <> 0 AndAlso
                       taraCaja = 0 Then
                        taraCaja = regTaraCajas / regNumCajas
                    ElseIf taraCaja = 0 Then
                        taraCaja = regTaraCajas
                    End If

                    ' The flag makes the summary below take this row's values as the pallet's. It
                    ' also makes the save write the record's fields directly, and it skips the
                    ' scale reading at the end of the load.
                    _esUnRegistroPL = True
                    If calcularTipoPalet Then
                        _tipoPalet = TiposPalet.MonoloteUnRegistro
                        LTipoPalet.Text = "Palet MONOLOTE (1 solo registro tipo PL)"
                    End If

                    ' The record's box type fills BtipoCaja only while that is empty. A different
                    ' type already shown only raises a warning and is kept.
                    If regTipoCaja <> "" Then
                        If BtipoCaja.Text <> "" Then
                            If BtipoCaja.Text <> regTipoCaja Then
                                MsgBox("El registro tiene un tipo de caja (" & regTipoCaja & ") distinto del definido en el palet (" & BtipoCaja.Text & ")")
                            End If
                        Else
                            BtipoCaja.Text = regTipoCaja
                            If _tipoCajaInicial = "" Then _tipoCajaInicial = regTipoCaja
                        End If
                    End If

                    ' The gross shown is the stored one, tare plus net, for example 48 + 600 =
                    ' 648.
                    TPesoBruto.Text = Format(taraTotal + neto, FormatoPeso)

                ElseIf regTipoRegistro = "PL" Then
                    ' On a PL pallet with several records, each record's whole tare counts as box
                    ' tare, and the per-box tare is that tare divided by the record's boxes.
                    regNumCajas = regUdsPieza
                    regUdsPieza = regUdsPieza * regUdsCaja
                    regTaraCajas = taraTotal
                    If regNumCajas <> 0 Then
                        taraCaja = regTaraCajas / regNumCajas
                    Else
                        taraCaja = regTaraCajas
                    End If
                    If calcularTipoPalet And numRegistros = 1 Then
                        _tipoPalet = TiposPalet.Multilote
                        LTipoPalet.Text = "Palet MULTILOTE (agrupación tipo PL)"
                    End If
                Else
                    ' Any other record type is reported by its code and counts as at least one
                    ' box.
                    SW.Util.DarMensaje("Tipo registro:" & regTipoRegistro)
                    If regNumCajas = 0 Then regNumCajas = 1
                    If calcularTipoPalet And numRegistros = 1 Then
                        _tipoPalet = TiposPalet.Multilote
                        LTipoPalet.Text = "Palet MULTILOTE (agrupación ?)"
                    End If
                End If

                ' The piece tare total is the article's piece tare times NumUnidades. numPiezas
                ' sums NumUnidades, not the pieces derived from Uds above.
                numCajas += regNumCajas
                sumaTarasPiezas += regTaraPieza * regNumUnidades
                sumaTarasCajas += regTaraCajas
                sumaNetos += neto
                numPiezas += regNumUnidades

                ' The first row, or the single PL row, seeds the common values. Later rows clear
                ' the box type and article when they differ. They put "Varias" into a tare field
                ' when the per-box or per-piece tare differs by 0.0001 or more, and once set, that
                ' field is not tested again.
                If numRegistros = 1 OrElse _esUnRegistroPL Then
                    tipoCaja = regTipoCaja
                    codArticulo = regCodArticulo
                    nombreArticulo = regArticulo
                    tarasCajas = taraCaja
                    tarasPiezas = regTaraPieza
                Else
                    If tipoCaja <> regTipoCaja Then tipoCaja = ""
                    If TTaraCaja.Text = "" Then
                        If Math.Abs(taraCaja - tarasCajas) >= 0.0001 Then
                            TTaraCaja.Text = "Varias"
                        End If
                    End If
                    If TTaraPieza.Text = "" Then
                        If Math.Abs(regTaraPieza - tarasPiezas) >= 0.0001 Then
                            TTaraPieza.Text = "Varias"
                        End If
                    End If

                    If codArticulo <> regCodArticulo Then
                        codArticulo = ""
                        nombreArticulo = ""
                    End If
                End If
            Next

            ' Fields still empty get the common tare. The piece tare is shown times 1000, for
            ' example 0.015 shows as 15, and CalcularPesos and DimeLogistica divide it back by
            ' 1000.
            If TTaraCaja.Text = "" Then
                TTaraCaja.Text = Format(tarasCajas, "")
            End If
            If TTaraPieza.Text = "" Then
                TTaraPieza.Text = Format(tarasPiezas * 1000, "")
            End If
            TNumCajas.Text = numCajas.ToString
            If tipoCaja <> "" Then BtipoCaja.Text = tipoCaja
            ' The box type at load is remembered, so GrabarPesoBrutoPaletExistente can detect a
            ' change and rewrite the tares of every record.
            _tipoCajaInicial = BtipoCaja.Text

            LArticulo.Text = codArticulo & " - " & nombreArticulo
            ' _codArticulo is "" when the records hold different articles;
            ' GrabarNuevoPaletMonolote hands it to DimeLogistica, which then passes every tare
            ' explicitly instead of using the article.
            _codArticulo = codArticulo
            RellenaTipoPaletDefecto()
            TNumPiezas.Text = numPiezas.ToString
            ' For a new pallet, the box and piece tare totals in the form are not overwritten with
            ' the sums of the records.
            Select Case _accion
                Case Acciones.NuevoPalet

                Case Else
                    TTaraCajas.Text = Format(sumaTarasCajas, FormatoPeso)
                    TTaraPiezas.Text = Format(sumaTarasPiezas, FormatoPeso)
            End Select
            ' LPesoNeto holds the sum of the record nets. CalcularPesos subtracts it from the
            ' gross to get the real tare.
            LPesoNeto.Text = Format(sumaNetos, FormatoPeso)

            ' For CJ, a common box type locks the box type button. Otherwise the box type is asked
            ' for if none is set, and the gross is rebuilt as net plus theoretical tare.
            If LTipoRegistro.Text = "CJ" Then
                'tipo Cajas
                If tipoCaja <> "" Then
                    BtipoCaja.Enabled = False
                Else
                    If BtipoCaja.Text = "" Then _controlTarasCJ.PreguntarTipo()
                    AjustarPesoBruto()
                End If
            End If

            ' The single PL record already supplied the gross. Otherwise the current scale reading
            ' is requested.
            If _esUnRegistroPL Then

            Else
                LeerPeso()
            End If

            Return True

        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function
    Private Sub BCancelar_Click(sender As System.Object, e As System.EventArgs) Handles BCancelar.Click
        Cancelar()
    End Sub
    ''' <summary>
    ''' Closes the form with Cancel. It is shared by the cancel button and F11.
    ''' </summary>
    Private Function Cancelar() As Boolean
        Try
            DialogResult = Windows.Forms.DialogResult.Cancel
            Close()
            Return True

        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns True only when the scale call returns a non-zero value. Any exception becomes False
    ''' without a message, so Aceptar then falls back to asking for the weight.
    ''' </summary>
    Private Function LeerPeso() As Boolean
        Try
            If _core.Utilidades.Basculas.BasculaActual.LeerPeso(TPesoBruto, LPesoRecibido, , LInfoCom) <> 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Creates the records of a new single-lot pallet from the form values, under a freshly
    ''' obtained SSCC that is also written as COD_PALET.
    ''' </summary>
    Private Function GrabarNuevoPaletMonolote() As Boolean
        Try
            Dim taraTeorica As Double = TTaraTeorica.Text.A_Double
            Dim ubicacion As String = _core.ParametroConfiguracion("UbicacionPT")

            'NUEVO PALET
            Dim tempIDPalet As String = "51" & Datos.Fecha.DiaJuliano_s(_fechaProd) & Format(_fechaProd, "yy")

            ' The concatenated digit string is converted implicitly to Long.
            Dim idPalet As Long = tempIDPalet
            Dim sscc As String = _core.Empresa.ProduccionAgrupaciones.DimeNuevoSSCC()

            Dim campos As String() = {"PAIS_ORIGEN", "PAIS_CRIANZA", "PAIS_DESPIECE", "PAIS_SACRIFICIO", "NRS_DESPIECE", "NRS_MATADERO", "COD_PALET"}
            Dim valores As Object() = {_paisOri, _paisCri, _paisDes, _paisMat, _nrsDes, _nrsMat, sscc}
            ' FECHA_MATANZA is added to the fields only when _fechaMat parses as a date.
            If IsDate(_fechaMat) Then
                _core.dbE.CV_Incrementar(campos, valores, "FECHA_MATANZA", CDate(_fechaMat))
            End If

            Dim estado As __Core.__Empresa.__ProduccionElementos.Estados
            ' An article ESTADO of "C", in either case, gives Congelado; any other value gives
            ' Fresco.
            If _core.Empresa.Articulos.ValorCampo(_codArticulo, "ESTADO").ToString.ToUpper = "C" Then
                estado = __Core.__Empresa.__ProduccionElementos.Estados.Congelado
            Else
                estado = __Core.__Empresa.__ProduccionElementos.Estados.Fresco
            End If
            ' A chosen final article replaces the original one before the logistics are built, so
            ' the new record carries it.
            If LCodArticuloFinal.Text <> "" Then _codArticulo = LCodArticuloFinal.Text
            Dim logistica As __Logistica = DimeLogistica(_codArticulo)
            ' DimeLogistica has already shown its error, so False is returned without another
            ' message.
            If logistica Is Nothing Then Return False

            Dim idPrimerReg As String = _core.Empresa.ProduccionElementos.Nuevo_PT(logistica, _fechaProd, _fechaEnvasado, idPalet, _lote, estado,
                                                                                   ubicacion, "",
                                                                                   campos, valores, _reagrupacion)

            ' An empty id means nothing was saved. On success _SSCC is replaced by the new code,
            ' so the caller can read it after DialogResult OK.
            If idPrimerReg <> "" Then
                _core.Utilidades.W_Ok("REGISTRO GRABADO:" & vbNewLine & "ID:" & idPrimerReg & vbNewLine & "SSCC:" & sscc & vbNewLine & "BRUTO:" & TPesoBruto.Text & " kg")
                _SSCC = sscc
                DialogResult = Windows.Forms.DialogResult.OK
                Close()
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Gathers the form values into a PL logistics object. Each tare per unit comes from its unit
    ''' field when numeric, otherwise from the total field divided by the count, or 0 with no count.
    ''' </summary>
    Private Function DimeLogistica(codArticulo As String) As __Logistica
        Try
            Dim tipoRegistro As __Core.__Empresa.__Produccion.__TiposRegistros.tiposRegistro = __Core.__Empresa.__Produccion.__TiposRegistros.tiposRegistro.PL
            Dim pesoBruto As Decimal = TPesoBruto.Text.A_Decimal
            Dim tipoPalet As String = BTipoPalet.Text
            Dim numPalets As Integer = TNumPalets.Text.A_Integer
            Dim taraPalet As Decimal
            ' For example, TTaraPalet holding "Varias" or nothing, with TTaraPalets 50 and 2
            ' pallets, gives 25 per pallet.
            If IsNumeric(TTaraPalet.Text) Then
                taraPalet = TTaraPalet.Text.A_Decimal
            Else
                If numPalets = 0 Then
                    taraPalet = 0
                Else
                    taraPalet = TTaraPalets.Text.A_Decimal / numPalets
                End If
            End If

            Dim tipoCaja As String = BtipoCaja.Text
            Dim numCajas As Integer = TNumCajas.Text.A_Integer

            Dim taraCaja As Decimal
            If IsNumeric(TTaraCaja.Text) Then
                taraCaja = TTaraCaja.Text.A_Decimal
            Else
                If numCajas = 0 Then
                    taraCaja = 0
                Else
                    taraCaja = TTaraCajas.Text.A_Decimal / numCajas
                End If
            End If


            Dim pesoUnidades As Boolean = ChTaraPiezas.Checked
            Dim unidadesCaja As Integer = TUnidadesCaja.Text.A_Integer
            Dim numPiezas As Integer = TNumPiezas.Text.A_Integer
            Dim taraPieza As Decimal
            ' The piece tare field is shown times 1000, so it is divided back here. A non-numeric
            ' value such as "Varias" gives 0.
            If IsNumeric(TTaraPieza.Text) Then
                taraPieza = TTaraPieza.Text.A_Decimal / 1000
            Else
                taraPieza = 0
            End If
            ' Without an article, every type and tare is passed explicitly. With one, the article
            ' constructor is used, and only non-empty types are set on top. TaraCaja is set only
            ' when no box type is given.
            If codArticulo = "" Then
                Return New __Logistica(_core, tipoRegistro, pesoBruto, tipoPalet, numPalets, tipoCaja, numCajas, taraPieza, unidadesCaja, pesoUnidades, numPiezas, taraPalet, taraCaja)
            Else
                Dim logistica As New __Logistica(_core, tipoRegistro, codArticulo, pesoBruto, numPalets, numCajas, pesoUnidades, numPiezas)
                If tipoPalet <> "" Then logistica.TipoPalet = tipoPalet
                logistica.TaraPalet = taraPalet
                If tipoCaja <> "" Then
                    logistica.TipoCaja = tipoCaja
                Else
                    logistica.TaraCaja = taraCaja
                End If
                logistica.TaraUnidad = taraPieza
                logistica.UnidadesCaja = unidadesCaja
                Return logistica
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Saves the gross weight and the weights of the records of an existing pallet. It ends with
    ''' the pallet-level update shared by every pallet type that reaches it.
    ''' </summary>
    Private Function GrabarPesoBrutoPaletExistente() As Boolean
        Try
            Dim pesoBruto As Decimal = TPesoBruto.Text.A_Decimal
            Dim dife As Double = TDiferencia.Text.A_Double
            ' A difference above one thirtieth of the gross needs confirmation. For example, a
            ' gross of 600 gives a threshold of 20.
            If dife > pesoBruto / 30 Then
                If MsgBox("Los pesos no cuadran... Compruebe el nº de cajas..¿Es correcto?  ¿Continuo grabando?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    SW.Util.DarMensaje("CANCELADO")
                    Return False
                End If
            End If

            Dim taraPieza As Decimal
            ' Here the piece tare total (TTaraPiezas) is used, and it is passed only when pieces
            ' are weighed.
            If ChTaraPiezas.Checked Then
                taraPieza = TTaraPiezas.Text.A_Decimal
            Else
                taraPieza = 0
            End If

            ' If the box type changed since loading, every record of the SSCC gets the new
            ' TipoCaja. Then each record's tare is changed with the per-box tare field through
            ' CambiarTara.
            If BtipoCaja.Text <> "" AndAlso BtipoCaja.Text <> _tipoCajaInicial Then
                Dim sql As String
                sql = "UPDATE " & _core.Empresa.ProduccionElementos.Tabla & " SET"
                sql &= " TipoCaja=" & SQL_EntreComillas(BtipoCaja.Text)
                sql &= " FROM " & _core.Empresa.ProduccionElementos.Tabla
                sql &= " WHERE COD_PALET=" & SQL_EntreComillas(_SSCC)

                Dim num As Integer = _core.dbE.EjecutarSql(sql)

                Dim taraCaja As Decimal = TTaraCaja.Text.A_Decimal
                Dim dt As DataTable = _core.dbE.DataTable("SELECT ID FROM " & _core.Empresa.ProduccionElementos.Tabla &
                                                " WHERE COD_PALET=" & SQL_EntreComillas(_SSCC))
                If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                    For Each r As DataRow In dt.Rows
                        Dim id As String = r(0).ToString
                        _core.Empresa.ProduccionElementos.CambiarTara(id, taraCaja)
                    Next
                End If
            End If

            Dim save As Boolean = False
            Dim netoCalculado As Decimal = LPesoNetoCalc.Text.A_Decimal
            Dim netoCajas As Double = LPesoNeto.Text.A_Double
            Dim taraTeorica As Double = TTaraTeorica.Text.A_Double

            ' A single PL record still shown as one grid row has its boxes, tare, gross, pallets
            ' and all four net and quantity columns overwritten directly. All four of those
            ' columns take the calculated net.
            If _esUnRegistroPL AndAlso
            _strGridDetalle.GridV.RowCount = 1 Then

                Dim sql As String = "UPDATE " & _core.Empresa.ProduccionElementos.Tabla & " SET"
                sql &= " NUM_BULTOS=" & TNumCajas.Text.A_Integer.ToString
                sql &= ",TARA=" & _core.dbE.SQL.A_Numero(taraTeorica)
                sql &= ",PESO_BRUTO=" & _core.dbE.SQL.A_Numero(pesoBruto)
                sql &= ",NetoOrigen=" & _core.dbE.SQL.A_Numero(netoCalculado)
                sql &= ",NetoDestino=" & _core.dbE.SQL.A_Numero(netoCalculado)
                sql &= ",CantidadDestino=" & _core.dbE.SQL.A_Numero(netoCalculado)
                sql &= ",CantidadOrigen=" & _core.dbE.SQL.A_Numero(netoCalculado)
                sql &= ",NumPalets=" & _core.dbE.SQL.A_Numero(TNumPalets.Text.A_Integer)
                sql &= ",NumCajas=" & _core.dbE.SQL.A_Numero(TNumCajas.Text.A_Integer)
                sql &= " WHERE COD_PALET = " & SQL_EntreComillas(_SSCC)

                Dim num As Integer
                num = _core.dbE.EjecutarSql(sql)
                If num = 0 Then
                    MsgBox("Error actualizando registro " & _SSCC)
                End If

            ElseIf _accion = Acciones.NuevoPalet Then
            Else
                ' Otherwise the record weights are scaled to the calculated net. When the net of
                ' the records is 0, the scaling is skipped. A failed scaling shows both nets and
                ' stops before the pallet update.
                If netoCajas <> 0 Then
                    Dim factor As Double = netoCalculado / netoCajas
                    If Not AjustarPesoPalet() Then
                        MsgBox("Los pesos netos no cuadran:" & vbNewLine &
                           "NETO CALC. PALET=" & Format(netoCalculado, "0.00") & vbNewLine &
                           "NETO SUMA CAJAS=" & Format(netoCajas, "0.00") & vbNewLine &
                           "¡REVISE EL NUMERO Y LOS PESOS DE LAS CAJAS DEL PALET!")
                        Return False
                    End If

                End If
            End If
            ' Each path that has not returned ends here. The pallet-level fields are saved, and a
            ' False result is reported as the record not being found.
            If _core.Empresa.ProduccionAgrupaciones.ActualizarPaletMultiregistro(TSSCC.Text, BTipoPalet.Text,
                                                     TNumPalets.Text.A_Integer, TTaraPalet.Text.A_Decimal,
                                                     BtipoCaja.Text, TNumCajas.Text.A_Integer, TTaraCaja.Text.A_Decimal, TTaraCajas.Text.A_Decimal,
                                                     taraPieza, pesoBruto, netoCalculado, LCodArticuloFinal.Text) Then
                _core.Utilidades.W_Ok("REGISTRO GRABADO:" & vbNewLine & "BRUTO:" & TPesoBruto.Text & " kg")

                DialogResult = Windows.Forms.DialogResult.OK
                Close()
                Return True
            Else
                _core.Utilidades.W_Ko("REGISTRO NO ENCONTRADO " & TSSCC.Text)
                Return False
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Reached by the accept button and by F3. A zero gross first triggers a scale read. If it is
    ''' still zero, the operator is asked for it, with the prompt prefilled from the difference
    ''' field.
    ''' </summary>
    Private Function Aceptar() As Boolean
        Try
            If TPesoBruto.Text.A_Double = 0 Then
                LeerPeso()
                If TPesoBruto.Text.A_Double = 0 Then
                    TPesoBruto.Text = ""
                    Dim peso As String = TDiferencia.Text
                    If SW.Util.StrInputBox("PESO BRUTO", peso, True) Then
                        TPesoBruto.Text = peso
                    Else
                        SW.Util.DarMensaje("CANCELADO")
                        Return False
                    End If
                End If
            End If

            Select Case _tipoPalet
                Case TiposPalet.NuevoMonolote
                    Return GrabarNuevoPaletMonolote()
                Case TiposPalet.NuevoMultiloteEan128
                    ' For a multi-lot EAN-128 pallet, the weights are spread over the records
                    ' first, and then it is saved like any existing pallet.
                    If PaletMultilote_RepartirPesos() Then
                        Return GrabarPesoBrutoPaletExistente()
                    Else
                        Return False
                    End If
                Case TiposPalet.MonoloteUnRegistro
                    Return GrabarPesoBrutoPaletExistente()
                Case TiposPalet.Multilote
                    Return GrabarPesoBrutoPaletExistente()
                Case Else
                    _core.Utilidades.W_Ko("Tipo de palet incorrecto " & _tipoPalet.ToString)
                    Return False
            End Select

        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Every weight field is formatted with this single format string from the core.
    ''' </summary>
    Private Function FormatoPeso() As String
        Return _core.FormatoPeso
    End Function

    ''' <summary>
    ''' Recomputes the derived weights: piece tare, theoretical tare (pallets + boxes + pieces when
    ''' weighing by pieces), calculated net (gross - theoretical tare), real tare (gross - net of the
    ''' records) and the difference between real and theoretical tare.
    ''' </summary>
    Private Function CalcularPesos() As Boolean
        Try
            ' Returns False before the form has loaded, so edit events fired while fields are
            ' being filled do nothing.
            If Not _formCargado Then Return False
            Dim fmt As String = FormatoPeso()
            If IsNumeric(TTaraPieza.Text) Then
                ' For example, 240 pieces times 15 divided by 1000 gives a piece tare total of
                ' 3.6.
                TTaraPiezas.Text = Format(TNumPiezas.Text.A_Decimal * TTaraPieza.Text.A_Decimal / 1000, fmt)
            End If
            ' For example, pallets 25 plus boxes 20 plus pieces 3.6 gives 48.6. A gross of 650
            ' then gives a calculated net of 601.4.
            Dim taraTeorica As Decimal = TTaraPalets.Text.A_Decimal + TTaraCajas.Text.A_Decimal
            If ChTaraPiezas.Checked Then taraTeorica += TTaraPiezas.Text.A_Decimal
            TTaraTeorica.Text = Format(taraTeorica, fmt)
            Dim bruto As Decimal = TPesoBruto.Text.A_Decimal
            LPesoNetoCalc.Text = Format(bruto - taraTeorica, fmt)
            ' Real tare and difference need the net of the records. For example, with net 600 the
            ' real tare is 50 and the difference is 1.4.
            If LPesoNeto.Text <> "" Then
                Dim taraReal As Decimal = bruto - LPesoNeto.Text.A_Decimal
                TTaraReal.Text = Format(taraReal, fmt)
                TDiferencia.Text = Format(taraReal - taraTeorica, fmt)
            End If
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Puts the theoretical gross: the net of the records plus the theoretical tare.
    ''' </summary>
    Private Function AjustarPesoBruto() As Boolean
        Try
            CalcularPesos()
            ' CalcularPesos runs first so that the theoretical tare is current. For example, net
            ' 600 plus 48.6 gives a gross of 648.6.
            TPesoBruto.Text = Format(LPesoNeto.Text.A_Decimal + TTaraTeorica.Text.A_Decimal, FormatoPeso())
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Squares the weights through the pallet tare: what the real tare leaves after boxes and
    ''' pieces is shared among the pallets.
    ''' </summary>
    Private Function AjustarTaraPalet() As Boolean
        Try
            CalcularPesos()
            ' What remains of the real tare after boxes, and pieces when checked, becomes the
            ' pallet tare. For example, 50 - 20 - 3.6 = 26.4, which over 2 pallets gives 13.2
            ' each.
            Dim taraPalets As Decimal = TTaraReal.Text.A_Decimal - TTaraCajas.Text.A_Decimal
            If ChTaraPiezas.Checked Then taraPalets -= TTaraPiezas.Text.A_Decimal
            Dim numPalets As Integer = Math.Max(1, TNumPalets.Text.A_Integer)
            ' The count is written back, so an empty or zero pallet count becomes 1.
            TNumPalets.Text = numPalets.ToString
            TTaraPalet.Text = Format(taraPalets / numPalets, FormatoPeso())
            TTaraPalets.Text = Format(taraPalets, FormatoPeso())
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Brings the net of every record of the pallet to the calculated net, each record keeping
    ''' its share (factor = calculated net / net of the records) and its own tare.
    ''' </summary>
    Private Function AjustarPesoPalet() As Boolean
        Try
            Dim netoCalculado As Decimal = LPesoNetoCalc.Text.A_Decimal
            Dim netoCajas As Decimal = LPesoNeto.Text.A_Decimal
            ' A non-positive net on either side returns False, which makes the save show the
            ' mismatch message.
            If netoCalculado <= 0 OrElse netoCajas <= 0 Then Return False
            Dim factor As Decimal = netoCalculado / netoCajas
            Dim dt As DataTable = _core.dbE.DataTable("SELECT ID,PESO_BRUTO,TARA FROM " & _core.Empresa.ProduccionElementos.Tabla & " WHERE COD_PALET=" & SQL_EntreComillas(_SSCC))
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return False
            For Each r As DataRow In dt.Rows
                Dim tara As Decimal = _core.dbE.A_Decimal(r("TARA"))
                Dim neto As Decimal = _core.dbE.A_Decimal(r("PESO_BRUTO")) - tara
                ' Each new gross is the tare plus the net times the factor, and the tare is kept.
                ' For example, factor 601.4 / 600 turns net 300 with tare 10 into a gross of about
                ' 310.7. The loop stops at the first failure, and records already changed stay
                ' changed.
                If Not _core.Empresa.ProduccionElementos.CambiarPeso(r("ID").ToString, CDbl(tara + neto * factor), CDbl(tara)) Then Return False
            Next
            ' After this, the net of the records equals the calculated net, so CalcularPesos gives
            ' a real tare equal to the theoretical one and a difference of 0.
            LPesoNeto.Text = Format(netoCalculado, FormatoPeso())
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' A multi-lot pallet made from EAN-128 codes has its records without weights: the calculated
    ''' net and the theoretical tare are shared among them by their number of boxes.
    ''' </summary>
    Private Function PaletMultilote_RepartirPesos() As Boolean
        Try
            ' The calculated net and the theoretical tare are refreshed before being shared out.
            CalcularPesos()
            Dim netoCalculado As Decimal = LPesoNetoCalc.Text.A_Decimal
            Dim taraTeorica As Decimal = TTaraTeorica.Text.A_Decimal
            If netoCalculado <= 0 Then
                _core.Utilidades.W_Ko("Peso neto incorrecto: " & LPesoNetoCalc.Text)
                Return False
            End If
            Dim dt As DataTable = _core.dbE.DataTable("SELECT ID,NUM_BULTOS FROM " & _core.Empresa.ProduccionElementos.Tabla & " WHERE COD_PALET=" & SQL_EntreComillas(_SSCC) & " ORDER BY ID")
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return False
            ' Each record counts as at least one box, even with NUM_BULTOS 0.
            Dim totalCajas As Decimal = 0
            For Each r As DataRow In dt.Rows
                totalCajas += Math.Max(1, _core.dbE.A_Integer(r("NUM_BULTOS")))
            Next
            For Each r As DataRow In dt.Rows
                ' For example, records of 10 and 30 boxes get shares of 0.25 and 0.75. With net
                ' 600 and tare 48, the first gets tare 12 and gross 162. A failed update stops the
                ' loop.
                Dim parte As Decimal = Math.Max(1, _core.dbE.A_Integer(r("NUM_BULTOS"))) / totalCajas
                Dim tara As Decimal = taraTeorica * parte
                If Not _core.Empresa.ProduccionElementos.CambiarPeso(r("ID").ToString, CDbl(tara + netoCalculado * parte), CDbl(tara)) Then Return False
            Next
            LPesoNeto.Text = Format(netoCalculado, FormatoPeso())
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function

    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        Aceptar()
    End Sub

    Private Sub BAjustarPesoBruto_Click(sender As Object, e As EventArgs) Handles BAjustarPesoBruto.Click
        AjustarPesoBruto()
    End Sub

    Private Sub BAjustarTaraPalet_Click(sender As Object, e As EventArgs) Handles BAjustarTaraPalet.Click
        AjustarTaraPalet()
    End Sub

    Private Sub BCambiarArticulo_Click(sender As Object, e As EventArgs) Handles BCambiarArticulo.Click
        Try
            ' Only finished, non-cancelled articles are offered. An empty result leaves the final
            ' article as it was.
            Dim codArticulo As String = _core.Empresa.Articulos.WinPantallaSeleccionar("{Codigo},{Nombre}", , , "CH_PRODUCTO_TERMINADO=1 AND {OmitirAnulados}")
            codArticulo = SL.Datos.VCad(codArticulo)
            If codArticulo <> "" Then LCodArticuloFinal.Text = codArticulo
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BBorrarArticuloFinal_Click(sender As Object, e As EventArgs) Handles BBorrarArticuloFinal.Click
        LCodArticuloFinal.Text = ""
    End Sub

    ''' <summary>
    ''' Shows the final article's name, and the clear button is visible only while there is one.
    ''' Errors are ignored.
    ''' </summary>
    Private Sub LCodArticuloFinal_TextChanged(sender As Object, e As EventArgs) Handles LCodArticuloFinal.TextChanged
        Try
            If LCodArticuloFinal.Text = "" Then
                LNombreArticuloFinal.Text = ""
            Else
                LNombreArticuloFinal.Text = _core.Empresa.Articulos.DimeNombre(LCodArticuloFinal.Text)
            End If
            BBorrarArticuloFinal.Visible = LCodArticuloFinal.Text <> ""
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Takes the focused record out of the pallet (its SSCC is cleared) and lists the rest again.
    ''' </summary>
    Private Sub BEliminarRegistro_Click(sender As Object, e As EventArgs) Handles BEliminarRegistro.Click
        Try
            If _strGridDetalle Is Nothing Then Exit Sub
            Dim dr As DataRow = _strGridDetalle.FilaActual()
            If dr Is Nothing Then
                SW.Util.DarMensaje("No hay registro")
                Exit Sub
            End If
            Dim id As String = dr("Id").ToString
            If MsgBox("¿Quitar el registro " & id & " del palet?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
            ' Clearing COD_PALET detaches the record. The list is rebuilt without reclassifying
            ' the pallet, and the form closes if no records remain.
            _core.Empresa.ProduccionElementos.Actualizar(id, {"COD_PALET"}, {DBNull.Value})
            RellenarListaRegistros(False)
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' More EAN-128 codes go into the same SSCC.
    ''' </summary>
    Private Sub BNuevosRegistros_Click(sender As Object, e As EventArgs) Handles BNuevosRegistros.Click
        GeneraPaletMultilote()
    End Sub

    Private Sub ChTaraPiezas_CheckedChanged(sender As Object, e As EventArgs) Handles ChTaraPiezas.CheckedChanged
        ' The piece tare fields can be edited only while pieces are weighed. The recompute is
        ' needed because the theoretical tare includes them only when checked.
        TTaraPieza.Enabled = ChTaraPiezas.Checked
        TTaraPiezas.Enabled = ChTaraPiezas.Checked
        CalcularPesos()
    End Sub

    ''' <summary>
    ''' Clicking the difference label forces a fresh recompute of every derived weight.
    ''' </summary>
    Private Sub LDiferencia_Click(sender As Object, e As EventArgs) Handles LDiferencia.Click
        CalcularPesos()
    End Sub

    Private Sub LTipoRegistro_TextChanged(sender As Object, e As EventArgs) Handles LTipoRegistro.TextChanged
        Try
            ' The window title shows the current record type.
            Me.Text = "Peso bruto de palet (" & LTipoRegistro.Text & ")"
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Pieces follow boxes times pieces per box; the box tare total follows boxes times box tare.
    ''' </summary>
    Private Sub TNumCajas_EditValueChanged(sender As Object, e As EventArgs) Handles TNumCajas.EditValueChanged, TNumCajas.TextChanged, TUnidadesCaja.EditValueChanged, TTaraCaja.EditValueChanged
        Try
            If Not _formCargado Then Exit Sub
            Dim unidadesCaja As Integer = TUnidadesCaja.Text.A_Integer
            ' For example, 40 boxes times 6 per box gives 240 pieces, and a box tare of 0.5 gives
            ' a box tare total of 20. The pieces stay untouched when units per box is 0, and the
            ' box total stays untouched when the box tare is "Varias".
            If unidadesCaja > 0 Then TNumPiezas.Text = (TNumCajas.Text.A_Integer * unidadesCaja).ToString
            If IsNumeric(TTaraCaja.Text) Then TTaraCajas.Text = Format(TNumCajas.Text.A_Integer * TTaraCaja.Text.A_Decimal, FormatoPeso())
            CalcularPesos()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Any change to a field that feeds the theoretical tare, the gross or the net of the records
    ''' recomputes the derived weights.
    ''' </summary>
    Private Sub TPesos_Changed(sender As Object, e As EventArgs) Handles TNumPiezas.EditValueChanged, TTaraPieza.EditValueChanged, TTaraCajas.EditValueChanged, TTaraPalets.EditValueChanged, TTaraPiezas.EditValueChanged, TPesoBruto.TextChanged, LPesoNeto.TextChanged
        CalcularPesos()
    End Sub

    ''' <summary>
    ''' The theoretical and real tares are results: typing in them only refreshes the net and the
    ''' difference.
    ''' </summary>
    Private Sub TTaraTeorica_EditValueChanged(sender As Object, e As EventArgs) Handles TTaraTeorica.EditValueChanged, TTaraTeorica.TextChanged, TTaraReal.EditValueChanged
        Try
            ' Only a field the user is typing in acts. Writes made by CalcularPesos to
            ' TTaraTeorica therefore do not trigger this second calculation.
            If Not _formCargado OrElse Not CType(sender, Control).Focused Then Exit Sub
            LPesoNetoCalc.Text = Format(TPesoBruto.Text.A_Decimal - TTaraTeorica.Text.A_Decimal, FormatoPeso())
            TDiferencia.Text = Format(TTaraReal.Text.A_Decimal - TTaraTeorica.Text.A_Decimal, FormatoPeso())
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' F3 accepts and F11 cancels. Handled stops the key from being processed further.
    ''' </summary>
    Private Sub XF_PesoBrutoPalet_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F3
                e.Handled = True
                Aceptar()
            Case Keys.F11
                e.Handled = True
                Cancelar()
        End Select
    End Sub

    Private Sub XF_PesoBrutoPalet_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' The scale timer is stopped and the window position is saved. Errors are ignored so
            ' that closing is never blocked.
            TimerPeso.Stop()
            SW.Form.Posicion.Guardar(Me, "_PesPalet")
        Catch ex As Exception
        End Try
    End Sub

End Class
