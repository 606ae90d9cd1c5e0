' Loads one order, identified by _CodigoPedido, into this edit form and fills its grids.
' RellenaPedido reads the header row from _TablaC into the text boxes and labels. It also sets the
' state flags _Estado, _EstaConformado, _EstaCerrado and _EsPedido, then calls RellenaLineas to
' load the lines from _TablaL. RellenaLineas depends on that order, because it reads the closing
' date RellenaPedido has already written into LFechaCierre. RellenaFirmas and RellenarResumen fill
' the signature labels and grid and the per-line tax summary from _TablaR. Every loader reports
' exceptions through Util.MostrarError and then returns False.
Imports DevExpress.XtraGrid.Views.Base
Imports SW
Imports SW.Form.Control
Imports StrControles
Imports DorraLor
Imports CalriRia.__Core.__Empresa
Imports StrTrazabilidad.StrT.Utilidades

Namespace StrTrazabilidad
Partial Friend Class FAlbCEditar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The controls are declared WithEvents so that event handlers in the other parts of the
    ''' partial class can attach to them with Handles clauses.
    ''' </summary>
    Public WithEvents TNumero As System.Windows.Forms.TextBox
    Public WithEvents TSerie As System.Windows.Forms.TextBox
    Public WithEvents LEstado As System.Windows.Forms.Label
    Public WithEvents TFechaEntrega As System.Windows.Forms.TextBox
    Public WithEvents TFechaPedido As System.Windows.Forms.TextBox
    Public WithEvents TCentro As System.Windows.Forms.TextBox
    Public WithEvents TTercero As System.Windows.Forms.TextBox
    Public WithEvents LTipoTercero As System.Windows.Forms.Label
    Public WithEvents LTercero As System.Windows.Forms.Label
    Public WithEvents LFechaCierre As System.Windows.Forms.Label
    Public WithEvents TTerceroInterno As System.Windows.Forms.TextBox
    Public WithEvents TPara As System.Windows.Forms.TextBox
    Public WithEvents TDe As System.Windows.Forms.TextBox
    Public WithEvents TRefTercero As System.Windows.Forms.TextBox
    Public WithEvents LCambio_0 As System.Windows.Forms.Label
    Public WithEvents LCambio_1 As System.Windows.Forms.Label
    Public WithEvents TTransporte As System.Windows.Forms.TextBox
    Public WithEvents CoDivisa As System.Windows.Forms.ComboBox
    Public WithEvents TFPago As System.Windows.Forms.TextBox
    Public WithEvents TDiaPago As System.Windows.Forms.TextBox
    Public WithEvents TCondiciones As System.Windows.Forms.TextBox
    Public WithEvents TPaisOrigen As System.Windows.Forms.TextBox
    Public WithEvents TPaisCrianza As System.Windows.Forms.TextBox
    Public WithEvents TPaisSacrificio As System.Windows.Forms.TextBox
    Public WithEvents TNRSMatadero As System.Windows.Forms.TextBox
    Public WithEvents TParte As System.Windows.Forms.TextBox
    Public WithEvents ChPreguntarNumOrden As System.Windows.Forms.CheckBox
    Public WithEvents TDespieceEti As System.Windows.Forms.TextBox
    Public WithEvents TDespieceTipo As System.Windows.Forms.TextBox
    Public WithEvents ChDespiece As System.Windows.Forms.CheckBox
    Public WithEvents TEntrega_5 As System.Windows.Forms.TextBox
    Public WithEvents TEntrega_4 As System.Windows.Forms.TextBox
    Public WithEvents TEntrega_3 As System.Windows.Forms.TextBox
    Public WithEvents TEntrega_2 As System.Windows.Forms.TextBox
    Public WithEvents TEntrega_1 As System.Windows.Forms.TextBox
    Public WithEvents TEntrega_0 As System.Windows.Forms.TextBox
    Public WithEvents TDelEntrega As System.Windows.Forms.TextBox
    Public WithEvents LImpIva As System.Windows.Forms.Label
    Public WithEvents LImpTotal As System.Windows.Forms.Label
    Public WithEvents LImpIrpf As System.Windows.Forms.Label
    Public WithEvents LImpBase As System.Windows.Forms.Label
    Public WithEvents LImpDesc As System.Windows.Forms.Label
    Public WithEvents LImpBruto As System.Windows.Forms.Label
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents TObserva As System.Windows.Forms.TextBox
    Public WithEvents TCentroCoste As System.Windows.Forms.TextBox
    Public WithEvents TPDescuento As System.Windows.Forms.TextBox
    Public WithEvents LFirmasPtesParaFacturar As System.Windows.Forms.Label
    Public WithEvents LFirmasValidas As System.Windows.Forms.Label
    Public WithEvents LFirmasPendientesPedido As System.Windows.Forms.Label
    Public WithEvents TProvOrigen As System.Windows.Forms.TextBox
    Public WithEvents TRefOrigen As System.Windows.Forms.TextBox
    Public WithEvents TGenContacto As System.Windows.Forms.TextBox
    Public WithEvents TGenEmail As System.Windows.Forms.TextBox
    Public WithEvents TGenTelefono As System.Windows.Forms.TextBox
    Public WithEvents TGenProvincia As System.Windows.Forms.TextBox
    Public WithEvents TGenCodProvincia As System.Windows.Forms.TextBox
    Public WithEvents TGenNif As System.Windows.Forms.TextBox
    Public WithEvents TGenRazonSocial As System.Windows.Forms.TextBox
    Public WithEvents TGenPoblacion As System.Windows.Forms.TextBox
    Public WithEvents TGenCodPostal As System.Windows.Forms.TextBox
    Public WithEvents TGenDireccion As System.Windows.Forms.TextBox
    Public WithEvents LExpediente As System.Windows.Forms.Label
    Public WithEvents LCodPedidoOri As System.Windows.Forms.Label
    Public WithEvents LContrato As System.Windows.Forms.Label


