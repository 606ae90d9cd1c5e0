' These partial-class members handle the point-of-sale screen's menus, buttons and option toggles.
' Procesar routes a scanned or button-built reference to a registration routine, using its first
' character or its two-character EAN prefix as looked up in TB_TPV_CONFIG. TicketPreguntar turns a
' typed ticket number into an invoice code, and the repeat and recover handlers both rely on it.
' Deleting the last ticket runs in a fixed order: check the invoice shown, ask for the admin key,
' reverse the cash entry, reload the invoice and only then delete it. The list and report handlers
' filter on today's date, the current company and delegation, and the current user.
Imports SL.String
Imports SL.Math
Imports SW.Util
Imports StrTrazabilidad.StrT
Imports StrTrazabilidad.ModGlobal
Imports CalriRia.TrazaCore
Imports StrTrazabilidad.FTpvAjustes

Namespace StrTrazabilidad
Partial Public Class FTpv
    Inherits Form

    ''' <summary>
    ''' Returns True only when the routine it delegates to returns True. Empty input, zero units, an
    ''' unknown layout or an exception all end in False, because a Function that leaves its Catch
    ''' without a Return yields its default value.
    ''' </summary>
    Private Function Procesar(ByVal ref As String) As Boolean
        Try
            If ref = "" Then Return False
            Dim p1 As String
            p1 = ref.Substring(0, 1)
            ' The double negative means a first character of "*", "C", "c" or "?" sends the
            ' reference to ColocarUnidadesArticulo, before the units check. For example, "C3" from
            ' the BRef buttons takes this branch.
            If Not (p1 <> "*" And p1 <> "C" And p1 <> "c" And p1 <> "?") Then
                Return ColocarUnidadesArticulo(ref)
            End If

            Dim udsup As Double
            ' Units come from TUds. Whatever converts to 0 stops processing with "UDS?" before any
            ' database lookup.
            udsup = TUds.Text.A_Double
            If udsup = 0 Then
                DarMensaje("UDS?")
                Return False
            End If

            ' Only 13-character codes reach the prefix lookup. A 12-digit code, for instance, gets
            ' "CODIGO INCORRECTO!".
            If Len(ref) = 13 Then
                Dim pref As String
                ' The first two characters are the key for PREFIJO_EAN in TB_TPV_CONFIG.
                pref = ref.Substring(0, 2)

                Dim campos() As Object = _Sesion.Db.DimeValorCampos("SELECT CH_TICKET_MOSTRADOR,CH_LLEVA_IMPORTE,CodIva," _
                 & "CH_LIBRE_SERVICIO,CH_ARTICULO,ART_REFERENCIA,CH_CALCULAR_PESO FROM TB_TPV_CONFIG WHERE PREFIJO_EAN=" & _Sesion.Db.SQL.PonComillas(pref))
                ' With no configuration row, a prefix starting with "2" is handled as an amount
                ' ticket with empty VAT and article values. Any other prefix is handled as a fixed
                ' EAN. For example, "2512345678901" with no row for "25" goes to RegTicketImporte.
                If campos Is Nothing Then
                    If pref.Substring(0, 1) = "2" Then
                        Return RegTicketImporte(ref, udsup, "", "", False)
                    Else
                        Return RegEanFijo_Id(ref, udsup)
                    End If
                End If

                ' The campos indexes follow the SELECT order: 0 CH_TICKET_MOSTRADOR, 1
                ' CH_LLEVA_IMPORTE, 2 CodIva, 3 CH_LIBRE_SERVICIO, 4 CH_ARTICULO, 5
                ' ART_REFERENCIA, 6 CH_CALCULAR_PESO. Changing the column list shifts every read
                ' below.
                Dim CodTipoIva, ArticuloTicketProd As String
                CodTipoIva = campos(2).ToString
                Dim LibreServicio, LlevaImporte, TicketMostradorArt As Boolean
                LibreServicio = _Sesion.Db.A_Boolean(campos(3))
                LlevaImporte = _Sesion.Db.A_Boolean(campos(1))
                TicketMostradorArt = _Sesion.Db.A_Boolean(campos(0))
                Dim LlevaTicket As Boolean
                LlevaTicket = _Sesion.Db.A_Boolean(campos(3))
                Dim CodigoPesable As Boolean
                CodigoPesable = _Sesion.Db.A_Boolean(campos(6))
                ArticuloTicketProd = campos(5).ToString

                ' Self-service is checked first. If it carries an amount, it goes to RegPluImporte
                ' along with the weight-calculation flag. Otherwise it is treated as a fixed EAN.
                If LibreServicio = True Then
                    If LlevaImporte = True Then
                        Return RegPluImporte(ref, udsup, CodTipoIva, ArticuloTicketProd, CodigoPesable)
                    Else
                        Return RegEanFijo_Id(ref, udsup)
                    End If
                End If

                ' A non-self-service prefix that carries an amount becomes an amount ticket,
                ' always passed False as the last argument.
                If LlevaImporte = True Then
                    Return RegTicketImporte(ref, udsup, CodTipoIva, ArticuloTicketProd, False)
                End If

                ' A row with neither self-service nor amount set cannot be routed, so the
                ' configuration message is shown.
                DarMensajeConfigIncorrecta()
                Return False
            Else
                MsgBox("CODIGO INCORRECTO! " & ref)
                Return False
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Changing the client code drops any type and name shown for the previous code, setting the
    ''' type back to the default.
    ''' </summary>
    Private Sub TCodigoCliente_TextChanged(sender As Object, e As EventArgs) Handles TCodigoCliente.TextChanged
        LTipoTercero.Text = _TipoTerceroDefecto
        LNombreCliente.Text = ""
    End Sub
    ''' <summary>
    ''' Invoice codes have the form company~delegation~year~series~number, with the number
    ''' zero-padded to six digits; 42 becomes "000042". Both the normal series and the general
    ''' series are tried. Returns "" when the input is empty, nothing is found or an error occurs.
    ''' </summary>
    Private Function TicketPreguntar() As String
        Try
            Dim nticket As String = ""
            Dim codebase As String = _ST.Core.Sistema.Empresa.Codigo & "~" _
                & _ST.Core.Sistema.Empresa.Delegacion & "~" _
                & Format(_ST.Core.DimeFecha(False), "yyyy") & "~"

            ' The box suggests UltimoNumero. Cancelling returns "", which ends with an empty
            ' result.
            Dim numero As String = InputBox("Numero:", , UltimoNumero)
            If numero <> "" Then
                Dim codeFin, codeFinG As String
                codeFin = codebase & _TPV_SerieFras & "~" & Format(numero.A_Integer, "000000")
                codeFinG = codebase & _TPV_SerieFrasGen & "~" & Format(numero.A_Integer, "000000")
                Dim e1, e2 As Boolean
                ' An invoice counts as existing when its header row returns a non-empty
                ' COD_TERCERO.
                If _Sesion.Db.DimeValorCampo("SELECT COD_TERCERO FROM " & TablaFraVCab & " WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(codeFin)) <> "" Then e1 = True
                If _Sesion.Db.DimeValorCampo("SELECT COD_TERCERO FROM " & TablaFraVCab & " WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(codeFinG)) <> "" Then e2 = True
                If e1 And Not e2 Then
                    nticket = codeFin
                ElseIf e2 And Not e1 Then
                    nticket = codeFinG
                ElseIf e1 And e2 Then
                    ' When the number exists in both series, the user picks from every invoice of
                    ' this company, delegation and year with that NUMERO.
                    nticket = _Sesion.Db.WPantalla_SeleccionarUnDato("SELECT COD_FACTURA,RAZON_SOCIAL FROM " & TablaFraVCab & " WHERE COD_FACTURA LIKE " & _Sesion.Db.SQL.PonComillas(codebase & "%") & " AND NUMERO=" & numero.A_Integer, "SELECCIONE FACTURA", "")
                Else
                    MsgBox("No se ha encontrado el ticket " & numero)
                End If

                Return nticket
            Else
                Return ""
            End If

        Catch ex As Exception
            MostrarError(ex, "")
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Reprints the chosen invoice. Nothing happens if TicketPreguntar returned "".
    ''' </summary>
    Private Sub MeTicketRepetir_Click(sender As Object, e As EventArgs) Handles MeTicketRepetir.Click
        Try
            Dim cod As String
            cod = TicketPreguntar()
            If cod <> "" Then
                Imprimir(cod, "")
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the chosen invoice back onto the screen through RellenaDatos.
    ''' </summary>
    Private Sub MeTicketRecuperar_Click(sender As Object, e As EventArgs) Handles MeTicketRecuperar.Click
        Try
            Dim cod As String
            cod = TicketPreguntar()
            If cod <> "" Then
                RellenaDatos(cod)
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub MeTicketNuevo_Click(sender As Object, e As EventArgs) Handles MeTicketNuevo.Click
        TicketNuevo()
    End Sub

    ''' <summary>
    ''' Opens the TB_TPV_CONFIG grid that Procesar reads, so rows edited here change how scanned
    ''' prefixes are routed.
    ''' </summary>
    Private Sub MeConfigEan_Click(sender As Object, e As EventArgs) Handles MeConfigEan.Click
        Try
            Dim sql, titulo As String

            sql = "SELECT * FROM TB_TPV_CONFIG ORDER BY PREFIJO_EAN"
            titulo = "Configuración de EAN"
            Dim q As New SW.FGrDatos
            q.MostrarLista(_Sesion.Db, sql, titulo, True, True, True, False, True, Nothing)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' The change due is recalculated every time the total label changes.
    ''' </summary>
    Private Sub LImporteTotal_TextChanged(sender As Object, e As EventArgs) Handles LImporteTotal.TextChanged
        CalculaCambio()
    End Sub

    Private Sub BTicketNuevo_Click(sender As Object, e As EventArgs) Handles BTicketNuevo.Click
        TicketNuevo()
    End Sub

    ''' <summary>
    ''' Both options share this handler. Both panels are hidden first, so at most the one matching
    ''' the checked option shows; with neither checked, as with RaPendiente, both stay hidden.
    ''' </summary>
    Private Sub RaCobro_CheckedChanged(sender As Object, e As EventArgs) Handles RaTarjeta.CheckedChanged, RaContado.CheckedChanged
        Try
            FrContado.Visible = False
            FrTarjeta.Visible = False

            If RaContado.Checked Then
                FrContado.Visible = True
                TEntregado.Focus()
            ElseIf RaTarjeta.Checked Then
                FrTarjeta.Visible = True
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Enter on the cash option moves the cursor to the amount tendered. Exceptions here are
    ''' ignored.
    ''' </summary>
    Private Sub RaCobro_KeyDown(sender As Object, e As KeyEventArgs) Handles RaTarjeta.KeyDown,
        RaContado.KeyDown

        Try
            If e.KeyCode = Keys.Enter Then
                If RaContado.Checked Then
                    TEntregado.Focus()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Each step can abort the deletion: UltimaFra must be set and equal to the invoice on screen,
    ''' the admin key must pass and the cash reversal must succeed. Reversing before deleting means
    ''' that a refused reversal leaves the invoice in place.
    ''' </summary>
    Private Sub MeTicketBorrar_Click(sender As Object, e As EventArgs) Handles MeTicketBorrar.Click
        Try
            Dim pn As String
            pn = UltimaFra
            If pn = "" Then Exit Sub
            ' The last invoice must be the one on screen, as the reversal books what is shown.
            If LFactura.Text <> pn Then MsgBox("No disponible en este momento.") : Exit Sub

            Dim w1 As String = "", w2 As String = ""
            If Not _ST.Core.ClaveAdministradorOK(w1, w2) Then Exit Sub

            If Not AnularUltimoRegistroCaja() Then Exit Sub

            ' After reloading, UltimaFra is compared with pn again, so the invoice is deleted only
            ' if it is still the last one.
            RellenaDatos(pn)
            If pn = UltimaFra Then
                Doc.Fra.Borrar(False, UltimaFra, True, True)
                LFactura.Text = ""
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' A reversal is only possible for a cash sale while FrCliente is disabled. It books a payment
    ''' of type "C" on the TPV cash box for the negated total, so 12.50 becomes -12.50. Every other
    ''' case shows a message and returns False.
    ''' </summary>
    Private Function AnularUltimoRegistroCaja() As Boolean
        Try

            If RaContado.Checked = True Then

                If FrCliente.Enabled = False Then
                    Doc.Fra.RegistrarCobro(LFactura.Text, Now, "C", -LImporteTotal.Text.A_Double, _TPV_CodCaja, Nothing, Now, _ST.Core.Empresa.Moneda)
                    Return True
                Else
                    MsgBox("No disponible en este momento.")
                End If

            Else
                MsgBox("No disponible en este momento")
            End If

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function


    ''' <summary>
    ''' Opens the cash-movements form modally and disposes it once it is closed.
    ''' </summary>
    Private Sub MeCajas_Click(sender As Object, e As EventArgs) Handles MeCajas.Click
        Try
            Dim f As New FTpvCajaMov
            f.ShowDialog()
            f.Dispose()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub


    ''' <summary>
    ''' Adds one unit of the article in LUL_Codigo and returns focus to the reference box for the
    ''' next scan.
    ''' </summary>
    Private Sub BUL_Mas_Click(sender As Object, e As EventArgs) Handles BUL_Mas.Click
        Try
            NuevaLinea(LUL_Codigo.Text, 1, False, 0, 0, 0, "", 0, "", "", "")
            TReferencia.Focus()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Reverses the last cash entry without deleting the invoice. The result is not used.
    ''' </summary>
    Private Sub MeAnularUltimoRegistroCaja_Click(sender As Object, e As EventArgs) Handles MeAnularUltimoRegistroCaja.Click
        AnularUltimoRegistroCaja()
    End Sub

    Private Sub MePtGv_Click(sender As Object, e As EventArgs) Handles MePtGv.Click
        Operaciones.PantallaGenerarProductoTerminadoDesdeEan13()
    End Sub

    Private Sub MeOpcionesCambioDeUbicacion_Click(sender As Object, e As EventArgs) Handles MeOpcionesCambioDeUbicacion.Click
        Operaciones.PantallaCambiarUbicacionDesdeEan13("DEVOL")
    End Sub

    Private Sub MeAlmacen_Click(sender As Object, e As EventArgs) Handles MeAlmacen.Click
        Try
            Datos.Almacen.PantallaLista(Nothing, "TIENDA")
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BUL_Menos_Click(sender As Object, e As EventArgs) Handles BUL_Menos.Click
        Try
            NuevaLinea(LUL_Codigo.Text, -1, False, 0, 0, 0, "", 0, "", "", "")
            TReferencia.Focus()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ListaDeArticulosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ListaDeArticulosToolStripMenuItem.Click
        Try
            Dim sql As String
            sql = "SELECT COD_ARTICULO,NOMBRE,FAMILIA,PRECIO_PVP,COD_EAN,ETI_EAN_PRE_IMPORTE,ETI_EAN_PRE_PESO,TipoIvaVenta,TIPO_TERCERO"
            sql = sql & " FROM ARTICULOS "
            ' Underscore is a single-character SQL wildcard, so only "T" followed by exactly six
            ' characters matches. "T000123" matches; "T12" does not.
            sql = sql & " WHERE COD_ARTICULO LIKE 'T______'"
            sql = sql & " ORDER BY NOMBRE"
            Dim Q As New SW.FGrDatos
            Q.MostrarLista(_Sesion.Db, sql, "ARTICULOS DE TPV", True, True, False, False, False, Nothing)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub DefinirNuevosArticulosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DefinirNuevosArticulosToolStripMenuItem.Click
        Try
            Datos.Articulos.PantallaNuevoArticuloTpv(LTipoTercero.Text, "")
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Shows two lists one after the other: today's invoices from the current year's header table,
    ''' then today's closed orders from TB_PEDIDOS, both limited to the current user.
    ''' </summary>
    Private Sub ListaDeTicketsfacturasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ListaDeTicketsfacturasToolStripMenuItem.Click
        Try
            Dim TablaCab = ""
            ' TablaCab is filled by this call with the header table for the current year, and the
            ' query below reads from it.
            Doc.Fra.DimeTablasEjercicio(Format(Now, "yyyy"), False, TablaCab, "", "", "", "")
            Dim SQL As String
            SQL = "SELECT COD_FACTURA,SERIE,NUMERO,FECHA AS Fecha,TOTAL_DIV AS Importe,MEDIO_COBRO_PREV AS Cobro,USU_CREA AS Usuario"
            SQL = SQL & " FROM " & TablaCab
            SQL = SQL & " WHERE EMPRESA=" & _Sesion.Db.SQL.PonComillas(_ST.Core.Sistema.Empresa.Codigo)
            SQL = SQL & " AND DELEGACION=" & _Sesion.Db.SQL.PonComillas(_ST.Core.Sistema.Empresa.Delegacion)
            SQL = SQL & " AND USU_CREA=" & _Sesion.Db.SQL.PonComillas(_ST.Usuario)
            Dim f As String
            ' The short date "d" is used as both ends of the range, so only today's rows are
            ' returned.
            f = Format(Now, "d")
            SQL = SQL & _Sesion.Db.SQL.CondicionFechas("FECHA", f, f, True, False)
            SQL = SQL & " ORDER BY COD_FACTURA"
            Dim Q As New SW.FGrDatos

            Dim p(0) As SW.Form.Control.LV.PropiedadesColumnas
            ' Column positions count from zero in this SELECT, so 4 totals TOTAL_DIV.
            p(0).Columna = 4
            p(0).Sumar = True
            Q.PropColumnas = p
            Q.MostrarLista(_Sesion.Db, SQL, "LISTA DE FACTURAS DE HOY DE " & _ST.Usuario,
                True, False, True, True, True, Nothing)

            SQL = "SELECT COD_PEDIDO, SIGES_CDSERIE SERIE, SIGES_CDNUMERO NUMERO ,COD_TERCERO,NOMBRE_TERCERO, BASE_EUR, TOTAL_EUR "
            SQL = SQL & " FROM TB_PEDIDOS"
            SQL = SQL & " WHERE USUARIO=" & _Sesion.Db.SQL.PonComillas(_ST.Usuario)
            SQL = SQL & _Sesion.Db.SQL.CondicionFechas("FECHA_CIERRE", f, f, True, False)
            SQL = SQL & " ORDER BY COD_PEDIDO"
            Q = New SW.FGrDatos

            Dim pv As SW.Form.Control.LV.PropiedadesColumnas()
            ReDim pv(1)
            ' Columns 5 and 6 are BASE_EUR and TOTAL_EUR, and both are totalled.
            pv(0).Columna = 5
            pv(0).Sumar = True
            pv(1).Columna = 6
            pv(1).Sumar = True
            Q.PropColumnas = pv

            Q.MostrarLista(_Sesion.Db, SQL, "LISTA DE ALBARANES DE HOY DE " & _ST.Usuario,
                True, False, True, True, True, Nothing)

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ImprimirListaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImprimirListaToolStripMenuItem.Click
        Try
            Dim SQL As String
            ' Builds a filter fragment without the WHERE keyword, and the report and template
            ' calls receive it as is.
            SQL = " EMPRESA=" & _Sesion.Db.SQL.PonComillas(_ST.Core.Sistema.Empresa.Codigo)
            SQL = SQL & " AND DELEGACION=" & _Sesion.Db.SQL.PonComillas(_ST.Core.Sistema.Empresa.Delegacion)
            SQL = SQL & " AND USU_CREA=" & _Sesion.Db.SQL.PonComillas(_ST.Usuario)
            Dim f As String
            f = Format(Now, "d")
            SQL = SQL & _Sesion.Db.SQL.CondicionFechas("FECHA", f, f, True, False)
            Dim modelo As String
            modelo = _ST.Core.ParametroConfiguracion("TPV_FmtLista")
            ' TPV_FmtLista sets the output. "+" lets the user choose a report of type "TV". A lone
            ' "*" does nothing. Empty shows a warning. A value starting with "*" runs the template
            ' named by the rest, so "*LISTADO" runs template "LISTADO". Any other value prints the
            ' report of that name.
            Select Case modelo
                Case "+"
                    _ST.Core.Herramientas.StrInformes.SeleccionarImprimirInforme("TV", SQL, Nothing)
                Case "*"

                Case ""
                    MsgBox("No se ha indicado el parametro TPV_FmtLista")
                Case Else
                    If modelo.Substring(0, 1) = "*" Then
                        'plantilla
                        modelo = modelo.Substring(1)
                        Dim plantilla As New StrGeneradorArchivos.ClGeneradorArchivos
                        plantilla.EjecutarPlantilla(_Sesion.Db, modelo, SQL, False, "", "", "", "")
                    Else
                        _ST.Core.Herramientas.StrInformes.ImprimirInforme(modelo, SQL, False, Nothing, "")
                    End If

            End Select
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ResumenPorFormaDePagoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ResumenPorFormaDePagoToolStripMenuItem.Click
        Try
            Dim TablaCab = ""
            Doc.Fra.DimeTablasEjercicio(Format(Now, "yyyy"), False, TablaCab, "", "", "", "")
            Dim SQL As String
            ' Totals are grouped by series, date, payment method and user. The LEFT JOIN keeps
            ' invoices whose method has no row in TB_MEDIOS_PAGO, leaving MedioPago null for them.
            SQL = "SELECT C.SERIE,C.FECHA AS Fecha,SUM(C.TOTAL_DIV) AS Importe,C.MEDIO_COBRO_PREV AS Cobro,M.NOMBRE AS MedioPago,C.USU_CREA AS Usuario"
            SQL = SQL & " FROM " & TablaCab & " C LEFT JOIN TB_MEDIOS_PAGO M ON C.MEDIO_COBRO_PREV=M.COD_M_PAGO "
            SQL = SQL & " WHERE C.EMPRESA=" & _Sesion.Db.SQL.PonComillas(_ST.Core.Sistema.Empresa.Codigo)
            SQL = SQL & " AND C.DELEGACION=" & _Sesion.Db.SQL.PonComillas(_ST.Core.Sistema.Empresa.Delegacion)
            SQL = SQL & " AND C.USU_CREA=" & _Sesion.Db.SQL.PonComillas(_ST.Usuario)
            Dim f As String
            f = Format(Now, "d")
            SQL = SQL & _Sesion.Db.SQL.CondicionFechas("C.FECHA", f, f, True, False)
            SQL = SQL & " GROUP BY C.SERIE,C.FECHA,C.MEDIO_COBRO_PREV,M.NOMBRE,C.USU_CREA"
            SQL = SQL & " ORDER BY C.SERIE,C.FECHA"
            Dim Q As New SW.FGrDatos
            Dim p(0) As SW.Form.Control.LV.PropiedadesColumnas
            ' Column 2 is the summed Importe.
            p(0).Columna = 2
            p(0).Sumar = True
            Q.PropColumnas = p
            Q.MostrarLista(_Sesion.Db, SQL, "RESUMEN DE FACTURAS DE HOY DE " & _ST.Usuario,
                True, False, True, True, True, Nothing)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ComprobarDCMenu_Click(sender As Object, e As EventArgs) Handles ComprobarDCMenu.Click
        WinPantallaCodigosEan()
    End Sub

    ''' <summary>
    ''' Lets the user type a client type by hand. An empty or cancelled input keeps the current one.
    ''' </summary>
    Private Sub LTipoTercero_Click(sender As Object, e As EventArgs) Handles LTipoTercero.Click
        Try
            Dim nt As String
            nt = InputBox("Tipo de cliente", , LTipoTercero.Text)
            If nt <> "" Then
                LTipoTercero.Text = nt
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub AlbaranesDeCompraToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AlbaranesDeCompraToolStripMenuItem.Click
        Doc.AlbC.PantallaLista(Nothing, "A", "")
    End Sub

    Private Sub TReferencia_TextChanged(sender As Object, e As EventArgs) Handles TReferencia.TextChanged

    End Sub

    ''' <summary>
    ''' InitializeComponent must run first so that the controls exist before the form-level helpers
    ''' are applied.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        SW.Form.Posicion.generarEventosMantenerPosicion(Me)

        SW.Form.AmpliarSystemMenu(Me)

    End Sub

    ''' <summary>
    ''' All four buttons share this handler. The button's Tag is appended to "C", so Tag "2" becomes
    ''' "C2", which Procesar passes to ColocarUnidadesArticulo. "OK" appears only when that
    ''' succeeds.
    ''' </summary>
    Private Sub BRef1_Click(sender As Object, e As EventArgs) Handles BRef1.Click, BRef2.Click, BRef3.Click, BRef4.Click
        Try
            Dim num As String
            num = DirectCast(sender, DevExpress.XtraEditors.SimpleButton).Tag.ToString
            If Procesar("C" & num) Then
                DarMensaje("OK")
            End If

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Ticking the delivery note enables and selects the pending option. Unticking it disables that
    ''' option and falls back to cash, which raises RaCobro_CheckedChanged if the cash option
    ''' changes.
    ''' </summary>
    Private Sub ChAlbaran_CheckedChanged(sender As Object, e As EventArgs) Handles ChAlbaran.CheckedChanged
        Try
            If ChAlbaran.Checked Then
                RaPendiente.Enabled = True
                RaPendiente.Checked = True
            Else
                RaPendiente.Enabled = False
                RaContado.Checked = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Only texts longer than three characters are read. Their first three letters, compared
    ''' without case, pick the option: "Contado" selects cash and "Recibo" selects pending. Any
    ''' other text, or exactly "CON", leaves the selection unchanged.
    ''' </summary>
    Private Sub LFormaPago_TextChanged(sender As Object, e As EventArgs) Handles LFormaPago.TextChanged
        Try
            If LFormaPago.Text.Length > 3 Then

                Select Case LFormaPago.Text.Substring(0, 3).ToUpper
                    Case "CON"
                        RaContado.Checked = True
                    Case "REC"
                        RaPendiente.Checked = True
                End Select
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
End Namespace
