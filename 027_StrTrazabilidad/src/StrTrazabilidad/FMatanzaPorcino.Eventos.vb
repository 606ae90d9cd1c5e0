' Handles the events of the pig-slaughter form, and every SQL statement here runs against the
' table named in _TablaMat. The handlers set service-slaughter prices for a batch and issue a
' delivery note for them, change the third party, article, date, batch or tare of the selected
' rows, delete the current row, and open popup menus, calendars and lookup grids. Each editing
' handler first stops when the SoloVisualiza configuration parameter is nonzero. The selection
' changes and the delete then pass through PuedoCambiarSeleccion, which asks for administrator
' rights once the selection is liquidated. For third party and batch, a second CambiarSeleccion
' call copies the change into ELEM_RECEPCION only when the first call changed rows.
Imports CalriRia
Imports SW
Imports SL
Imports StrAuth
Imports NorsaNia
Imports StrExtensiones
Imports StrLib
Imports StrProduccion
Imports StrDbSchema
Imports StrText
Imports DorraLor
Imports DevExpress.XtraBars
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Grid
Imports StrGeneradorArchivos
Imports StrControles
Imports DevExpress.XtraGrid
Imports DrameZa


Namespace StrTrazabilidad
Partial Public Class FMatanzaPorcino
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Table name that is joined directly into each SQL string below, so it must hold a valid table
    ''' name before any handler that queries runs.
    ''' </summary>
    Dim _TablaMat As String


#Region "	EVENTOS"