#Region "Pedido"

    ''' <summary>
    ''' Reads the header row into the controls in a fixed order, because several helper calls depend
    ''' on fields filled just before them. If the row is not found, the error is shown, no control
    ''' is filled, and the method still reaches PermitirDatos and returns True.
    ''' </summary>
    Private Function RellenaPedido() As Boolean

        RellenaPedido = False

        Try
            ' With no order code, the method returns False before any query runs, and the form's
            ' controls and flags stay as they were.
            If _CodigoPedido = "" Then Return False

            Dim s As String
            s = "SELECT * FROM " & _TablaC
            ' The order code is passed through PonComillas to form the quoted literal in the WHERE
            ' clause, and only the first row returned is used.
            s = s & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(_CodigoPedido)
            Dim dt As DataTable
            dt = _Sesion.Db.DataTable(s)

            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                Util.MostrarError(New Exception("NO SE HA ENCONTRADO EL PEDIDO " & _CodigoPedido))
            Else

                With dt.Rows(0)
                    TSerie.Text = .Item("SERIE").ToString
                    ' The tooltip joins EMPRESA, DELEGACION and EJERCICIO with hyphens, so values
                    ' A, B and C display as A-B-C.
                    ToolTip1.SetToolTip(TSerie, .Item("EMPRESA").ToString & "-" & .Item("DELEGACION").ToString & "-" & .Item("EJERCICIO").ToString)
                    TNumero.Text = .Item("NUMERO").ToString
                    LCodPedido.Text = .Item("COD_PEDIDO").ToString

                    ' IsDate guards against null or non-date column values, which leave the box
                    ' empty, and format "d" gives the short date of the current culture.
                    If IsDate(.Item("FECHA_PEDIDO")) Then
                        TFechaPedido.Text = Format(.Item("FECHA_PEDIDO"), "d")
                    Else
                        TFechaPedido.Text = ""
                    End If

                    If IsDate(.Item("FECHA_ENTREGA")) Then
                        Dim dfe As Date
                        dfe = CDate(.Item("FECHA_ENTREGA"))
                        ' DateValue of the formatted short date is midnight of that day, so the
                        ' comparison is equal only when the stored value has no time part. A
                        ' delivery at 14:30 is shown as the date followed by 14:30, while one at
                        ' midnight is shown as the date alone.
                        If DateValue(Format(dfe, "d")) = dfe Then
                            TFechaEntrega.Text = Format(dfe, "d")
                        Else
                            TFechaEntrega.Text = Format(dfe, "d") & " " & Format(dfe, "HH:mm")
                        End If
                    Else
                        TFechaEntrega.Text = ""
                    End If

                    LContrato.Text = .Item("IdContrato").ToString
                    LCodPedidoOri.Text = .Item("COD_PEDIDO_ORI").ToString

                    LTipoTercero.Text = .Item("TIPO_TERCERO").ToString
                    TTercero.Text = .Item("COD_TERCERO").ToString
                    TCentro.Text = .Item("COD_CENTRO").ToString
                    ' ColocaTercero and ComprobarEsGenerico run only after TIPO_TERCERO,
                    ' COD_TERCERO and COD_CENTRO are in their controls, so they work on the loaded
                    ' values.
                    _ClEvT.ColocaTercero(True)
                    ComprobarEsGenerico()

                    SL_Almacen.EditValue = .Item("Almacen").ToString
                    TPara.Text = .Item("ATT").ToString
                    TTerceroInterno.Text = .Item("TERCERO_INTERNO").ToString
                    TDe.Text = .Item("PEDIDO_POR").ToString

                    TDelEntrega.Text = .Item("DEL_ENTR").ToString
                    TEntrega_0.Text = .Item("NOMBRE_ENTR").ToString
                    TEntrega_1.Text = .Item("SIGLA_ENTR").ToString
                    TEntrega_2.Text = .Item("DIR_ENTR").ToString
                    TEntrega_3.Text = .Item("COD_ENTR").ToString
                    TEntrega_4.Text = .Item("POBL_ENTR").ToString
                    TEntrega_5.Text = .Item("PROV_ENTR").ToString
                    TTransporte.Text = .Item("TRANSPORTE").ToString
                    TCondiciones.Text = .Item("CONDICIONES").ToString
                    TObserva.Text = .Item("OBSERVACIONES").ToString

                    TPaisOrigen.Text = .Item("PAIS_ORIGEN").ToString
                    TPaisCrianza.Text = .Item("PAIS_CRIANZA").ToString
                    TPaisSacrificio.Text = .Item("PAIS_SACRIFICIO").ToString
                    TNRSMatadero.Text = .Item("NRS_MATADERO").ToString

                    ' A_Boolean converts the stored column values for the two check boxes.
                    ChDespiece.Checked = _Sesion.Db.A_Boolean(.Item("CH_DESPIECE"))
                    TDespieceTipo.Text = .Item("DESPIECE_TIPO").ToString
                    TDespieceEti.Text = .Item("DESPIECE_ETI").ToString
                    ChPreguntarNumOrden.Checked = _Sesion.Db.A_Boolean(.Item("CH_ORDEN_DESPIECE"))
                    TParte.Text = .Item("DESPIECE_PARTE").ToString

                    TPDescuento.Text = .Item("P_DESC").ToString

                    ' The currency is matched by the exact text of each combo item. If nothing
                    ' matches, SelectedIndex keeps whatever value it already had.
                    For i = 0 To CoDivisa.Items.Count - 1
                        If CoDivisa.Items(i).ToString = .Item("DIVISA").ToString Then
                            CoDivisa.SelectedIndex = i
                            Exit For
                        End If
                    Next i

                    ' States C and F both mark the order as conformed, and F additionally disables
                    ' invoice generation. The flag is only raised here, never cleared, when
                    ' another state is loaded.
                    _Estado = .Item("ESTADO").ToString
                    LEstado.Text = _Estado
                    If _Estado = "C" Or _Estado = "F" Then _EstaConformado = True
                    If _Estado = "F" Then TSB_GenerarFactura.Enabled = False

                    TRefTercero.Text = .Item("REF_TERCERO").ToString
                    ' Both exchange rates go through A_Double and then Format with an empty format
                    ' string, which gives general number formatting.
                    LCambio_0.Text = Format(_Sesion.Db.A_Double(.Item("CAMBIO_PTS")), "")
                    LCambio_1.Text = Format(_Sesion.Db.A_Double(.Item("CAMBIO_EUR")), "")
                    ' A valid FECHA_CIERRE marks the order as closed. That label text is what
                    ' RellenaLineas later checks to decide whether to repair line units.
                    If IsDate(.Item("FECHA_CIERRE")) Then
                        LFechaCierre.Text = Format(.Item("FECHA_CIERRE"), "dd/MM/yyyy HH:mm")
                        _EstaCerrado = True
                    Else
                        LFechaCierre.Text = ""
                        _EstaCerrado = False
                    End If
                    ' A direct delivery note is never treated as an order. Otherwise the document
                    ' counts as an order only while it is not closed.
                    If _EsAlbaranDirecto Then
                        _EsPedido = False
                    Else
                        _EsPedido = Not (_EstaCerrado)
                    End If

                    TFPago.Text = .Item("FORMA_PAGO").ToString
                    TDiaPago.Text = .Item("DIA_PAGO").ToString
                    ' ColocarFormaPago is called only after both FORMA_PAGO and DIA_PAGO are in
                    ' their boxes.
                    ColocarFormaPago()

                    TCentroCoste.Text = .Item("CENTRO_COSTE").ToString

                    TProvOrigen.Text = .Item("PROV_ORIGEN").ToString
                    ' The Leave handler is invoked directly with Nothing arguments so that its
                    ' logic runs on the loaded province as if the user had left the field.
                    TProvOrigen_Leave(Nothing, Nothing)
                    TRefOrigen.Text = .Item("REF_ORIGEN").ToString

                    ColocaTarifa()


                    TGenNif.Text = .Item("G_NIF").ToString
                    TGenRazonSocial.Text = .Item("G_RAZON_SOCIAL").ToString
                    ' Set after ColocaTercero, so LTercero shows the generic razón social whenever
                    ' both the generic NIF and the razón social are non-empty.
                    If TGenNif.Text <> "" And TGenRazonSocial.Text <> "" Then LTercero.Text = TGenRazonSocial.Text
                    TGenContacto.Text = .Item("G_CONTACTO").ToString
                    TGenDireccion.Text = .Item("G_DIRECCION").ToString
                    TGenCodPostal.Text = .Item("G_CDPOSTAL").ToString
                    TGenCodProvincia.Text = .Item("G_COD_PROVINCIA").ToString
                    TGenProvincia.Text = .Item("G_PROVINCIA").ToString
                    TGenPoblacion.Text = .Item("G_POBLACION").ToString
                    TGenTelefono.Text = .Item("G_TELEFONO").ToString
                    TGenEmail.Text = .Item("G_EMAIL").ToString
                    ' Combo.Situar positions CoTipoOperacion on the entry matching the stored
                    ' RegIva value.
                    Combo.Situar(CoTipoOperacion, .Item("RegIva").ToString)

                    GrDatosBasicos.Visible = True

                    LImpBruto.Text = Format(_Sesion.Db.A_Double(.Item("BRUTO_DIV")), _FormatoDiv)
                    ' The discount label adds the header and line discount columns, so 5.00 and
                    ' 2.50 display as 7.50 in _FormatoDiv.
                    LImpDesc.Text = Format(_Sesion.Db.A_Double(.Item("DESCC_DIV")) + _Sesion.Db.A_Double(.Item("DESCL_DIV")), _FormatoDiv)
                    LImpBase.Text = Format(_Sesion.Db.A_Double(.Item("BASE_DIV")), _FormatoDiv)
                    LImpIva.Text = Format(_Sesion.Db.A_Double(.Item("IVA_DIV")), _FormatoDiv)
                    LImpIrpf.Text = Format(_Sesion.Db.A_Double(.Item("IRPF_DIV")), _FormatoDiv)
                    LImpTotal.Text = Format(_Sesion.Db.A_Double(.Item("TOTAL_DIV")), _FormatoDiv)

                    LExpediente.Text = .Item("Expediente").ToString

                    ' The lines are loaded last, after LFechaCierre has been set by the block
                    ' above, because RellenaLineas bases its unit repair on that label.
                    TabC.SelectedIndex = 1
                    RellenaLineas()
                    TCentroCoste.ForeColor = Color.Black

                End With
            End If
            ' PermitirDatos runs whether or not the row was found.
            PermitirDatos()
            ' The change flag is cleared after all controls are filled, so the load itself does
            ' not count as a pending edit.
            _hayCambios = False

            RellenaPedido = True
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Fills the signature labels and grid. Unlike RellenaPedido, an empty order code returns True
    ''' here, meaning there is nothing to show.
    ''' </summary>
    Private Function RellenaFirmas() As Boolean

        RellenaFirmas = False

        Try
            If _CodigoPedido = "" Then Return True

            Dim FirmasOk As String = ""
            Dim PdteFirmar As String = ""
            Dim PdtePedido As String = ""

            ' FirmasPendientes returns the signatures still pending for the order and also fills
            ' FirmasOk and PdteFirmar through its arguments. All three start empty so that an
            ' untouched value displays as (Ninguna).
            PdtePedido = Firma.FirmasPendientes(Firma.TiposDoc.PedC, _CodigoPedido, FirmasOk, PdteFirmar)

            If FirmasOk <> "" Then LFirmasValidas.Text = FirmasOk Else LFirmasValidas.Text = "(Ninguna)"

            ' Pending signatures are shown in red, while an empty list falls back to (Ninguna) in
            ' the normal system text colour.
            If PdtePedido <> "" Then
                LFirmasPendientesPedido.Text = PdtePedido
                LFirmasPendientesPedido.ForeColor = Color.Red
            Else
                LFirmasPendientesPedido.Text = "(Ninguna)"
                LFirmasPendientesPedido.ForeColor = SystemColors.ControlText
            End If

            If PdteFirmar <> "" Then
                LFirmasPtesParaFacturar.Text = PdteFirmar
                LFirmasPtesParaFacturar.ForeColor = Color.Red
            Else
                LFirmasPtesParaFacturar.Text = "(Ninguna)"
                LFirmasPtesParaFacturar.ForeColor = SystemColors.ControlText
            End If

            ' The grid lists the S_PIN rows for document type PedC and this order code, and is
            ' then made read-only.
            Dim Sql = "SELECT * FROM S_PIN"
            Sql = Sql & " WHERE DOCUMENTO='PedC'"
            Sql = Sql & " AND CODIGO=" & _Sesion.Db.SQL.PonComillas(_CodigoPedido)
            _StrGridFirmas.RellenaLista(Sql)
            _StrGridFirmas.GridV.OptionsBehavior.Editable = False


            Return True
        Catch ex As Exception
            ' An exception leaves the return value at its initial False.
            Util.MostrarError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Loads the per-line tax summary into StrGrResumen and returns True only if the fill succeeds.
    ''' </summary>
    Private Function RellenarResumen() As Boolean

        RellenarResumen = False
        Try
            Dim bAM As Boolean
            bAM = False
            ' A grid with no columns means this is the first fill. Only then are widths,
            ' alignment, layout and read-only settings applied, so later reloads keep the user's
            ' adjustments.
            If StrGrResumen.StrGr.Columns.Count = 0 Then bAM = True
            Dim Columnas As String
            ' The eleven aliases fix the column order used by the indexes below: 0 Línea to 10
            ' Total_Eur, with Base_Eur at 7.
            Columnas = "LINEA AS Línea,RegIva AS TipoOp,CodIva AS CodIva,TIPO_IVA AS PorcIva,TIPO_IRPF AS PorcIrpf,UDS AS Ud,KGS AS Kg,BASE_EUR AS Base_Eur,IVA_EUR AS Iva_Eur,IRPF_EUR AS Irpf_Eur,TOTAL_EUR AS Total_Eur"

            Dim Sql = "SELECT " & Columnas & " FROM " & _TablaR & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(_CodigoPedido) & " ORDER BY LINEA"
            ' On a failed fill the message is shown and Exit Function returns False, so no
            ' formatting is attempted.
            If Not _Sesion.Db.DataGr_RellenaLista(StrGrResumen.StrGr, Nothing, Sql) Then MsgBox("Error rellenando líneas") : Exit Function
            If bAM Then
                StrGrResumen.StrGr.Columns(0).Width = 70
                StrGrResumen.StrGr.Columns(1).Width = 70
                StrGrResumen.StrGr.Columns(2).Width = 70
                StrGrResumen.StrGr.Columns(3).Width = 70
                StrGrResumen.StrGr.Columns(4).Width = 70
                StrGrResumen.StrGr.Columns(5).Width = 70
                StrGrResumen.StrGr.Columns(6).Width = 70
                ' Base_Eur (7) and Total_Eur (10) get 100 pixels, and every other column gets 70.
                StrGrResumen.StrGr.Columns(7).Width = 100
                StrGrResumen.StrGr.Columns(8).Width = 70
                StrGrResumen.StrGr.Columns(9).Width = 70
                StrGrResumen.StrGr.Columns(10).Width = 100
                ' Columns 3 to 10 hold percentages, quantities and amounts and are right-aligned.
                ' The first three columns, the line and the tax codes, keep the default alignment.
                StrGrResumen.StrGr.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                StrGrResumen.StrGr.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                StrGrResumen.StrGr.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                StrGrResumen.StrGr.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                StrGrResumen.StrGr.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                StrGrResumen.StrGr.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                StrGrResumen.StrGr.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                StrGrResumen.StrGr.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' LeerLayout runs after the defaults have been set, so whatever layout it applies
                ' is laid on top of them.
                StrGrResumen.StrGr.LeerLayout()
                StrGrResumen.StrGr.ReadOnly = True
                StrGrResumen.StrGr.AllowUserToAddRows = False
            End If


            Return True
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try

    End Function
