' Point-of-sale form logic for building and editing a sales ticket. On load it reads configuration
' parameters into form-level fields and creates the grid manager `_StrGrLineas`. The ticket lines
' live in `_DtLineas`, which `CalculaDtLineas` builds from the invoice line table. `LineaCalcular`
' and `BorrarLinea` change rows, push the table back into the grid, and `CalcularTotales` sums the
' amounts and sends the total to the customer display. Line entry is enabled only after
' `ColocarCliente` resolves a customer, and `Vaciar` resets everything, including `EditandoTicket`
' and `HayCambios`.
Imports CalriRia
Imports StrTrazabilidad
Imports DorraLor
Imports StrExtensiones
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid
Imports SW.Util
Imports SW.Form.Control

Namespace StrTrazabilidad
Partial Public Class FTpv
    Inherits System.Windows.Forms.Form

    'CONFIGURACION DEL TPV
    Private cd As String 'Cadena que esta sobre el visor

#Region "Inicializar"
    ''' <summary>
    ''' Any exception jumps to `MostrarError`, so a failure part way through leaves every later
    ''' setting, the reference buttons and the grid manager unset. The other methods rely on
    ''' `_StrGrLineas` existing, so this handler must finish first.
    ''' </summary>
    Private Sub FTpv_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            LTicketTpv.Text = ""


            'CONFIGURACION
            _TPV_ClienteGenerico = _ST.Core.ParametroConfiguracion("TPV_ClienteGenerico")
            ' An empty parameter falls back to "0000" as the generic customer code shown on
            ' `BGen`.
            If _TPV_ClienteGenerico = "" Then _TPV_ClienteGenerico = "0000"
            _TPV_IvaIncluido = _ST.Core.ParametroConfiguracion("TPV_IvaIncluido").A_Boolean
            BGen.Text = _TPV_ClienteGenerico

            _ST.Core.Sistema.TiposOperacion.WinRellenaCombo(CoTipoOperacionVenta, False, False)
            _TipoTerceroDefecto = _ST.Core.ParametroConfiguracion("TPV_TipoTercero")
            LTipoTercero.Text = _TipoTerceroDefecto

            _TPV_SerieFras = _ST.Core.ParametroConfiguracion("TPV_SerieFras")
            _TPV_SerieFrasGen = _ST.Core.ParametroConfiguracion("TPV_SerieFrasGen")
            _TPV_FmtImpresionGen = _ST.Core.ParametroConfiguracion("TPV_FmtImpresionGen")
            _TPV_FmtImpresion = _ST.Core.ParametroConfiguracion("TPV_FmtImpresion")
            _TPV_VisorPuerto = _ST.Core.ParametroConfiguracion("TPV_VisorPuerto").A_Integer
            _TPV_VisorConfPuerto = _ST.Core.ParametroConfiguracion("TPV_VisorConfPuerto")
            _TPV_VisorLongCadena = _ST.Core.ParametroConfiguracion("TPV_VisorLongCadena").A_Integer
            ' Any non-zero integer in `TPV_MoverAlmacenPT` counts as true.
            _TPV_MoverAlmacenPT = (_ST.Core.ParametroConfiguracion("TPV_MoverAlmacenPT").A_Integer <> 0)
            ' When `TPV_Albaran` is true, the delivery-note box is forced on and locked so the
            ' user cannot clear it. Otherwise the box keeps its designer state.
            If _ST.Core.ParametroConfiguracion("TPV_Albaran").A_Boolean = True Then
                ChAlbaran.Checked = True
                ChAlbaran.Enabled = False
            End If

            'REFERENCIAS SIMULADAS
            Dim Ref1 As String = _ST.Core.ParametroConfiguracion("TPV_Referencia_01")
            Dim Ref2 As String = _ST.Core.ParametroConfiguracion("TPV_Referencia_02")
            Dim Ref3 As String = _ST.Core.ParametroConfiguracion("TPV_Referencia_03")
            Dim Ref4 As String = _ST.Core.ParametroConfiguracion("TPV_Referencia_04")
            Dim Cad As String
            Dim Desc As String
            ' Each configured shortcut reference shows its button with the code and the article
            ' name on two lines (CR LF), and keeps the bare code in `Tag`. An empty parameter
            ' leaves that button as designed.
            If Ref1 <> "" Then
                Desc = _ST.Core.Empresa.Articulos.DimeNombre(Ref1)
                BRef1.Visible = True
                BRef1.Text = Ref1 & ChrW(13) & ChrW(10) & Desc
                BRef1.Tag = Ref1
            End If
            If Ref2 <> "" Then
                Desc = _ST.Core.Empresa.Articulos.DimeNombre(Ref2)
                BRef2.Visible = True
                BRef2.Text = Ref2 & ChrW(13) & ChrW(10) & Desc
                BRef2.Tag = Ref2
            End If
            If Ref3 <> "" Then
                Desc = _ST.Core.Empresa.Articulos.DimeNombre(Ref3)
                BRef3.Visible = True
                BRef3.Text = Ref3 & ChrW(13) & ChrW(10) & Desc
                BRef3.Tag = Ref3
            End If
            If Ref4 <> "" Then
                Desc = _ST.Core.Empresa.Articulos.DimeNombre(Ref4)
                BRef4.Visible = True
                BRef4.Text = Ref4 & ChrW(13) & ChrW(10) & Desc
                BRef4.Tag = Ref4
            End If


            'CONTROL DE ACCESO A CAJA Y TPV
            _TPV_CodCaja = _ST.Core.ParametroConfiguracion("TPV_NumeroCaja")
            ' Without a configured register number the form uses "001".
            If _TPV_CodCaja = "" Then _TPV_CodCaja = "001"
            LCaja.Text = _TPV_CodCaja
            If LTipoTercero.Text = "" Then
            End If

            'TARJETAS
            Cad = "SELECT COD_M_PAGO,NOMBRE FROM TB_MEDIOS_PAGO WHERE CH_TARJETA=1 ORDER BY COD_M_PAGO DESC"
            _Sesion.Db.Combo_Rellenar(Cad, CoTarjeta, 5, False)
            If CoTarjeta.Items.Count > 0 Then CoTarjeta.SelectedIndex = 0

            'GRID LINEAS
            _StrGrLineas = New XtraGridManager(GrLineas, _Sesion.Db, "StrT_TPV_Lin", "", "")
            _StrGrLineas.GridV.OptionsView.ShowGroupPanel = False

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub
#End Region

#Region "Borrar linea"
    Private Sub BBorrarLinea_Click(sender As Object, e As EventArgs) Handles BBorrarLinea.Click
        Try
            'DA ERROR DE INDICE SI NO SE HA SELECCIONADO UNA LINEA PARA BORRAR DEL GRID
            Dim Dr As DataRow = _StrGrLineas.FilaActual
            If Dr Is Nothing Then
                MsgBox("SELECCIONE ANTES LA LINEA A BORRAR")
            Else
                ' "Línea" is the alias `CalculaDtLineas` gives to `NUM_LINEA`, so the value is the
                ' 1-based position used by `BorrarLinea`.
                Dim NumL As Integer = _Sesion.Db.A_Integer(Dr("Línea"))
                BorrarLinea(NumL, True)
            End If
            TReferencia.Focus()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' `Linea` is a 1-based position, so row `Linea - 1` is removed. The result is True after a
    ''' removal or when no table exists. It is False when the user cancels, the number is out of
    ''' range, or an exception occurs.
    ''' </summary>
    Private Function BorrarLinea(Linea As Integer, Optional PedirConfirmacion As Boolean = False) As Boolean
        Try
            Dim res As String
            Dim I As Integer
            ' With no lines table nothing is removed, but the change flag and totals are still
            ' refreshed and True is returned.
            If _DtLineas Is Nothing Then
                MsgBox("No está creado el datatable de líneas")
                HayCambios = True
                CalcularTotales()
                Return True
            End If
            If Linea > 0 And Linea <= _DtLineas.Rows.Count Then
                If PedirConfirmacion Then
                    ' The delete goes ahead only if the user types BL, in either case because of
                    ' `UCase`. Any other answer, including cancelling the box, keeps the line.
                    res = InputBox("¿ESTA SEGURO DE QUE DESEA BORRAR LA LÍNEA " & Linea & "? (BL)")
                    If UCase(res) <> "BL" Then
                        DarMensaje("NO BORRADO")
                        Exit Function
                    End If
                End If
                _DtLineas.Rows.RemoveAt(Linea - 1)

                'RENUMERAR LINEAS
                For Each Dr7 As DataRow In _DtLineas.Rows
                    I += 1
                    Dr7(0) = I
                Next

                'Si llegamos hasta aquí metemos la línea en la lista
                _StrGrLineas.RellenaLista(_DtLineas.DataSet)

                'Se han producido cambios en el documento??
                HayCambios = True

                CalcularTotales()
                Return True
            Else
                MsgBox("LINEA A BORRAR INCORRECTA:" & Linea)
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
#End Region

