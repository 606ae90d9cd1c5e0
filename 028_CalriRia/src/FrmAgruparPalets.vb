' Builds a new pallet grouping from scanned labels. Each reading typed into TID is classified by
' its length and resolved into pallet-level (SSCC) rows and element-level (ID) rows held in
' _dtLecturas, the single shared state behind both the tree view and the per-article summary grid.
' Every reading attempt ends in Rellenar, which redraws the tree and then lets RellenaResumen
' recompute box and weight totals. Grabar requests a new SSCC, sets COD_PALET of every read ID to
' it inside one database transaction, then applies pallet type and location and closes the pallet
' or hands it to weighing before Vaciar clears the form. While readings are pending, BCancelar is
' visible and BCerrar is disabled, so the form can only be closed after saving or cancelling.
Imports DevExpress.XtraEditors
Imports SW
Imports StrExtensiones

Public Class FrmAgruparPalets

    ''' <summary>
    ''' Shared access to configuration, logging, database and business objects. It is assigned in
    ''' the constructor only after InitializeComponent, so events raised by the designer code can
    ''' run while it is still Nothing.
    ''' </summary>
    Private _core As __Core
    ''' <summary>
    ''' Readings of the grouping in progress; Nothing means no reading yet. ComprobarDtLecturas
    ''' creates it on first use and Vaciar resets it to Nothing. HIJO and PADRE link each row to its
    ''' parent for the tree, and ID is empty on SSCC header rows.
    ''' </summary>
    Private _dtLecturas As DataTable
    ''' <summary>
    ''' Parent and SSCC value given to an element whose COD_PALET is empty; BQuitarPalet uses it to
    ''' remove such elements one by one instead of by SSCC.
    ''' </summary>
    Const _sinSSCC As String = "(Sin SSCC)"

    Sub New(core_ As __Core)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        _core = core_

    End Sub

    Private Sub FrmAgruparPalets_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        Try

            RegistrarLog("Iniciada Pantalla Agrupacion en Palets")


            ' Both label selectors are prepared for the pallet grouping label type;
            ' StrEti.CodigoEtiqueta is later passed to CerrarPalet when saving.
            StrEti.Iniciar(_core, __Core.__Utilidades.__Etiquetado.TiposEtiqueta.Agrupacion_palet, "", 0)
            StrEtiMulti.Iniciar(_core, __Core.__Utilidades.__Etiquetado.TiposEtiqueta.Agrupacion_palet, "", 0)

            ' Of the configuration values copied into controls here, Grabar reads
            ' TNuevoPaleUbicacion, which it passes to CambiarUbicacion, and
            ' ChVerPantallaPesoBruto.
            TNuevoPaleUbicacion.Text = _core.ParametroConfiguracion("NuevoPaleUbicacion")
            TPaletPedirPesoBruto.Text = _core.ParametroConfiguracion("Palet_PedirPesoBruto")
            ' The checkbox starts from the Palet_PedirPesoBruto parameter converted with
            ' A_Boolean; the user can still change it before saving.
            ChVerPantallaPesoBruto.Checked = TPaletPedirPesoBruto.Text.A_Boolean
            TEtiPaleNuevoProceso.Text = _core.ParametroConfiguracion("EtiPaleNuevoProceso")
            TFmtImprPalet.Text = _core.ParametroConfiguracion("FmtImprPalet")
            TMecaPlantillaPalet.Text = _core.ParametroConfiguracion("MecaPlantillaPalet")



            TEventoUbicaSoloUnReg.Text = _core.ParametroConfiguracion("EventoUbicaSoloUnReg")

            RegistrarLog("Sistema de etiquetado iniciado")

            ' Restores the saved window position; FormClosing stores the splitter position
            ' together with it.
            SW.Form.Posicion.Recuperar(Me, "", True)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Every log line of this form goes through here with the fixed source "AgrupPalets" and is
    ''' also listed in ListLog; ko is passed on unchanged and is set True on the error paths.
    ''' </summary>
    Private Function RegistrarLog(texto As String, Optional ko As Boolean = False) As Boolean
        Return _core.Utilidades.RegistrarLog("AgrupPalets", texto, ko, ListLog)
    End Function

    Private Sub BCerrar_Click(sender As Object, e As EventArgs) Handles BCerrar.Click

        Cerrar()

    End Sub
    ''' <summary>
    ''' F11 behaves like BCancelar and F12 like BCerrar, so the same guards apply: Cancelar asks for
    ''' confirmation and Cerrar refuses while BCerrar is disabled.
    ''' </summary>
    Private Sub FrmAgruparPalets_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown

        Try
            Select Case e.KeyCode
                Case Keys.F11
                    Cancelar()
                Case Keys.F12
                    Cerrar()
            End Select
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Discards all readings and resets counters and totals, with TNumeroPalets back to 1. Hiding
    ''' BCancelar fires BCancelar_VisibleChanged, which re-enables BCerrar. Rellenar then empties
    ''' the tree and the summary because _dtLecturas is Nothing.
    ''' </summary>
    Private Function Vaciar() As Boolean

        _dtLecturas = Nothing
        TNLecturas.Text = ""
        TNErrores.Text = ""
        TNCajas.Text = ""
        TTipoPalet.Text = ""
        TPesoBruto.Text = ""
        TPesoNeto.Text = ""
        TNumeroPalets.Text = "1"
        BCancelar.Visible = False

        Return Rellenar()

    End Function
    ''' <summary>
    ''' Returns True when there was nothing to cancel, or when the user confirmed and the form was
    ''' emptied; returns False when the user answered No or an exception occurred.
    ''' </summary>
    Private Function Cancelar() As Boolean

        Try

            ' BCancelar is only made visible by NuevoId after an element is accepted, so this
            ' check tells whether a grouping is in progress.
            If BCancelar.Enabled AndAlso BCancelar.Visible Then

                If MsgBox("¿Está seguro de que desea cancelar la agrupación actual?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    RegistrarLog("Agrupación cancelada. Vaciamos datos.")
                    Return Vaciar()

                Else
                    Return False

                End If

            Else

                Return True

            End If

        Catch ex As Exception

            SW.Util.MostrarError(ex, "")
            Return False

        End Try

    End Function
    ''' <summary>
    ''' Closing is refused while BCerrar is disabled, which BCancelar_VisibleChanged enforces
    ''' whenever readings are pending; F12 goes through the same check.
    ''' </summary>
    Private Function Cerrar() As Boolean

        Try

            If BCerrar.Enabled Then
                Me.Close()
                Return True

            Else
                Return False

            End If

        Catch ex As Exception

            SW.Util.MostrarError(ex, "")
            Return False

        End Try

    End Function

    Private Sub FrmAgruparPalets_FormClosing(sender As System.Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try

            RegistrarLog("Finalizada Pantalla Agrupacion en Palets")

            ' Stores the splitter position alongside the window position so the next Load restores
            ' both.
            SW.Form.Posicion.Guardar(Me, "", True, {SplitC}, {"SplitterPosition"}, {SplitC.SplitterPosition})

        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Toggles the help label. The panel height from before expanding is kept in PanelTop.Tag and
    ''' restored on hiding; a missing or non-positive stored value leaves the height as it is.
    ''' </summary>
    Private Sub BAyuda_Click(sender As Object, e As EventArgs) Handles BAyuda.Click

        Try

            LInfo.Visible = Not (LInfo.Visible)

            If LInfo.Visible Then

                PanelTop.Tag = PanelTop.Height

                PanelTop.Height = LInfo.Height + 6

            Else

                If PanelTop.Tag IsNot Nothing Then

                    Dim alto As Integer = PanelTop.Tag.ToString.A_Integer

                    If alto > 0 Then

                        PanelTop.Height = alto

                    End If

                End If

            End If

        Catch

        End Try

    End Sub

    ''' <summary>
    ''' Enter submits the trimmed text of TID to ProcesarId. On success the box is cleared, turned
    ''' yellow and the readings counter goes up by one. On failure the text stays in place and is
    ''' selected so the next scan replaces it.
    ''' </summary>
    Private Sub TID_KeyDown(sender As Object, e As KeyEventArgs) Handles TID.KeyDown

        Try

            If e.KeyCode = Keys.Enter Then

                If Not String.IsNullOrWhiteSpace(TID.Text) Then

                    Dim lectura As String = TID.Text.Trim

                    RegistrarLog("Nueva Lectura: " & lectura)

                    If ProcesarId(lectura) Then

                        TID.Text = ""
                        TID.BackColor = Color.Yellow
                        TID.ForeColor = Color.DarkGreen
                        TNLecturas.Text = Format(TNLecturas.Text.A_Integer + 1)


                    Else

                        ' A failed reading that already appears in _dtLecturas as a row key (HIJO)
                        ' or parent key (PADRE) counts as a repeat rather than an error: the
                        ' colours stay and the error counter is not increased. An example is an ID
                        ' scanned a second time, which NuevoId rejects with "Ya estaba".
                        Dim lecturaRepetida As Boolean = False

                        If _dtLecturas IsNot Nothing Then

                            For Each dr As DataRow In _dtLecturas.Rows

                                If dr(0).ToString = lectura OrElse dr(1).ToString = lectura Then
                                    lecturaRepetida = True
                                    Exit For
                                End If

                            Next

                        End If

                        If Not lecturaRepetida Then

                            TID.BackColor = Color.Red
                            TID.ForeColor = Color.White
                            TNErrores.Visible = True
                            TNErrores.Text = Format(TNErrores.Text.A_Integer + 1)


                        End If

                    End If

                    ' Refresh repaints the new colours at once; focus and selection let the next
                    ' scan overwrite the text.
                    TID.Refresh()
                    TID.Focus()
                    TID.SelectAll()

                End If

            End If

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Routes a reading by its length. More than 20 characters goes through Ean128.DimeDatos and
    ''' recurses on the SSCC or ID it yields. Exactly 18 is an SSCC. A 20-character value starting
    ''' with "00" is an SSCC with that prefix stripped, so "00" plus 18 digits becomes the 18-digit
    ''' SSCC. Exactly 13 is an ID. Exactly 4 is a short id that IdDadoIdCorto resolves before
    ''' recursing. Any other length is logged as incorrect. The Finally block redraws after each
    ''' attempt, so recursive calls redraw more than once.
    ''' </summary>
    Private Function ProcesarId(id As String) As Boolean
        Try

            RegistrarLog("Procesando: " & id)

            If id = "" Then

                Return False

            ElseIf id.Length > 20 Then

                Dim origenSSCC As String = ""
                Dim origenId As String = ""

                With _core.Empresa.Produccion.Ean128

                    ' Only origenSSCC and origenId are read after the call; when both come back
                    ' non-empty, the SSCC is processed and the ID is ignored.
                    If .DimeDatos(id, origenSSCC, origenId, "", "", "", "", "", 0D, 0.0, "", "", "", "", "", "", "", "", "", "", "", "") Then

                        If origenSSCC <> "" Then
                            Return ProcesarId(origenSSCC)

                        ElseIf origenId <> "" Then
                            Return ProcesarId(origenId)

                        Else

                            RegistrarLog("ERROR procesando " & id, True)
                            Return False

                        End If

                    Else

                        RegistrarLog("ERROR procesando: " & id, True)
                        Return False

                    End If

                End With

            ElseIf id.Length = 18 Then
                'SSCC directo
                Return NuevoSSCC(id)


            ElseIf id.Length = 20 AndAlso id.Substring(0, 2) = "00" Then
                'SSCC con FNC1
                Return NuevoSSCC(id.Substring(2))


            ElseIf id.Length = 13 Then
                'Id directo
                Return NuevoId(id)


            ElseIf id.Length = 4 Then
                'Id corto
                Dim idAux As String = id
                ' The resolved value is processed again from the top, so it must match one of the
                ' accepted lengths; an empty result means the short id is unknown.
                id = _core.Empresa.ProduccionElementos.IdDadoIdCorto(idAux)

                If id = "" Then
                    RegistrarLog("El id corto '" & idAux & "' es incorrecto", True)
                    Return False

                Else
                    Return ProcesarId(id)

                End If

            Else

                RegistrarLog("Lectura incorrecta: " & id, True)
                Return False

            End If

        Catch ex As Exception
            RegistrarLog(ex.ToString, True)
            SW.Util.MostrarError(ex, "")
            Return False

        Finally
            ' Runs on success, failure and exceptions alike, keeping the tree and the summary in
            ' step with _dtLecturas.
            Rellenar()

        End Try

    End Function

    ''' <summary>
    ''' Creates the readings table on first use with ten columns. The column order must match the
    ''' object arrays built by NuevoSSCC and NuevoId, because their rows are added by position.
    ''' Always returns True.
    ''' </summary>
    Private Function ComprobarDtLecturas() As Boolean

        If _dtLecturas Is Nothing Then
            _dtLecturas = New DataTable
            _dtLecturas.Columns.Add("HIJO", Type.GetType("System.String"))
            _dtLecturas.Columns.Add("PADRE", Type.GetType("System.String"))
            _dtLecturas.Columns.Add("SSCC", Type.GetType("System.String"))
            _dtLecturas.Columns.Add("ID", Type.GetType("System.String"))
            _dtLecturas.Columns.Add("CodArticulo", Type.GetType("System.String"))
            _dtLecturas.Columns.Add("Nombre", Type.GetType("System.String"))
            _dtLecturas.Columns.Add("Lote", Type.GetType("System.String"))
            _dtLecturas.Columns.Add("Cajas", Type.GetType("System.Int32"))
            _dtLecturas.Columns.Add("kg", Type.GetType("System.Decimal"))
            _dtLecturas.Columns.Add("Tipo", Type.GetType("System.String"))
        End If

        Return True

    End Function
    ''' <summary>
    ''' Adds a header row for the pallet, then one row per element that DimeElementos lists for that
    ''' SSCC. The header row has HIJO set to the SSCC, empty PADRE, ID and article, and zero boxes
    ''' and kg, so the summary skips it. Each element row takes its PADRE from its own COD_PALET.
    ''' </summary>
    Private Function NuevoSSCC(sscc As String) As Boolean

        If sscc.Length = 20 AndAlso sscc.Substring(0, 2) = "00" Then
            sscc = sscc.Substring(2)
        End If

        If sscc.Length = 18 Then

            Dim dt As DataTable = _core.Empresa.ProduccionAgrupaciones.DimeElementos(sscc, __Core.__Empresa.__ProduccionAgrupaciones.TipoAgrupaciones.Palet, "", "ID")

            ' An unknown SSCC, or one without elements, adds nothing and counts as a failed
            ' reading.
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                RegistrarLog("SSCC no encontrado " & sscc, True)
                Return False

            Else
                ' Values are given by position in the column order of ComprobarDtLecturas: HIJO,
                ' PADRE, SSCC, ID, CodArticulo, Nombre, Lote, Cajas, kg, Tipo.
                Dim nuevaFila() As Object = {sscc, "", sscc, "", "", "", "", 0, 0, ""}

                ComprobarDtLecturas()
                _dtLecturas.Rows.Add(nuevaFila)

                Dim n As Integer = 0
                Dim m As Integer = 0

                ' n counts accepted elements and m rejected ones. A single rejection makes the
                ' whole SSCC reading fail, yet the header row and the elements already accepted
                ' remain in _dtLecturas.
                For Each dr0 As DataRow In dt.Rows
                    Dim id As String = dr0("id").ToString
                    If NuevoId(id) Then
                        n += 1

                    Else
                        m += 1

                    End If
                Next

                RegistrarLog("SSCC registrados " & n & " elementos")
                If m > 0 Then
                    RegistrarLog("SSCC ERROR en  " & m & " elementos", True)
                    Return False

                Else
                    Return True

                End If

            End If

        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Adds one element row when the ID has not been read yet, exists, has Destino "Almacen" and a
    ''' null FechaVenta. SSCC and PADRE come from COD_PALET, or _sinSSCC when it is empty. kg is the
    ''' net weight: for example, PESO_BRUTO 12.5 minus TARA 0.5 gives 12.0. Returns True only when
    ''' the row was added.
    ''' </summary>
    Private Function NuevoId(id As String) As Boolean

        Try

            'Comprobamos si ya está en _dtLecturas
            If _dtLecturas IsNot Nothing Then
                ' A duplicate ID is rejected with a message; TID_KeyDown then finds it in the
                ' table and does not count it as an error.
                For i As Integer = 0 To _dtLecturas.Rows.Count - 1
                    If _dtLecturas.Rows(i)("ID").ToString = id Then
                        SW.Util.DarMensaje("Ya estaba " & id)
                        Return False
                    End If
                Next
            End If

            'Buscamos el registro en ELEM_RECEPCION
            Dim dr0 As DataRow = _core.Empresa.ProduccionElementos.DataRow(id)

            If dr0 Is Nothing Then
                RegistrarLog("Id no encontrado '" & id & "'", True)
                Return False

            Else
                Dim tipoReg As String = dr0("TipoRegistro").ToString

                If tipoReg = "PL" OrElse tipoReg = "CJ" OrElse tipoReg = "CR" Then

                    'nop

                Else

                    RegistrarLog("El id '" & id & "' no es un palet o una caja. Tipo de registro: " & tipoReg, True)

                End If

                Dim destino As String = dr0("Destino").ToString


                If destino = "Almacen" AndAlso IsDBNull(dr0("FechaVenta")) Then

                    ComprobarDtLecturas()

                    Dim palet As String = dr0("COD_PALET").ToString
                    If palet = "" Then palet = _sinSSCC

                    Dim cod As String = dr0("COD_ARTICULO").ToString
                    Dim nombre As String = _core.Empresa.Articulos.DimeNombre(cod)
                    Dim lote As String = dr0("Lote2").ToString
                    Dim cajas As Integer = _core.dbE.A_Integer(dr0("NumCajas"))
                    Dim kg As Decimal = _core.dbE.A_Decimal(dr0("PESO_BRUTO")) - _core.dbE.A_Decimal(dr0("TARA"))

                    Dim nuevaFila() As Object = {id, palet, palet, id, cod, nombre, lote, cajas, kg, tipoReg}

                    _dtLecturas.Rows.Add(nuevaFila)

                    RegistrarLog("OK: Id=" & id)

                    ' The first accepted element makes BCancelar visible, which disables BCerrar
                    ' until the grouping is saved or cancelled.
                    BCancelar.Visible = True

                    ' The pallet type is taken from the first element that has one; later elements
                    ' never overwrite a type already shown, including one the user picked.
                    If TTipoPalet.Text = "" Then

                        Dim tp As String = dr0("TipoPalet").ToString
                        If tp <> "" Then
                            TTipoPalet.Text = tp
                        End If

                    End If

                    Return True

                Else

                    ' For a rejected element, the log shows its destination and, when set, the
                    ' sale date formatted as dd/MM/yyyy HH:mm.
                    If IsDate(dr0("FechaVenta")) Then
                        destino &= " -> FechaVenta: " & Format(CDate(dr0("FechaVenta")), "dd/MM/yyyy HH:mm")
                    End If

                    RegistrarLog("El id '" & id & "' ya está procesado. Destino: " & destino, True)

                End If


            End If

            Return False

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False

        End Try

    End Function

    ''' <summary>
    ''' Each time the form is activated, focus returns to TID with its text selected so the scanner
    ''' can type straight in.
    ''' </summary>
    Private Sub FrmAgruparPalets_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        Try

            TID.Focus()
            TID.SelectAll()

        Catch 

        End Try

    End Sub

    Private Sub TID_EditValueChanged(sender As Object, e As EventArgs) Handles TID.EditValueChanged

    End Sub

    Private Sub TID_GotFocus(sender As Object, e As EventArgs) Handles TID.GotFocus

        Try

            TID.SelectAll()

        Catch

        End Try

    End Sub

    Private Sub BGrabar_Click(sender As Object, e As EventArgs) Handles BGrabar.Click

        Grabar()

    End Sub
    ''' <summary>
    ''' Saves the grouping. It requires the tree to exist and at least one row with a non-empty ID.
    ''' With one or more pallets a type is required, and a variable-tare type allows only one
    ''' pallet. Every ID then gets the new SSCC as COD_PALET in one transaction, and the pallet
    ''' type, location and closing follow the commit.
    ''' </summary>
    Private Function Grabar() As Boolean

        Try

            ' A table holding only header rows, for example SSCCs whose elements were all
            ' rejected, has no non-empty ID and is refused here.
            If (_tl Is Nothing OrElse _dtLecturas Is Nothing OrElse _dtLecturas.Rows.Count = 0 OrElse _dtLecturas.Select("ID <> ''").Length = 0) Then

                MsgBox("No hay lecturas. Grabación cancelada")

                Return False

            Else

                Try

                    Dim tipoPalet As String = TTipoPalet.Text
                    Dim numeroPalets As Integer = TNumeroPalets.Text.A_Integer

                    Dim taraPalet_ As Decimal = 0

                    ' Zero pallets, reachable with BMenos, skips both the type requirement and the
                    ' tare lookup.
                    If numeroPalets > 0 Then

                        If tipoPalet = "" Then
                            _core.Utilidades.W_Ko("No ha indicado tipo de palet", 0, False)
                            Return False
                        End If

                        Dim tpv As Boolean
                        ' tpv comes back True for a variable-tare type; together with more than
                        ' one pallet, saving is refused because that tare must be given as one
                        ' total.
                        taraPalet_ = _core.Empresa.ProduccionTiposPalet.TaraPalet(tipoPalet, tpv, True)
                        If tpv AndAlso numeroPalets > 1 Then
                            _core.Utilidades.W_Ko("Cuando el palet tiene tara variable (" & tipoPalet & "), debe indicar un solo palet con la tara total.", 0, False)
                            Return False
                        End If

                    End If

                    ' The new SSCC is requested before the transaction starts; every element
                    ' update below uses this value.
                    Dim nuevoSSCC As String = _core.Empresa.ProduccionAgrupaciones.DimeNuevoSSCC(False, "")

                    _core.dbE.Transaccion("B")

                    RegistrarLog("Grabacion nuevo SSCC: " & nuevoSSCC)

                    Dim nRegistros As Integer = 0

                    'actualizamos COD_PALET en la ELEM_RECEPCION ...............................................................................

                    For Each dr As DataRow In _dtLecturas.Rows

                        Dim id As String = dr("ID").ToString

                        If id <> "" Then

                            Dim sql As String = "UPDATE ELEM_RECEPCION SET COD_PALET=" & nuevoSSCC.SQL_EntreComillas("'") & " WHERE ID=" & id.SQL_EntreComillas("'")

                            ' A zero result from EjecutarSql counts as failure and rolls back the
                            ' transaction, so either every ID gets the new SSCC or none does.
                            If _core.dbE.EjecutarSql(sql, False) <> 0 Then
                                RegistrarLog("· Incorporado ID " & id)
                                nRegistros += 1
                            Else
                                _core.dbE.Transaccion("R")
                                RegistrarLog("Error actualizando ID " & id, True)
                                RegistrarLog("Rollback realizado - Grabación cancelada", True)
                                Return False
                            End If

                        End If

                    Next

                    ' The commit only happens after every non-empty ID was updated; SSCC header
                    ' rows have an empty ID and are skipped.
                    _core.dbE.Transaccion("C")


                    RegistrarLog("Agrupación grabada correctamente " & nuevoSSCC)
                    MsgBox("La agrupación se ha grabado correctamente con SSCC " & vbNewLine & nuevoSSCC)


                    ' These follow-up steps run after the commit, outside the transaction.
                    _core.Empresa.ProduccionAgrupaciones.CambiarTipoPalet(nuevoSSCC, tipoPalet, numeroPalets)

                    Dim paleUbi As String = TNuevoPaleUbicacion.Text
                    ' An empty NuevoPaleUbicacion parameter leaves the location unchanged.
                    If paleUbi <> "" Then
                        _core.Empresa.ProduccionElementos.CambiarUbicacion(nuevoSSCC, paleUbi, False, "", "", "")
                    End If


                    Dim etiquetar As Boolean = False
                    Dim verPesaje As Boolean = ChVerPantallaPesoBruto.Checked

                    ' The weighing screen takes over only when EsECM holds, weighing is checked
                    ' and the process name matches "*CYE*". In that case it handles closing and
                    ' labelling, so CerrarPalet is skipped.
                    If _core.Sistema.Empresa.EsECM Then
                        If verPesaje Then
                            If _core.Proceso Like "*CYE*" Then
                                verPesaje = False
                                _core.FuncionWinPantallaPesajePalet.Invoke(nuevoSSCC)
                                etiquetar = True
                            End If
                        End If
                    End If

                    If etiquetar Then

                        'la grabación y etiquetado en STR ya lo hará el FuncionWinPantallaPesajePalet

                    Else


                        ' In every other case the pallet is closed here with the user's weighing
                        ' choice and the label code from StrEti.
                        _core.Empresa.ProduccionAgrupaciones.CerrarPalet(nuevoSSCC, verPesaje, "", "", "", False, StrEti.CodigoEtiqueta, "", False)

                    End If


                    ' Clearing hides BCancelar, which re-enables BCerrar for the next grouping.
                    Vaciar()

                    TID.Focus()

                    Return True

                Catch ex As Exception
                    ' An exception anywhere in this block triggers a rollback and logs the error;
                    ' the readings stay on the form because Vaciar is not reached.
                    _core.dbE.Transaccion("R")
                    RegistrarLog("Error: " & ex.ToString, True)
                    RegistrarLog("Rollback realizado - Grabación cancelada", True)
                    Return False
                End Try


            End If

        Catch ex As Exception
            RegistrarLog("Error grabando registro: " & ex.ToString)
            SW.Util.MostrarError(ex, "")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Tree wrapper over TL_Origen, created on the first Rellenar; Grabar and BQuitarPalet treat
    ''' Nothing as no readings shown.
    ''' </summary>
    Private _tl As DorraLor.__XtraTree
    ''' <summary>
    ''' Summary grid wrapper over GridResumen, created on the first RellenaResumen.
    ''' </summary>
    Private _grid As DorraLor.XtraGridManager

    ''' <summary>
    ''' Redraws the tree from _dtLecturas, passing HIJO and PADRE as the key and parent columns,
    ''' then rebuilds the summary. It is called after every reading, removal and clearing.
    ''' </summary>
    Private Function Rellenar() As Boolean
        Try

            If _tl Is Nothing Then
                _tl = New DorraLor.__XtraTree(TL_Origen, "LecturasPalets", "Evdebex")
            End If

            If _dtLecturas Is Nothing Then
                _tl.VaciarLista()

            Else
                _tl.RellenaLista(_dtLecturas, 2, "HIJO", "PADRE", False)
                ' ExpandAll shows every element without the user opening each node.
                _tl.z_TreeList.ExpandAll()


            End If

            Return RellenaResumen()

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Groups rows with a non-empty CodArticulo by article, summing boxes and net kg, and writes
    ''' the grand totals to TNCajas and TPesoNeto. Header rows have an empty code and are skipped.
    ''' For example, article A with 3 and 2 boxes plus article B with 4 gives two grid rows, A 5 and
    ''' B 4, and TNCajas 9.
    ''' </summary>
    Private Function RellenaResumen() As Boolean

        If _grid Is Nothing Then _grid = New DorraLor.XtraGridManager(GridResumen, _core.dbE, "AgrupResumen", "Evdebex", "")

        TNCajas.Text = ""
        TPesoNeto.Text = ""

        ' TNCajas and TPesoNeto are blanked first, so they stay empty when there are no readings.
        If _dtLecturas Is Nothing OrElse _dtLecturas.Rows.Count = 0 Then
            _grid.VaciarLista()

        Else

            Dim totCajas As Integer = 0
            Dim dt As New DataTable

            dt.Columns.Add("CodArticulo", Type.GetType("System.String"))
            dt.Columns.Add("Nombre", Type.GetType("System.String"))
            dt.Columns.Add("Cajas", Type.GetType("System.Int32"))
            dt.Columns.Add("kg", Type.GetType("System.Decimal"))

            Dim totKg As Decimal = 0.0

            For Each dr As DataRow In _dtLecturas.Rows

                Dim cod As String = dr("CodArticulo").ToString

                If cod <> "" Then

                    Dim nombre As String = dr("Nombre").ToString
                    Dim cajas As Integer = _core.dbE.A_Integer(dr("Cajas"))
                    totCajas += cajas

                    Dim pesoNeto As Decimal = _core.dbE.A_Decimal(dr("kg"))

                    totKg += pesoNeto

                    Dim yaExiste As Boolean = False

                    ' A linear search over the summary built so far; the first row of an article
                    ' keeps its Nombre, and later rows only add to Cajas and kg.
                    For Each dr2 As DataRow In dt.Rows

                        If dr2("CodArticulo").ToString = cod Then

                            yaExiste = True

                            dr2("Cajas") = _core.dbE.A_Integer(dr2("Cajas")) + cajas
                            dr2("kg") = _core.dbE.A_Decimal(dr2("kg")) + pesoNeto

                            Exit For

                        End If

                    Next

                    If Not yaExiste Then
                        Dim nuevaFila() As Object = {cod, nombre, cajas, pesoNeto}
                        dt.Rows.Add(nuevaFila)
                    End If


                End If

            Next

            _grid.RellenaLista(dt)

            TNCajas.Text = totCajas.ToString
            ' The total weight uses the application's FormatoPeso.
            TPesoNeto.Text = Format(totKg, _core.FormatoPeso)

        End If

        Return True

    End Function

    ''' <summary>
    ''' Removes the readings behind the focused node. A loose element, whose SSCC equals _sinSSCC,
    ''' is removed by its ID. Any other node removes every row sharing its SSCC, header included, so
    ''' selecting one element of a pallet removes the whole pallet. Rows are walked backwards so
    ''' that deleting one does not shift rows still to be checked. A node with an empty SSCC changes
    ''' nothing.
    ''' </summary>
    Private Sub BQuitarPalet_Click(sender As Object, e As EventArgs) Handles BQuitarPalet.Click

        Try

            If _tl Is Nothing OrElse _dtLecturas Is Nothing Then
                SW.Util.DarMensaje("No ha seleccionado un palet")
                Exit Sub
            End If

            Dim nodo As DevExpress.XtraTreeList.Nodes.TreeListNode = _tl.z_TreeList.FocusedNode

            If nodo Is Nothing Then
                SW.Util.DarMensaje("¿palet?")
                Exit Sub
            End If

            Dim sscc As String = nodo("SSCC").ToString

            If sscc <> "" Then

                If sscc = _sinSSCC Then

                    Dim id As String = nodo("ID").ToString

                    If MsgBox("¿Desea desasignar el id " & id & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                        Dim cont As Integer = 0

                        For i As Integer = _dtLecturas.Rows.Count - 1 To 0 Step -1
                            Dim dr As DataRow = _dtLecturas.Rows(i)
                            If dr("ID").ToString = id Then
                                _dtLecturas.Rows.Remove(dr)
                                RegistrarLog("-> Id anulado: " & id)
                                cont += 1
                            End If
                        Next

                        SW.Util.DarMensaje("Desasignado ID " & id)
                        RegistrarLog("Desasignado ID " & id & " (" & cont & " elementos)")

                        Rellenar()

                    Else
                        SW.Util.DarMensaje("Cancelado")
                    End If

                Else

                    If MsgBox("¿Desea desasignar el palet " & sscc & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                        Dim cont As Integer = 0

                        For i As Integer = _dtLecturas.Rows.Count - 1 To 0 Step -1
                            Dim dr As DataRow = _dtLecturas.Rows(i)
                            If dr("SSCC").ToString = sscc Then
                                _dtLecturas.Rows.Remove(dr)
                                cont += 1
                            End If
                        Next

                        SW.Util.DarMensaje("Desasignado SSCC " & sscc)
                        RegistrarLog("Desasignado SSCC " & sscc & " (" & cont & " elementos)")

                        Rellenar()
                        ' After a pallet removal, the readings counter is reset to the number of
                        ' top-level nodes left in the tree.
                        TNLecturas.Text = _tl.z_TreeList.Nodes.Count.ToString

                    Else
                        SW.Util.DarMensaje("Cancelado")

                    End If

                End If

            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Clicking the LId label forces a redraw of the tree and the summary.
    ''' </summary>
    Private Sub LId_Click(sender As Object, e As EventArgs) Handles LId.Click

        Rellenar()

    End Sub
    Private Sub BCancelar_Click(sender As Object, e As EventArgs) Handles BCancelar.Click

        Cancelar()

    End Sub

    ''' <summary>
    ''' Keeps BCerrar and BCancelar mutually exclusive, so closing is only allowed when no grouping
    ''' is pending.
    ''' </summary>
    Private Sub BCancelar_VisibleChanged(sender As Object, e As EventArgs) Handles BCancelar.VisibleChanged

        Try

            BCerrar.Enabled = Not (BCancelar.Visible)

        Catch

        End Try

    End Sub

    Private Sub BMas_Click(sender As Object, e As EventArgs) Handles BMas.Click
        Try

            TNumeroPalets.Text = (TNumeroPalets.Text.A_Integer + 1).ToString

        Catch ex As Exception

        End Try
    End Sub

    Private Sub BMenos_Click(sender As Object, e As EventArgs) Handles BMenos.Click
        Try

            ' Never goes below zero; zero pallets lets Grabar skip the type check.
            TNumeroPalets.Text = Math.Max(0, TNumeroPalets.Text.A_Integer - 1).ToString

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shows the name and tare of the typed pallet type. The _core check covers events raised
    ''' during InitializeComponent, before the constructor assigns _core. An unknown type, seen as
    ''' an empty name, clears the tare, and a variable tare is marked **EDITABLE**.
    ''' </summary>
    Private Sub TTipoPalet_EditValueChanged(sender As Object, e As EventArgs) Handles TTipoPalet.EditValueChanged

        Try

            If _core Is Nothing Then
                LNombreTipoPalet.Text = ""
                LTaraPalet.Text = ""

            Else

                LNombreTipoPalet.Text = _core.Empresa.ProduccionTiposPalet.DimeNombre(TTipoPalet.Text)

                If LNombreTipoPalet.Text = "" Then
                    LTaraPalet.Text = ""

                Else
                    Dim varia As Boolean
                    Dim taraPalet As Decimal = _core.Empresa.ProduccionTiposPalet.TaraPalet(TTipoPalet.Text, varia, False)
                    Dim sTaraPalet As String = Format(taraPalet, _core.FormatoPeso)

                    If varia Then
                        LTaraPalet.Text = "Tara/palet = " & sTaraPalet & " kg **EDITABLE**"

                    Else
                        LTaraPalet.Text = "Tara/palet = " & sTaraPalet & " kg"

                    End If

                End If

            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub BTipoPalet_Click(sender As Object, e As EventArgs) Handles BTipoPalet.Click
        Try

            ' The selection screen receives TTipoPalet itself together with the filter "Palet=1".
            _core.Empresa.ProduccionTiposPalet.WinPantallaSeleccionarTactil(TTipoPalet, "Palet=1", "", "{CampoCodigo}", "", "")

        Catch ex As Exception

        End Try
    End Sub
End Class