#End Region

#Region "Líneas"

    ''' <summary>
    ''' Loads the order lines into StrGrLineas, sets up the footer totals and quantity fonts, and
    ''' returns whatever ComprobarColumnas returns. A failed fill or an exception returns False.
    ''' </summary>
    Private Function RellenaLineas() As Boolean

        RellenaLineas = False

        Dim bAM As Boolean
        bAM = True

        Try
            Dim s As String

            ' When LFechaCierre holds a date the order is closed and the lines are left untouched.
            ' Otherwise, line units are repaired before they are read.
            If IsDate(LFechaCierre.Text) Then
            Else
                'Por un problema entre los productos y los artículos los artículos que entran de estas líneas el campo
                ' UD_FACT a veces está vacío, entonces el calculo del importe daba valores erroneos.
                s = "UPDATE " & _TablaL & " SET "
                ' The unit text is built from the price type. With TIPO_PRECIO 1 and UD_FACT caja,
                ' Ud becomes /caja, and any other price type gives /kg.
                s = s & " Ud=CASE WHEN L.TIPO_PRECIO=1 THEN '/'+A.UD_FACT ELSE '/kg' END"
                'No confundir TIPO_PRECIO con Ud porque es el logo del TIPO_PRECIO: 1 ( X UD / kg ) o 0 (/ Kg)
                s = s & " FROM " & _TablaL & " L"
                ' It is an inner join, so a line whose article has no row in ARTICULOS is not
                ' updated.
                s = s & " JOIN ARTICULOS A ON A.COD_ARTICULO=L.COD_ARTICULO"
                ' Only this order's lines whose Ud is still null are rewritten, which leaves units
                ' already set untouched.
                s = s & " WHERE Ud IS NULL AND L.COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(_CodigoPedido)
                _Sesion.Db.EjecutarSql(s)
            End If

            Dim Columnas As String
            ' The aliases become the grid's column names and headers. UD_INI and KG_INI are the
            ' originally ordered quantities, shown next to the quantities to prepare and the
            ' delivered ones.
            Columnas = "L.COD_PEDIDO,L.NUM_LINEA AS Línea,L.UDS AS Ud_preparar,L.KGS AS Kg_preparar"
            Columnas = Columnas & ",L.COD_ARTICULO AS Código,L.CONCEPTO AS Concepto,L.DESCRIPCION AS Descripcion"
            Columnas = Columnas & ",L.ENVASE AS Envase,L.CENTRO_COSTE AS CentroCoste,L.PRECIO_DIV AS Precio"
            Columnas = Columnas & ",L.Ud"
            Columnas = Columnas & ",L.UD_REAL AS Ud_Albarán,L.KG_REAL AS Kg_Albarán,L.BRUTO_DIV AS Importe"
            Columnas = Columnas & ",L.TIPO_PRECIO AS Por_Ud,L.CodIva AS CodIva,L.TIPO_IVA AS PorcIva"
            Columnas = Columnas & ",L.UD_INI UdPedido,L.KG_INI kgPedido"

            s = "SELECT " & Columnas

            s = s & " FROM " & _TablaL & " L"
            s = s & " WHERE L.COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(_CodigoPedido)
            s = s & " ORDER BY L.NUM_LINEA"

            bAM = False
            ' As in the summary, an empty grid marks the first fill, and this flag is passed on to
            ' ComprobarColumnas.
            If StrGrLineas.StrGr.ColumnCount = 0 Then bAM = True

            ' Fills the grid through _DsLineas. If the fill fails, nothing below runs and the
            ' method returns False.
            If _Sesion.Db.DataGr_RellenaLista(StrGrLineas.StrGr, _DsLineas, s) Then

                ' The footer counts rows in column 0 and sums the ordered, delivered and amount
                ' columns. Weights use FormatoPeso and the amount uses the euro format.
                StrGrLineas.PieContar(0)
                StrGrLineas.PieSumar(_ColUdPedido, "")
                StrGrLineas.PieSumar(_ColKgPedido, _ST.Core.FormatoPeso)
                StrGrLineas.PieSumar(_ColUdAlbaran, "")
                StrGrLineas.PieSumar(_ColKgAlbaran, _ST.Core.FormatoPeso)
                StrGrLineas.PieSumar(_ColImporteBruto, Gl_FormatoEur)

                ' The bound Count - 1 - 1 leaves the last grid row unstyled. With 5 rows, i runs
                ' from 0 to 3.
                For i = 0 To StrGrLineas.StrGr.Rows.Count - 1 - 1
                    ' The price type decides which delivered quantity gets TTercero's font and
                    ' which gets TCentro's. A true value gives units the TTercero font and kilos
                    ' the TCentro font, and a false value swaps them, marking the quantity the
                    ' price is applied to.
                    Select Case SL.__DB.__A_Boolean(StrGrLineas.StrGr.Item(_ColTipoPrecio, i).Value)

                        Case True
                            StrGrLineas.StrGr.Item(_ColUdAlbaran, i).Style.Font = TTercero.Font
                            StrGrLineas.StrGr.Item(_ColKgAlbaran, i).Style.Font = TCentro.Font

                        Case False
                            StrGrLineas.StrGr.Item(_ColUdAlbaran, i).Style.Font = TCentro.Font
                            StrGrLineas.StrGr.Item(_ColKgAlbaran, i).Style.Font = TTercero.Font

                    End Select
                Next

                ' The first-fill flag is handed to ComprobarColumnas, and its result becomes this
                ' method's result.
                Return ComprobarColumnas(bAM)

            End If
        Catch ex As Exception
            ' Any exception is shown, and the method returns the initial False.
            Util.MostrarError(ex)
        End Try

    End Function

#End Region

End Class
End Namespace