#Region "Calcular totales"
    ''' <summary>
    ''' Sums the base, VAT and total columns over every row and shows them in the company currency
    ''' format. It also builds the text for the customer display.
    ''' </summary>
    Private Function CalcularTotales() As Boolean
        Try
            Dim Base As Double = 0
            Dim Iva As Double = 0
            Dim Total As Double = 0
            Dim NuevoTickets As String = ""
            ' The blanks set here are overwritten below by zeros in currency format. Only the
            ' display text differs, reading "Nuevo ticket".
            If _DtLineas Is Nothing Then
                LBase.Text = ""
                LIva.Text = ""
                LImporteTotal.Text = ""
                NuevoTickets = "Nuevo ticket"
            Else
                For Each Dr As DataRow In _DtLineas.Rows
                    Base += _Sesion.Db.A_Double(Dr("BaseImponible"))
                    Iva += _Sesion.Db.A_Double(Dr("ImporteIva"))
                    Total += _Sesion.Db.A_Double(Dr("ImporteConIva"))
                Next
            End If
            LBase.Text = Format(Base, _ST.Core.Empresa.FormatoMoneda)
            LIva.Text = Format(Iva, _ST.Core.Empresa.FormatoMoneda)
            LImporteTotal.Text = Format(Total, _ST.Core.Empresa.FormatoMoneda)
            If NuevoTickets = "" Then
                ' The display text is "TOTAL..." followed by the formatted total run through
                ' `STR_PonEspacios` with length 11, plus a trailing space.
                NuevoTickets = "TOTAL..." & LImporteTotal.Text.STR_PonEspacios(11, True, False) & " "
            End If
            ' `cd` holds the last text sent, so the serial display is written only when the text
            ' changes. `cd` is updated even if the send fails.
            If cd <> NuevoTickets Then
                VisorMandarLinea(NuevoTickets)
                cd = NuevoTickets
            End If

            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