#Region "FORMULARIO"
    ''' <summary>
    ''' Asks for a per-kg and a per-unit price for the current third party and batch and writes them
    ''' to all matching rows. If the user confirms it is service slaughter, it flags the rows,
    ''' totals weight and carcass count, and creates an MQ-series delivery note. Example: 10
    ''' carcasses weighing 850 kg at 0.12 per kg and 5 per unit give a base of 152, and 16% VAT
    ''' gives 24.32.
    ''' </summary>
    Private Sub BPrecio_Click(sender As System.Object, e As System.EventArgs) Handles BPrecio.Click
        Dim _PrecioPorKg As Double
        Dim _PrecioPorUd As Double

        Dim _pedido As String
        Dim _CadSql As String
        Dim _tercero As String
        Dim _Partida As String
        Dim _CodAlbaran As String
        Dim _NumAlbaran As Integer
        Dim _Fecha As Date
        Dim _CodMiBanco As String
        Dim _CodIva As String
        Dim _Sql As String
        Dim _CodTercero As String

        Dim _NumLinea As Integer

        Dim _InfoPesosCanales As String
        Dim _PesoTotalCanales As Double
        Dim _NumCanales2 As Decimal
        Dim _Dt As DataTable
        Dim _Row As DataRow
        Dim _Porc_IVA_Final As Double


        Try
            _pedido = ""
            _tercero = ""
            _Partida = ""

            ' A nonzero SoloVisualiza value marks a view-only user, so the handler returns before
            ' any prompt or write.
            If Extensiones.A_Integer(_ST.Core.ParametroConfiguracion("SoloVisualiza")) Then
                SW.Util.DarMensaje("No tiene permisos")
                Exit Sub
            End If

            _InfoPesosCanales = ""
            ' Fills the third party and batch by reference; a False result means there is no
            ' usable current batch, and nothing is asked or written.
            If Not DimeTerceroPartidaActual(_tercero, _Partida, _InfoPesosCanales) Then
                Exit Sub
            End If

            ' Filter reused by every UPDATE and SELECT below; doubling single quotes keeps
            ' third-party or batch codes that contain apostrophes inside the string literal.
            _CadSql = " COD_TERCERO = '" & Replace(_tercero, "'", "''") & "' AND PARTIDA='" & Replace(_Partida, "'", "''") & "' "

            ' Cancelling either price prompt exits before anything is written to the table.
            If Not SW.Util.StrInputBox("Precio maquila /KG:", _pedido, True, False, "", False, False, False, False) Then Exit Sub
            _PrecioPorKg = Extensiones.A_Double(_pedido)

            If Not SW.Util.StrInputBox("Precio maquila /UD:", _pedido, True, False, "", False, False, False, False) Then Exit Sub
            _PrecioPorUd = Extensiones.A_Double(_pedido)

            If MsgBox("PRECIOS DE MAQUILA A ASIGNAR:" & vbCrLf _
                      & "Precio/KG = " & _PrecioPorKg & vbCrLf _
                      & "Precio/UD = " & _PrecioPorUd,
                      MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

                ' Prices are stored before the service-slaughter question, so answering No below
                ' still leaves the new prices on the rows.
                Dim _NumReg As Integer = _Sesion.Db.EjecutarSql("UPDATE " & _TablaMat & " SET PRECIO_KG=" & _Sesion.Db.SQL.A_Numero(_PrecioPorKg) & ",PRECIO_UD=" & _Sesion.Db.SQL.A_Numero(_PrecioPorUd) & " WHERE " & _CadSql, False)
                SW.Util.DarMensaje(_NumReg & " REGISTROS ACTUALIZADOS")

                If MsgBox("¿ES MAQUILA?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                    'Si esta liquidada con la macro no se puede hacer.
                    Dim _Sql_a As String = "SELECT CH_ES_MAQUILA FROM " & _TablaMat & " WHERE " & _CadSql
                    ' Reads CH_ES_MAQUILA from the first row that matches the filter only; if it
                    ' is already set, the batch was liquidated before and an administrator code is
                    ' required to go on.
                    Dim _Valor As Object() = _Sesion.Db.DimeValorCampos(_Sql_a)
                    If _Valor IsNot Nothing AndAlso _Sesion.Db.A_Boolean(_Valor(0)) Then
                        ' The loop body exits on the first wrong or cancelled code, so it never
                        ' repeats; a correct code lets the flow continue past the loop.
                        While Not _ST.Core.ClaveAdministradorOK("LA PARTIDA YA TENÍA LIQUIDACION. INTRODUZCA EL CODIGO DE ADMINISTRADOR PARA LIQUIDARLA DE NUEVO", "")
                            Exit Sub
                        End While
                    End If

                    ' The VAT percentage is asked before the flag is stored, so a cancelled or
                    ' non-numeric answer leaves the flag untouched and no note half made.
                    Dim _IvaTexto As String = InputBox("% IVA en las maquilas:", , "16")
                    ' InputBox returns an empty string on cancel, which IsNumeric rejects, so
                    ' cancelling takes this exit too.
                    If Not IsNumeric(_IvaTexto) Then
                        SW.Util.DarMensaje("Cancelado")
                        Exit Sub
                    End If
                    _Porc_IVA_Final = CDbl(_IvaTexto)

                    _NumReg = _Sesion.Db.EjecutarSql("UPDATE " & _TablaMat & " SET CH_ES_MAQUILA=1 WHERE " & _CadSql, False)
                    SW.Util.DarMensaje(_NumReg & " REGISTROS")


                    ' SUM(NETO_MODIF) gives the total net weight and COUNT(ID) the number of
                    ' carcasses for the batch.
                    _Sql = "SELECT SUM(NETO_MODIF),COUNT(ID) FROM " & _TablaMat &
                            " WHERE " & _CadSql

                    _Dt = _Sesion.Db.DataTable(_Sql, Nothing, "Table", False)
                    _Row = Nothing
                    ' Both totals stay at zero when the query returns no table or no row, and then
                    ' neither delivery-note line is written.
                    _PesoTotalCanales = 0
                    _NumCanales2 = 0
                    If _Dt IsNot Nothing AndAlso _Dt.Rows.Count <> 0 Then
                        _Row = _Dt.Rows(0)
                        ' The weight is rounded through the weight display format before it is
                        ' used, so the cost and the weight line use the same rounded kilos.
                        _PesoTotalCanales = Extensiones.A_Double(Format(_Sesion.Db.A_Double(_Row(0)), _ST.Core.FormatoPeso))
                        _NumCanales2 = _Sesion.Db.A_Decimal(_Row(1))
                    End If

                    Dim _CosteMaquila As Double
                    ' Each part is rounded to the euro format on its own and then the two are
                    ' added: 10 × 5 = 50, then 850 × 0.12 = 102, so the base is 152.
                    _CosteMaquila = Extensiones.A_Double(Format(_NumCanales2 * _PrecioPorUd, Gl_FormatoEur))

                    _CosteMaquila = _CosteMaquila + Extensiones.A_Double(Format(_PesoTotalCanales * _PrecioPorKg, Gl_FormatoEur))

                    ' The VAT percentage was read before the service-slaughter flag was stored.


                    'Creo un albaran de maquila.
                    If True Then
                        'DEBO CREAR UN ALBARAN

                        '1- SIG.NUMERO DE MAQUILA. 
                        '2- COGER EL TIPO DE IVA.


                        'No pongo el código de empresa por que esta delegación tiene solo esos albaranes.

                        _Sql = "SELECT SIGES_CDNUMERO FROM " & _ST.Core.Empresa.Docs.TablaAlbVCab &
                               " WHERE" &
                               " SIGES_CDDELEGA='" & _ST.Core.Sistema.Empresa.Delegacion & "' AND SIGES_CDSERIE='MQ' AND SIGES_CDEJERCI='" &
                               Format(_ST.Core.DimeFecha(False), "yy") & "' ORDER BY SIGES_CDNUMERO DESC"

                        ' Sorting in descending order puts the highest MQ number for this
                        ' delegation and two-digit year in the first row, so the new number is
                        ' that value plus one. For example, 37 becomes 38, and the number is 1
                        ' when the series has no note yet.
                        Dim _row1 As Object() = _Sesion.Db.DimeValorCampos(_Sql)
                        If _row1 Is Nothing Then
                            _NumAlbaran = 1
                        Else
                            _NumAlbaran = _Sesion.Db.A_Integer(_row1(0)) + 1
                        End If

                        ' The third party's default type code becomes the bank or type code for
                        ' the header and the lines, and it is also passed in when the VAT regime
                        ' is looked up.
                        _CodMiBanco = _Sesion.Db.DimeValorCampo("SELECT COD_TIPO_DEFECTO FROM " & _ST.Core.Empresa.TablaTerceros & " WHERE COD_TERCERO='" & Replace(TCodTercero.Text, "'", "''") & "'")

                        'La fecha de la partida sería la del dia de la compra, pero el servicio lo presto este dia 
                        _Fecha = _ST.Core.DimeFecha(False)

                        _CodTercero = TCodTercero.Text

                        ' GrabarCabecera returns the code of the new header, and the UPDATE below
                        ' uses it as the COD_PEDIDO key.
                        _CodAlbaran = _ST.Core.Empresa.Docs.AlbV.GrabarCabecera("V", _CodTercero, "", _Fecha, _Fecha, _CodMiBanco, "",
                                                                                "", 0, False, "", "", "", "", False, "", 0, "", False,
                                                                                "", "", "", "", "", "", "", "", "", "", False,
                                                                                "", "", "", "", "", "", "", False, "", False)

                        'Line.                     
                        _CodIva = _ST.Core.Empresa.Terceros.DimeRegIva(True, _CodTercero, "", _CodMiBanco)


                        ' Sets series, number, fiscal year, closing date, base and VAT amount
                        ' (percentage × base / 100, e.g. 16 × 152 / 100 = 24.32) on the new
                        ' header. Lines are written only if this update touched a row.
                        If _Sesion.Db.EjecutarSql("UPDATE " & _ST.Core.Empresa.Docs.TablaAlbVCab & " SET FECHA_CIERRE=" & _Sesion.Db.SQL.A_Fecha(_ST.Core.DimeFecha(False), False) &
                                               ",SIGES_CDDELEGA='" & _ST.Core.Sistema.Empresa.Delegacion & "',SIGES_CDNUMERO=" & Format(_NumAlbaran) & ",SIGES_CDSERIE='MQ',SIGES_CDEJERCI='" & Format(_ST.Core.DimeFecha(False), "yy") &
                                               "',IMPORTE_BASE=" & _Sesion.Db.SQL.A_Numero(_CosteMaquila) &
                                               ",CUOTA_IVA=" & _Sesion.Db.SQL.A_Numero(_Porc_IVA_Final * _CosteMaquila / 100) &
                                               " WHERE COD_PEDIDO='" & _CodAlbaran & "'", False) <> 0 Then

                            ' The weight line records quantity 1, the total kilos and the price
                            ' per kilo, and it needs both a weight and a per-kg price above zero.
                            If _PesoTotalCanales > 0 And _PrecioPorKg > 0 Then 'No pongo num-canales>cero por que seguramente van a existir varios canales por tener pesos diferentes
                                _NumLinea = 1

                                _ST.Core.Empresa.Docs.AlbV.GrabarLinea(_CodAlbaran, _Fecha, "MQ", _CodTercero, "", _CodMiBanco, _CodIva, 1, _PesoTotalCanales, _PrecioPorKg, 1, _PesoTotalCanales, 0, 0, "VARIOS", "", "MAQUILA POR PESO", False, _NumLinea, "", "")

                            End If
                            'Num canales en maq/ud y coste aprte.
                            If _NumCanales2 > 0 And _PrecioPorUd > 0 Then
                                ' This line gets number 2 after a weight line; when the weight
                                ' line was skipped, _NumLinea still holds the Integer default 0,
                                ' so this line becomes number 1.
                                _NumLinea += 1

                                _ST.Core.Empresa.Docs.AlbV.GrabarLinea(_CodAlbaran, _Fecha, "MQ_UD", TCodTercero.Text, "", _CodMiBanco, _CodIva, _NumCanales2, 0, _PrecioPorUd, _NumCanales2, 0, 0, 0, "VARIOS", "", "MAQUILA POR UDS", False, _NumLinea, "", "")
                            End If


                            ' Shows the series and the number that were just assigned to the
                            ' header.
                            MsgBox("GRABADO EL ALBARAN:   MQ~" & _NumAlbaran)
                        End If
                    End If


                End If
            Else
                SW.Util.DarMensaje("Cancelado")

            End If

        Catch err As Exception
            SW.Util.MostrarError(err, "")
        Finally
            ' Runs on every path, including the early Exit Sub calls inside the Try, so the wait
            ' cursor never stays on.
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Writes the chosen date into the matching text box; the end-date button below does the same
    ''' for its own box.
    ''' </summary>
    Private Sub BFechaTransfIni_Click(sender As System.Object, e As System.EventArgs) Handles BFechaTransfIni.Click
        SW.Util.MostrarCalendario(TFechaTransfIni, "")
    End Sub

    Private Sub BFechaTransfFin_Click(sender As System.Object, e As System.EventArgs) Handles BFechaTransfFin.Click
        SW.Util.MostrarCalendario(TFechaTransfFin, "")
    End Sub


#Region "	CAMBIO CANAL"

#Region "DEFINICION DE RANGOS 29,04,2021, Abato estos eventos y hago los cambios de Peso y el menu de puliticas para que use los parametros de la empresa con fechas de validez"
    ''' <summary>
    ''' Shows the over-weight and under-weight article change types in a grid from the session
    ''' database, ordered by type code.
    ''' </summary>
    Private Sub MeEvdebexCambioPeso_Click(sender As System.Object, e As System.EventArgs) Handles MeEvdebexCambioPeso.Click

        Dim _sql As String
        Dim _FGrd As FGrDatos

        Try
            _sql = "SELECT TIPO_CAMBIO_ART,DESCRIPCION FROM TB_MATANZA_CAMBIO_EVDEBEX ORDER BY TIPO_CAMBIO_ART"

            _FGrd = New FGrDatos
            _FGrd.MostrarLista(_Sesion.Db, _sql, "Tipos de cambio de artículo por exceso o defecto de peso", True, True, True, False, True, Nothing)


        Catch err As Exception
            SW.Util.MostrarError(err, "")
        End Try
    End Sub


#End Region

    ''' <summary>
    ''' Opens the menu at the mouse position on the button; the print button below works the same
    ''' way with its own menu.
    ''' </summary>
    Private Sub BIncidencias_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles BIncidencias.MouseDown
        Try
            SW.Form.Control.__Menu.__PopUp(BIncidencias, MeIncidencias, e.X, e.Y)

        Catch err As Exception
            SW.Util.MostrarError(err, "")
        End Try
    End Sub

    Private Sub BImprimirMenu_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles BImprimirMenu.MouseDown
        Try
            SW.Form.Control.__Menu.__PopUp(BImprimirMenu, MeImprimir, e.X, e.Y)

        Catch err As Exception
            SW.Util.MostrarError(err, "")
        End Try
    End Sub

    ''' <summary>
    ''' Passes "MT" as the batch type, and the grid is cleared only when choosing the data source
    ''' succeeds.
    ''' </summary>
    Private Sub MeSelTabla_Click(sender As System.Object, e As System.EventArgs) Handles MeSelTabla.Click
        Dim _TipoPartidas As String

        Try
            _TipoPartidas = "MT"

            If SeleccionarOrigenDatos(_TipoPartidas) Then
                Vaciar()
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Changes the third party of the selected rows after checking that the code has a name. The
    ''' matching receiving elements get the new PROVEEDOR only when the slaughter table update
    ''' changed at least one row.
    ''' </summary>
    Private Sub MeSeleccionCambiar_0_Click(sender As System.Object, e As System.EventArgs) Handles MeSeleccionCambiar_0.Click
        Dim _CodTercero As String
        Dim _cont As Integer

        Try
            If Extensiones.A_Integer(_ST.Core.ParametroConfiguracion("SoloVisualiza")) Then
                SW.Util.DarMensaje("No tiene permisos")
                Exit Sub
            End If

            If PuedoCambiarSeleccion() Then
                _CodTercero = InputBox("Código tercero:")
                If Not _CodTercero = "" Then
                    If Not _ST.Core.Empresa.Terceros.DimeNombre(_CodTercero) = "" Then
                        _cont = StrT.Datos.CambiarSeleccion(Seleccion, _TablaMat, "COD_TERCERO", "", True, _CodTercero, "", "ID", LInfo)

                        If _cont > 0 Then
                            StrT.Datos.CambiarSeleccion(Seleccion, "ELEM_RECEPCION", "PROVEEDOR", "", False, _CodTercero, "", "ID", LInfo)
                        End If
                    Else
                        MsgBox(_CodTercero & " incorrecto")
                    End If
                End If
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when the selection is not liquidated, or when it is liquidated and the user is
    ''' an administrator. In every other case, including an exception, it ends without a Return and
    ''' so gives the Boolean default of False.
    ''' </summary>
    Private Function PuedoCambiarSeleccion() As Boolean

        Try
            If SeleccionEstaLiquidada() Then
                If _ST.Core.Sistema.EsAdministrador(True, "") Then
                    Return True
                Else
                    MsgBox("Sólo el usuario STR puede realizar cambios a elementos liquidados")
                End If
            Else
                Return True
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' The new article code must resolve to a name, otherwise no row is changed.
    ''' </summary>
    Private Sub MeSeleccionCambiar_1_Click(sender As System.Object, e As System.EventArgs) Handles MeSeleccionCambiar_1.Click
        Dim _CodArticulo As String

        Try
            If Extensiones.A_Integer(_ST.Core.ParametroConfiguracion("SoloVisualiza")) Then
                SW.Util.DarMensaje("No tiene permisos")
                Exit Sub
            End If

            If PuedoCambiarSeleccion() Then
                _CodArticulo = InputBox("Nuevo código de artículo:")
                If Not _CodArticulo = "" Then
                    If Not _ST.Core.Empresa.Articulos.DimeNombre(_CodArticulo) = "" Then
                        Dim _cont = StrT.Datos.CambiarSeleccion(Seleccion, _TablaMat, "COD_ARTICULO", "", True, "", _CodArticulo, "ID", LInfo)
                    Else
                        MsgBox(_CodArticulo & " es incorrecto")
                    End If
                End If
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' An empty or invalid date from the calendar fails IsDate, so nothing changes. A valid date is
    ''' turned into the current culture's short date format before it is confirmed and stored.
    ''' </summary>
    Private Sub MeSeleccionCambiar_2_Click(sender As System.Object, e As System.EventArgs) Handles MeSeleccionCambiar_2.Click
        Dim _Fecha As String

        Try
            If Extensiones.A_Integer(_ST.Core.ParametroConfiguracion("SoloVisualiza")) Then
                SW.Util.DarMensaje("No tiene permisos")
                Exit Sub
            End If

            If PuedoCambiarSeleccion() Then

                _Fecha = ""
                SW.Util.MostrarCalendario(Nothing, _Fecha)
                If IsDate(_Fecha) Then
                    _Fecha = Format(CDate(_Fecha), "d")
                    If (MsgBox("Está seguro de que desea asignar la fecha: " & _Fecha, MsgBoxStyle.YesNo) = MsgBoxResult.Yes) Then
                        StrT.Datos.CambiarSeleccion(Seleccion, _TablaMat, "FECHA", "", True, _Fecha, "", "ID", LInfo)
                    End If
                End If
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub MeSeleccionCambiar_3_Click(sender As System.Object, e As System.EventArgs) Handles MeSeleccionCambiar_3.Click
        Dim _Partida As String

        Try
            If Extensiones.A_Integer(_ST.Core.ParametroConfiguracion("SoloVisualiza")) Then
                SW.Util.DarMensaje("No tiene permisos")
                Exit Sub
            End If

            ' This is the only selection handler that checks for an empty selection itself before
            ' prompting.
            If Seleccion Is Nothing OrElse Seleccion.Rows.Count = 0 Then
                SW.Util.DarMensaje("No hay seleccion")
            Else
                If PuedoCambiarSeleccion() Then
                    _Partida = InputBox("Nueva partida:")
                    If Not _Partida = "" Then
                        ' Receiving elements get the new PARTIDAT only when the slaughter table
                        ' update changed rows, which keeps the two tables consistent.
                        Dim _cont = StrT.Datos.CambiarSeleccion(Seleccion, _TablaMat, "PARTIDA", "", True, "", _Partida, "ID", LInfo)
                        'Enero 2023. Aquí tambien va a tener que cambiar en la tabla de elemenots de recepcion, describiendo cuales eran las anteriores.
                        If _cont > 0 Then
                            StrT.Datos.CambiarSeleccion(Seleccion, "ELEM_RECEPCION", "PARTIDAT", "", False, _Partida, "", "ID", LInfo)
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub MeSeleccionCambiar_4_Click(sender As System.Object, e As System.EventArgs) Handles MeSeleccionCambiar_4.Click
        Dim _Tara As String

        Try
            If Extensiones.A_Integer(_ST.Core.ParametroConfiguracion("SoloVisualiza")) Then
                SW.Util.DarMensaje("No tiene permisos")
                Exit Sub
            End If

            If PuedoCambiarSeleccion() Then
                _Tara = InputBox("Nueva TARA para los elementos seleccionados:")
                ' IsNumeric rejects both a cancelled prompt, which returns an empty string, and
                ' text input, so only a numeric tare is written.
                If IsNumeric(_Tara) Then
                    StrT.Datos.CambiarSeleccion(Seleccion, _TablaMat, "TARA", "", True, "", _Tara, "ID", LInfo)
                End If
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Lists every range line, grouped by change type and ordered by line within each type.
    ''' </summary>
    Private Sub MeRangosEvdebex_Click(sender As System.Object, e As System.EventArgs) Handles MeRangosEvdebex.Click
        Dim _sql As String
        Dim _FGrd As FGrDatos

        Try
            _sql = "SELECT * FROM TB_MATANZA_CAMBIO_LIN ORDER BY TIPO_CAMBIO_ART,LINEA"

            _FGrd = New FGrDatos
            _FGrd.MostrarLista(_Sesion.Db, _sql, "DEFINICION DE RANGOS", True, True, True, False, True, Nothing)


        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
#End Region

    Private Sub MeMoverTabla_Click(sender As System.Object, e As System.EventArgs) Handles MeMoverTabla.Click
        Dim _CodPartida As String
        Dim _Row As DataRow

        Try
            ' Only administrators reach this code; the grid is then refilled.
            If _ST.Core.Sistema.EsAdministrador(False, "") Then

                For Each _Row In Seleccion.Rows
                    _CodPartida = _Row(0).ToString
                Next

                RellenaLV()
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BBorrar_Click(sender As System.Object, e As System.EventArgs) Handles BBorrar.Click
        Dim _Row As DataRow
        Dim _CodPartida As String

        Try
            If Extensiones.A_Integer(_ST.Core.ParametroConfiguracion("SoloVisualiza")) Then
                SW.Util.DarMensaje("No tiene permisos")
                Exit Sub
            End If

            ' Acts on the grid's current row rather than on the whole selection; the row's first
            ' column holds the ID that is passed to BorrarRegistro.
            _Row = _StrGrid.FilaActual
            If _Row Is Nothing Then
                SW.Util.DarMensaje("Seleccione !!!")
            Else
                If PuedoCambiarSeleccion() Then
                    _CodPartida = _Row(0).ToString
                    If MsgBox("¿Está seguro de que desea borrar el elemento " & _CodPartida & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        ' The grid is refilled only when the delete reports success, so a failed
                        ' delete leaves the row visible.
                        If ClMatanzaPorcino.BorrarRegistro(_CodPartida, _TablaMat) Then
                            SW.Util.DarMensaje("Borrado " & _CodPartida)
                            RellenaLV()
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub MeDatosTercero_Click(sender As System.Object, e As System.EventArgs) Handles MeDatosTercero.Click
        Dim _Row As DataRow
        Dim _CodPartida As String
        Dim _Sql As String
        Dim _CodTercero As String

        Try
            _Row = _StrGrid.FilaActual
            If _Row IsNot Nothing Then
                _CodPartida = _Row(0).ToString
                If _CodPartida <> "" Then
                    ' Looks up the third party by the row's ID. A missing row, an empty ID or an
                    ' empty third party all fall through to the prompt after the If block.
                    _Sql = "SELECT COD_TERCERO FROM " & _TablaMat & " WHERE ID='" & Replace(_CodPartida, "'", "''") & "'"
                    _CodTercero = _Sesion.Db.DimeValorCampo(_Sql)
                    If _CodTercero <> "" Then
                        StrT.Datos.Terceros.MostrarDatosMatanza(_CodTercero)

                        Exit Sub
                    End If
                End If
            End If
            MsgBox("Seleccione una partida")

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
#End Region

#End Region

End Class
End Namespace