#End Region

#Region "Vaciar documento"
    ''' <summary>
    ''' Resets the form for a new ticket. `_DtLineas` is dropped before `CalcularTotales` so the
    ''' totals show zero and the display reads "Nuevo ticket".
    ''' </summary>
    Private Function Vaciar() As Boolean
        Try
            TEntregado.Text = ""
            TObservaciones.Text = ""
            _StrGrLineas.VaciarLista()
            _DtLineas = Nothing
            CalcularTotales()

            RaContado.Checked = False
            RaTarjeta.Checked = False
            RaPendiente.Checked = False

            FrTarjeta.Visible = False
            FrUltimaLinea.Visible = False
            TUds.Text = "1"


            TCodigoCliente.Text = ""
            LCentro.Text = ""
            ' The operation type combo goes back to the company's default sales VAT regime until a
            ' customer sets its own.
            SW.Form.Control.Combo.Situar(CoTipoOperacionVenta, _ST.Core.Sistema.Empresa.RegIvaVenta)
            LClienteOk.Text = ""
            LNombreCliente.Text = ""
            LNombreCentro.Text = ""

            LTipoTercero.Text = _TipoTerceroDefecto
            EditandoTicket = ""
            HayCambios = False
            LFactura.Text = ""
            FrCliente.Enabled = True
            FrCodigos.Enabled = True
            FrResumen.Enabled = True
            LTicketTpv.Text = ""

            TCodigoCliente.Focus()
            ' `TCodigoCliente` was just emptied, so `ColocarCliente` clears the customer labels,
            ' disables line entry and returns without querying.
            ColocarCliente() 'Comprueba si hay alguno por defecto
            DarMensaje("Nuevo ticket")
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
#End Region

#Region "Lineas del documento"
    ''' <summary>
    ''' The column aliases are the names the rest of the form reads, such as "Línea",
    ''' "BaseImponible", "ImporteIva", "ImporteConIva", "%iva" and "CodIva". Single quotes in the
    ''' invoice code are doubled before it goes into the SQL text.
    ''' </summary>
    Private Function CalculaDtLineas(Optional CodFactura As String = "") As Boolean
        Dim Cad As String = "SELECT NUM_LINEA Línea,CODIGO Código,CAST(OBSERVACION AS VARCHAR) Referencia"
        Cad &= ",UD Cantidad,PRECIO_DIVISA Precio,PRECIO_DIV_II PrecioConIva"
        Cad &= ",IMPORTE_BASE BaseImponible,CUOTA_IVA ImporteIva,P_IVA [%iva]"
        Cad &= ",IMPORTE_DIV_II ImporteConIva,CodIva"
        ' "Ticket" drops the first two characters of `OBSERVACION`. For example, "T-000123"
        ' becomes "000123".
        Cad &= ",RIGHT(CAST(OBSERVACION AS VARCHAR),LEN(CAST(OBSERVACION AS VARCHAR))-2) Ticket"
        Cad = Cad & ",KG Kg,CONCEPTO Concepto,'' Id FROM " & TablaFraVLin
        If CodFactura <> "" Then
            Cad = Cad & " WHERE COD_FACTURA='" & Replace(CodFactura, "'", "''") & "'"
        Else
            ' With no invoice code the query filters on the literal `{{NUEVO}}`, which gives the
            ' table its column layout for a new ticket.
            Cad &= " WHERE COD_FACTURA='{{NUEVO}}'"
        End If
        Cad &= " ORDER BY NUM_LINEA"
        _DtLineas = _Sesion.Db.DataTable(Cad, Nothing, "Table", False)
    End Function

    ''' <summary>
    ''' Loads an existing invoice. It clears the form, restores the customer from the invoice
    ''' header, then loads its lines into the grid and recomputes totals. It returns False only when
    ''' the grid manager does not exist or an exception occurs.
    ''' </summary>
    Private Function RellenaDatos(CodFactura As String) As Boolean
        Try
            Vaciar()
            If _StrGrLineas Is Nothing Then Return False
            Dim Cad As String = "SELECT COD_TERCERO FROM " & TablaFraVCab & " WHERE COD_FACTURA='" & Replace(CodFactura, "'", "''") & "'"
            Dim Cad1() As Object = _Sesion.Db.DimeValorCampos(Cad)
            If Cad1 IsNot Nothing Then
                TCodigoCliente.Text = Cad1(0).ToString
                ' `EditandoTicket` is set before `ColocarCliente` runs so that call already sees a
                ' ticket being edited. If the customer has several centres, the user is asked to
                ' pick one here.
                EditandoTicket = CodFactura
                ColocarCliente()
            End If
            CalculaDtLineas(CodFactura)
            ' A grid error message is shown only when filling fails and the manager recorded an
            ' exception.
            If Not _StrGrLineas.RellenaLista(_DtLineas.DataSet) AndAlso _StrGrLineas.ErrorEx IsNot Nothing Then MsgBox(_StrGrLineas.ErrorEx.ToString)
            CalcularTotales()
            EditandoTicket = CodFactura
            LFactura.Text = CodFactura
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
#End Region

#Region "Visor"
    ''' <summary>
    ''' The line is sent only when a display port above zero, a positive length and non-empty text
    ''' are all present. The text is first passed through `STR_PonEspacios` with the configured
    ''' length. The result is the serial send's result, or False when nothing is sent or an error
    ''' occurs.
    ''' </summary>
    Private Function VisorMandarLinea(Linea As String) As Boolean
        Try
            If _TPV_VisorPuerto > 0 And Linea <> "" And _TPV_VisorLongCadena > 0 Then
                Linea = Linea.STR_PonEspacios(_TPV_VisorLongCadena, False, False)
                Return _ST.Core.Herramientas.PuertoSerie.Enviar(_TPV_VisorPuerto, _TPV_VisorConfPuerto, Linea, False, "", False, Nothing)
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
#End Region

#Region "Abrir cajon"
    ''' <summary>
    ''' Returns True whenever `CajonCadena` is not empty. It returns False when it is empty or an
    ''' error occurs.
    ''' </summary>
    Private Function AbrirCajon() As Boolean
        Try
            If CajonCadena <> "" Then
                If CajonPuerto = 0 Then
                    'USB
                Else
                    'RS232
                End If
                Return True
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
#End Region

#Region "Mensaje error ticket"
    ''' <summary>
    ''' Beeps three times, shows the message, then beeps twice more. It returns the default False.
    ''' </summary>
    Private Function DarMensajeConfigIncorrecta() As Boolean
        Beep()
        Beep()
        Beep()
        MsgBox("CONFIGURACION INCORRECTA" & vbCrLf & "MARCAR TICKET + CON IMPORTE")
        Beep()
        Beep()
    End Function
#End Region

#Region "Poner Cliente"
    ''' <summary>
    ''' Clears the customer labels and disables line entry first, so every early exit leaves lines
    ''' blocked. It returns False for an empty code, an unknown customer or an error, and True once
    ''' the customer is resolved and line entry is enabled again.
    ''' </summary>
    Private Function ColocarCliente() As Boolean
        Try
            Dim DrTerc() As DataRow
            Dim Pr As String
            Dim NV As String
            Dim CVal As Boolean
            Dim Dr As Object()
            Dim Cp As String
            Dim RegIva As String
            Dim Cn As String
            Dim Cad As String
            Dim CodC As String
            Dim CP2 As String
            Dim NumCentros As Integer
            Dim NomTabla As String
            LNombreCliente.Text = ""
            LCentro.Text = ""
            LNombreCentro.Text = ""
            LFormaPago.Text = ""
            LClienteOk.Text = ""
            PermitirLineas(False)

            Dim CodT As String = TCodigoCliente.Text
            If CodT = "" Then Exit Function
            CodPostal = ""
            Pr = "SELECT NOMBRE,COD_TIPO_DEFECTO,CDPOSTAL FROM " & _ST.Core.Empresa.TablaTerceros & " WHERE COD_TERCERO='" & Replace(CodT, "'", "''") & "'"
            Dim Cad1() As Object = _Sesion.Db.DimeValorCampos(Pr)
            If Cad1 Is Nothing Then
                Return False
            End If

            LNombreCliente.Text = Cad1(0).ToString

            ' An empty third-party type takes the customer's default type. `CVal` is True only
            ' when that default matches the type in use.
            If LTipoTercero.Text = "" Then LTipoTercero.Text = Cad1(1).ToString
            CodPostal = Cad1(2).ToString
            If Cad1(1).ToString = LTipoTercero.Text Then
                CVal = True
            End If
            ' `NV` filters centres by both customer and third-party type and is reused by every
            ' centre query below.
            NV = "COD_TERCERO='" & Replace(CodT, "'", "''") & "' AND COD_TIPO='" & LTipoTercero.Text & "'"



            'AHORA COMPROBAMOS CENTROS
            Cad = "SELECT COUNT(COD_CENTRO) FROM " & _ST.Core.Empresa.TablaCentros & " WHERE " & NV
            Cad1 = _Sesion.Db.DimeValorCampos(Cad)
            If Cad1 IsNot Nothing Then
                NumCentros = _Sesion.Db.A_Integer(Cad1(0))
            End If
            ' No centres leaves the centre blank. Exactly one is filled in automatically. Several
            ' open a selection screen.
            If NumCentros = 0 Then
                If CVal Then 'Hay cliente validado pero sin centros
                End If
            ElseIf NumCentros = 1 Then
                Cad = "SELECT COD_CENTRO,NOMBRE,CDPOSTAL FROM " & _ST.Core.Empresa.TablaCentros & " WHERE " & NV
                Cad1 = _Sesion.Db.DimeValorCampos(Cad)
                If Cad1 Is Nothing Then
                    MsgBox("NO ENCUENTRO EL CENTRO")
                Else
                    LCentro.Text = Cad1(0).ToString
                    LNombreCentro.Text = Cad1(1).ToString
                    CP2 = Cad1(2).ToString
                    ' A centre postcode replaces the customer's only when it is not empty. For
                    ' example, customer 28001 with centre 28500 gives 28500, while a centre with a
                    ' blank postcode keeps 28001.
                    If CP2 <> "" Then CodPostal = CP2
                End If
            Else
                Pr = "SELECT COD_CENTRO,NOMBRE FROM " & _ST.Core.Empresa.TablaCentros & " WHERE " & NV & " ORDER BY NOMBRE"
                ' If the user picks nothing, the returned code is empty. The centre then stays
                ' blank and the VAT regime below is looked up without a centre.
                CodC = _Sesion.Db.WPantalla_SeleccionarUnDato(Pr, "SELECCIONE CENTRO", "")
                If CodC <> "" Then
                    Cad = "SELECT COD_CENTRO,NOMBRE,CDPOSTAL FROM " & _ST.Core.Empresa.TablaCentros & " WHERE " & NV & " AND COD_CENTRO='" & Replace(CodC, "'", "''") & "'"
                    Cad1 = _Sesion.Db.DimeValorCampos(Cad)
                    If Cad1 Is Nothing Then
                        MsgBox("NO ENCUENTRO EL CENTRO:" & CodC)
                    Else
                        LCentro.Text = Cad1(0).ToString
                        LNombreCentro.Text = Cad1(1).ToString
                        CP2 = Cad1(2).ToString
                        If CP2 <> "" Then CodPostal = CP2
                    End If
                End If
            End If

            ' The VAT regime depends on customer, centre and type, and positions the operation
            ' combo. `LineaCalcular` reads the regime from that combo, so later line amounts use
            ' it.
            RegIva = _ST.Core.Empresa.Terceros.DimeRegIva(False, CodT, LCentro.Text, LTipoTercero.Text)
            SW.Form.Control.Combo.Situar(CoTipoOperacionVenta, RegIva)
            Cn = ""
            Dr = _ST.Core.Empresa.Centros.DimeDatosTerceroC(LTipoTercero.Text, CodT, LCentro.Text, "", "", "FORMA_PAGO")
            If Not Dr Is Nothing Then Cn = Dr(0).ToString
            LFormaPago.Text = Cn
            LClienteOk.Text = "OK"
            If CodPostal = "" And EditandoTicket = "" Then
            End If
            ToolTip1.SetToolTip(BCliente, CodPostal)
            PermitirLineas(True)
            TReferencia.Focus()

            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
#End Region

#Region "Permitir lineas"
    ''' <summary>
    ''' Enables or disables the line-entry controls and shows or hides the code and summary frames.
    ''' `Refresh` repaints the form immediately.
    ''' </summary>
    Private Function PermitirLineas(Valor As Boolean) As Boolean
        Try

            TReferencia.Enabled = Valor
            TUds.Enabled = Valor
            BUdMas.Enabled = Valor
            BUdMenos.Enabled = Valor
            GrLineas.Enabled = Valor
            BBorrarUltimaLinea.Enabled = Valor

            RaContado.Enabled = Valor
            RaTarjeta.Enabled = Valor

            BFinalizar.Enabled = Valor
            BEditarLinea.Enabled = Valor
            BBorrarLinea.Enabled = Valor
            BUL_Mas.Enabled = Valor

            FrCodigos.Visible = Valor
            FrResumen.Visible = Valor
            Me.Refresh()
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
#End Region

#Region "Cliente en/leave/intro"
    Private Sub TCodigoCliente_Enter(sender As Object, e As EventArgs) Handles TCodigoCliente.Enter
        Try
            TCodigoCliente.SelectAll()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TCodigoCliente_KeyDown(sender As Object, e As KeyEventArgs) Handles TCodigoCliente.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' If the customer cannot be resolved (empty code, unknown code or error), the
                ' customer search button's handler runs instead. `Handled` stops the Enter key
                ' from being processed further.
                If Not ColocarCliente() Then BCliente_Click(Nothing, Nothing)
                e.Handled = True
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TCodigoCliente_Leave(sender As Object, e As EventArgs) Handles TCodigoCliente.Leave
        Try
            ' The customer is resolved on leaving only when no name is shown yet. This avoids
            ' repeating the lookup and the centre selection after Enter already did it.
            If LNombreCliente.Text = "" Then
                ColocarCliente()
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

#End Region

#Region "Calcular Linea"
    ''' <summary>
    ''' Recomputes one line from its quantity, price and VAT code, using the date `_ST.Core.Fecha`
    ''' and the regime selected in the combo. Each amount is rounded by formatting with the company
    ''' currency format and converting back. `_DtLineas` must exist; otherwise the error goes to
    ''' `MostrarError`. It does not refresh the totals.
    ''' </summary>
    Private Function LineaCalcular(Linea As Integer) As Boolean
        Try
            Dim TipoP As Double
            Dim TipoR As Double
            If Linea > 0 And Linea <= _DtLineas.Rows.Count Then
                Dim Dr As DataRow = _DtLineas.Rows(Linea - 1)
                Dim Cantidad As Double = _Sesion.Db.A_Double(Dr("Cantidad"))
                Dim Precio As Double = _Sesion.Db.A_Double(Dr("Precio"))
                Dim PrecioConIva As Double = _Sesion.Db.A_Double(Dr("PrecioConIva"))
                Dim CodIva As String = Dr("CodIva").ToString
                Dim RegimenIva As String = _ST.Core.Sistema.TiposOperacion.WinCodigoSeleccionado(CoTipoOperacionVenta, False)

                _ST.Core.Sistema.TiposOperacion.DimeTipos(_ST.Core.Fecha, RegimenIva, CodIva, TipoP, TipoR)
                ' The two rates returned by `DimeTipos` are added, and their sum is stored as the
                ' line's "%iva".
                Dim PorceTotal As Double = TipoP + TipoR
                _DtLineas.Rows(Linea - 1)("%iva") = PorceTotal
                Dim Base, Iva, Conidva As Double
                ' With VAT included: quantity 2 at 12.10 with 21% gives a total of 24.20 and a
                ' base of 24.20 / 1.21 = 20.00. The VAT is taken as the difference, 4.20, so base
                ' plus VAT always equals the total.
                If _TPV_IvaIncluido Then
                    Conidva = Format(Cantidad * PrecioConIva, _ST.Core.Empresa.FormatoMoneda).A_Double
                    Base = Format(Conidva / (1 + (TipoP + TipoR) / 100), _ST.Core.Empresa.FormatoMoneda).A_Double
                    Iva = Conidva - Base
                Else
                    ' Without VAT included: quantity 2 at 10.00 gives a base of 20.00, VAT of 4.20
                    ' at 21%, and a total of 24.20, each rounded separately.
                    Base = Format(Cantidad * Precio, _ST.Core.Empresa.FormatoMoneda).A_Double
                    Iva = Format(Base * PorceTotal / 100, _ST.Core.Empresa.FormatoMoneda).A_Double
                    Conidva = Format(Base + Iva, _ST.Core.Empresa.FormatoMoneda).A_Double
                End If
                _DtLineas.Rows(Linea - 1)("BaseImponible") = Base
                _DtLineas.Rows(Linea - 1)("ImporteConIva") = Conidva
                _DtLineas.Rows(Linea - 1)("ImporteIva") = Iva


                'Si llegamos hasta aquí metemos la línea en la lista
                _StrGrLineas.RellenaLista(_DtLineas.DataSet)
                Return True
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
#End Region

#Region "Borrar ticket"
    '-----------------------------
    'Borrar el ticket actual
    '-----------------------------
    Private Function TicketBorrar(CodFactura As String) As Boolean
        ' Delegates deletion of the invoice to `StrT.Doc.Fra.Borrar` with all three flags starting
        ' as False. It returns True only when that call returns True, and False otherwise or on an
        ' exception.
        Try
            Dim BorradoOk As Boolean = False
            Dim Consumido As Boolean = False
            Dim Validado As Boolean = False
            If StrT.Doc.Fra.Borrar(BorradoOk, CodFactura, Consumido, Validado) Then
                Return True
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
#End Region
End Class
End Namespace
