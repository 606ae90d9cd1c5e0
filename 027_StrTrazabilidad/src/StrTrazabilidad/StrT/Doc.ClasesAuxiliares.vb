' Reads a fixed-width text export record by record and turns it into sales delivery headers and
' lines, and opens the sales and element-list windows. ImportarArchivoSAP keeps dates, route data
' and the current order code in local variables while it walks the file in order. A control record
' sets the dates, a route record sets route code, name and order, a "WE" partner record creates a
' header, and the item records that follow add lines to that header. The PedV window openers check
' a permission before building their form, and Elementos.PantallaLista presets its list form from
' the record type and filter arguments. Docu maps its two deposit types to display labels.
Imports SL.Db
Imports NorsaNia.Maestro
Imports SW.Util
Imports CalriRia.StrT.InfoFactura
Imports System.IO
Imports SW.Excel
Imports DevExpress.XtraPrinting.Export

Namespace StrTrazabilidad.StrT
Partial Public Class Doc

#Region "Clases auxiliares"
    ''' <summary>
    ''' Values are fixed explicitly from 0 to 3.
    ''' </summary>
    Public Enum tiposRegistros
        Cabecera = 0
        Lineas = 1
        Detalle = 2
        Observaciones = 3
    End Enum

    Partial Public Class PedV

        ''' <summary>
        ''' RespNumeroPedidos is zeroed first, so a caller sees 0 if the file cannot be read. The
        ''' result is True only when at least one header was created and none failed; otherwise,
        ''' including after an exception reported through MostrarError, the Boolean default False is
        ''' returned.
        ''' </summary>
        Private Shared Function ImportarArchivoSAP(Archivo As String, ByRef FLog As SW.FListaMensajes, Optional ByRef RespNumeroPedidos As Integer = 0) As Boolean

            Try

                RespNumeroPedidos = 0

                Dim f As String = System.IO.File.ReadAllText(Archivo)

                ' Turning CRLF into LF lets one Split handle both line-ending styles and leaves no
                ' carriage return at the end of a record.
                f = f.Replace(vbCrLf, vbLf)
                Dim L() As String = f.Split(vbLf)

                ' Code of the last header saved; item records attach to it, and while it is ""
                ' (before any header, or after a failed one) they are skipped.
                Dim CodigoPed As String = ""
                Dim NumPedidoCliente As String = ""
                ' Route values come from E2EDK07001 records and are consumed by the next header;
                ' they are cleared only after a successful header.
                Dim CodRuta As String = ""
                Dim NombreRuta As String = ""

                Dim NumPedidosCreados As Integer = 0
                Dim NumPedidosConError As Integer = 0

                ' Not reset after a header, so it carries to the next order unless a later route
                ' record holds a numeric order.
                Dim OrdenRuta As Integer = 0

                ' Dates persist across orders: every header uses the most recent DESADV01 dates,
                ' or the default Date value if none came before it.
                Dim FechaSalida As Date
                Dim FechaEntrega As Date

                For i As Integer = 0 To L.GetUpperBound(0)

                    Dim Li As String = L(i)

                    ' Blank records and records of 510 characters or fewer are skipped silently.
                    If Li.Trim <> "" AndAlso Li.Length > 510 Then

                        ' Tipo de registro
                        Dim [Const] As String = Li.Substring(0, 10)

                        ' The first ten characters name the record type, padded with spaces
                        ' ("EDI_DC40  " has two trailing blanks); unlisted types are ignored.
                        Select Case [Const]

                            Case "EDI_DC40  "

                                ' Only DESADV01 control records change the dates; any other type
                                ' leaves them as they were.
                                Dim Tipo As String = Li.Substring(39, 30).Trim

                                Select Case Tipo

                                    ' Dates are stored as year, month, day: year at 378, month at
                                    ' 382 and day at 384 are rearranged to DD/MM/YYYY for
                                    ' departure, and 504, 508, 510 the same way for delivery. The
                                    ' delivery date needs at least 512 characters, so a
                                    ' 511-character record gives "" and falls back to Now.
                                    Case "DESADV01"
                                        ' Fecha salida
                                        Dim Fs As String = Li.Substring(384, 2) & "/" & Li.Substring(382, 2) & "/" & Li.Substring(378, 4)

                                        ' Fecha entrega
                                        Dim Fe As String = If(Li.Length > 511, Li.Substring(510, 2) & "/" & Li.Substring(508, 2) & "/" & Li.Substring(504, 4), "")

                                        ' IsDate and CDate read the string with the current
                                        ' culture's date order; text they reject becomes Now, time
                                        ' of day included.
                                        If IsDate(Fs) Then
                                            FechaSalida = CDate(Fs)
                                        Else
                                            FechaSalida = Now
                                        End If

                                        If IsDate(Fe) Then
                                            FechaEntrega = CDate(Fe)
                                        Else
                                            FechaEntrega = Now
                                        End If

                                End Select


                            Case "E2EDKA2001"

                                ' Only partner records with qualifier "WE" at offset 63 create a
                                ' header. The customer order number is the ten characters at 66,
                                ' trimmed and prefixed with "S", so "  4711    " becomes "S4711".
                                If Li.Substring(63, 2) = "WE" Then
                                    NumPedidoCliente = Li.Substring(66, 10)
                                    NumPedidoCliente = "S" & NumPedidoCliente.Trim

                                    Dim NombreCliente As String = ""
                                    ' The name passed to the header is "88888" plus the route name
                                    ' only when that name is exactly 10 characters, e.g.
                                    ' "ABCDEFGHIJ" gives "88888ABCDEFGHIJ"; any other length
                                    ' leaves it empty.
                                    If NombreRuta <> "" AndAlso NombreRuta.Length = 10 Then
                                        NombreCliente = "88888" & NombreRuta
                                    End If

                                    ' GrabarCabecera yields the new code, or "" on failure;
                                    ' storing it in CodigoPed also decides whether the following
                                    ' item records are saved.
                                    CodigoPed = _ST.Core.Empresa.Docs.AlbV.GrabarCabecera("V", NumPedidoCliente, "", FechaSalida, FechaEntrega, "TL", "EUR",
                                                                                    "", 0, False, "", "", "", "", False, "", 0, NombreCliente, False,
                                                                                    "", "", "", "", "", "", "", "", "", "", False,
                                                                                    "", "", "", "", "", "", "", False, "", False)
                                    ' A failed header is counted and logged; the route values are
                                    ' not cleared here, so they reach the next partner record.
                                    If CodigoPed = "" Then
                                        NumPedidosConError += 1
                                        FLog.NuevaLinea("**** ERROR Grabando cabecera " & NumPedidoCliente)
                                    Else
                                        ' Route code and order are written with a separate UPDATE
                                        ' keyed on the new code, so the header must already exist.
                                        NumPedidosCreados += 1

                                        ' Actualizamos ruta y orden
                                        _Sesion.Db.EjecutarSql("UPDATE " & _ST.Core.Empresa.Docs.TablaAlbVCab & " SET COD_RUTA=" & _Sesion.Db.SQL.PonComillas(CodRuta) & ",ORDEN_RUTA=" & OrdenRuta.ToString & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodigoPed), False)


                                        ' Dates are logged in the short date format of the current
                                        ' culture.
                                        FLog.NuevaLinea("Grabada cabecera " & CodigoPed & "-" & NumPedidoCliente & "-" & Format(FechaSalida, "d") & "-" & Format(FechaEntrega, "d"))

                                        ' Clearing stops the next order from inheriting this
                                        ' order's route when no route record precedes it.
                                        NumPedidoCliente = ""
                                        CodRuta = ""
                                        NombreRuta = ""
                                    End If
                                End If

                            Case "E2EDK07001"

                                ' Route code is 35 characters at 232 and route name 35 at 100; the
                                ' order at 66 replaces OrdenRuta only when numeric.
                                CodRuta = Li.Substring(232, 35).Trim
                                NombreRuta = Li.Substring(100, 35).Trim

                                Dim ar As String = Li.Substring(66, 35).Trim
                                If IsNumeric(ar) Then
                                    OrdenRuta = CInt(ar)
                                End If

                            Case "E2EDP09001"
                                ' Línea

                                If CodigoPed <> "" Then

                                    ' Lot code, 20 characters at 122, later stored in MARCA_LIN.
                                    Dim CodLote As String = Li.Substring(122, 20).Trim

                                    ' NUMERO DE CAJAS (VENDIDO)
                                    Dim NumeroCajas As String = Li.Substring(346, 18).Trim

                                    ' NUMERO DE KILOS (VENDIDO)
                                    Dim NumeroKilosNeto As String = Li.Substring(310, 15).Trim

                                    ' Three-character unit code, left untrimmed here and trimmed
                                    ' where the quantity rule is chosen.
                                    Dim UnidadesMedida As String = Li.Substring(325, 3)

                                    ' The file writes "." as the decimal point; it is replaced by
                                    ' the local separator so IsNumeric and CDbl parse it, e.g.
                                    ' "12.500" becomes "12,500", read as 12.5 where the separator
                                    ' is ",". Values still not numeric leave Kilos or Unidades at
                                    ' 0.
                                    If _ST.Core.SeparadorDecimal <> "." Then
                                        NumeroKilosNeto = NumeroKilosNeto.Replace(".", _ST.Core.SeparadorDecimal)
                                        NumeroCajas = NumeroCajas.Replace(".", _ST.Core.SeparadorDecimal)
                                    End If

                                    Dim Kilos As Double

                                    If IsNumeric(NumeroKilosNeto) Then
                                        Kilos = CDbl(NumeroKilosNeto)
                                    End If

                                    Dim Unidades As Double

                                    If IsNumeric(NumeroCajas) Then
                                        Unidades = CDbl(NumeroCajas)
                                    End If
                                    ' Número de interlocutor en SAP (AG)
                                    Dim NumInterlocutorSAP As String = Li.Substring(155, 18).Trim
                                    ' Free text of 50 characters at 385, saved with the line and
                                    ' shown when the article is not found.
                                    Dim Observ2 As String = Li.Substring(385, 50).Trim

                                    ' Gtin
                                    Dim Gtin As String = Li.Substring(468, 13).Trim

                                    Dim CodArticulo As String = ""

                                    ' The article is looked up first by ETI_TEXTO_20 equal to the
                                    ' partner number; when no row comes back, the 13-character
                                    ' GTIN at 468 is tried through
                                    ' DimeCodArticuloDadoEanFabricante.
                                    Dim SqlArticulo As String = "SELECT COD_ARTICULO FROM ARTICULOS WHERE ETI_TEXTO_20=" & _Sesion.Db.SQL.PonComillas(NumInterlocutorSAP)
                                    Dim DatosArticulo As Object() = _Sesion.Db.DimeValorCampos(SqlArticulo)
                                    If DatosArticulo Is Nothing Then
                                        CodArticulo = Datos.Articulos.DimeCodArticuloDadoEanFabricante(Gtin)
                                    Else
                                        CodArticulo = DatosArticulo(0).ToString
                                    End If


                                    ' An unresolved article shows a message box the user must
                                    ' close, then the line is skipped without counting as an
                                    ' error, so it does not affect the result.
                                    If CodArticulo = "" Then
                                        MsgBox("Artículo no encontrado " & NumInterlocutorSAP & " - " & Observ2, MsgBoxStyle.OkOnly)
                                        Continue For
                                    End If

                                    ' By default the quantity is the box count, TMP is 0 and
                                    ' Estuche is "KG ". KGM uses kilos as quantity; BX, PCE and CT
                                    ' put kilos into TMP and keep the box count, with their own
                                    ' TipoMp label and three-character Estuche. Example: BX, 3
                                    ' boxes, 12.5 kg gives Cantidad 3, TMP 12.5, TipoMp "CAJAS",
                                    ' Estuche "KI ". Unlisted units keep the defaults.
                                    Dim Cantidad As Double = Unidades
                                    Dim TMP As Decimal = 0
                                    Dim TipoMp As String = ""
                                    Dim Estuche As String = "KG "

                                    Select Case UnidadesMedida.Trim

                                        Case "KGM"
                                            Cantidad = Kilos
                                            Estuche = "KG "

                                        Case "BX"
                                            TMP = CType(Kilos, Decimal)
                                            TipoMp = "CAJAS"
                                            Estuche = "KI "

                                        Case "PCE"
                                            TMP = CType(Kilos, Decimal)
                                            TipoMp = "PIEZAS"
                                            Estuche = "ST "

                                        Case "CT"
                                            TMP = CType(Kilos, Decimal)
                                            TipoMp = "CONTAINER"
                                            Estuche = "BOX"

                                    End Select

                                    ' Delivery date and RegIva are read back from the saved
                                    ' header, so the line takes the header's values rather than
                                    ' the file's.
                                    Dim FechaEntr As Date = _ST.Core.Empresa.Docs.AlbV.DimeFechaEntrega(CodigoPed)
                                    Dim RegIva As String = _ST.Core.Empresa.Docs.AlbV.ValorCampo(CodigoPed, "RegIva", False)

                                    ' The returned line number keys the UPDATE below through
                                    ' SIGES_NMLINEA.
                                    Dim IdLinea As Integer = _ST.Core.Empresa.Docs.AlbV.GrabarLinea(CodigoPed, FechaEntr, CodArticulo, "", "", "", RegIva, TMP, Cantidad, 0, 0, 0, 0, 0, "", TipoMp, Observ2, False, 0, "", "")

                                    ' The Integer is converted to Boolean: non-zero means saved, 0
                                    ' means failed. Line failures are logged but not counted in
                                    ' NumPedidosConError.
                                    If IdLinea Then
                                        ' Runs after GrabarLinea so the row exists; TIPO_MP is
                                        ' overwritten with the Estuche code and MARCA_LIN receives
                                        ' the lot.
                                        _Sesion.Db.EjecutarSql("UPDATE " & _ST.Core.Empresa.Docs.TablaAlbVLin & " SET TIPO_MP=" & _Sesion.Db.SQL.PonComillas(Estuche) & ",MARCA_LIN=" & _Sesion.Db.SQL.PonComillas(CodLote) & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodigoPed) & " AND SIGES_NMLINEA=" & IdLinea.ToString, False)

                                        FLog.NuevaLinea("- Grabada línea " & CodigoPed & "-" & IdLinea.ToString & "-" & CodArticulo)

                                    Else
                                        FLog.NuevaLinea("***** Error grabando línea " & CodigoPed & "-" & IdLinea.ToString() & "-" & CodArticulo)
                                    End If
                                End If

                        End Select
                    End If
                Next

                RespNumeroPedidos = NumPedidosCreados

                ' And evaluates both sides; 5 headers created with 1 failure still gives False,
                ' although all 5 were saved.
                If NumPedidosCreados > 0 And NumPedidosConError = 0 Then
                    Return True
                End If

            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Function

        ''' <summary>
        ''' Needs ACCESO_VENTAS. The key ARTICULOS_A_PREPARAR keeps one copy per parent: when
        ''' EstaCargado reports it loaded, no new form is built. True is returned whenever the
        ''' permission is granted, whether or not a form was opened.
        ''' </summary>
        Public Shared Function PantallaArticulosAPreparar(ByRef VentanaPadre As Form) As Boolean

            Try
                ' Comprobamos permisos
                If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ACCESO_VENTAS", True) Then
                    Dim Clave As String = "ARTICULOS_A_PREPARAR"
                    If Not SW.Form.MDI.EstaCargado(VentanaPadre, Clave, True) Then
                        Dim f As New FAlbVArticulosPedidos
                        ' With no parent the form is modal and its Tag is left unset.
                        If VentanaPadre Is Nothing Then
                            f.ShowDialog()
                        Else
                            f.Tag = Clave
                            f.MdiParent = VentanaPadre
                            f.WindowState = FormWindowState.Maximized
                            f.Show()
                        End If
                    End If

                    Return True
                End If

            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Function

        ''' <summary>
        ''' Needs PEDV_LISTA. One list per parent under the key "PEDV", prefilled with the given
        ''' client; sizing and display are left to IniciarFormulario.
        ''' </summary>
        Public Shared Function PantallaLista(ByRef VentanaPadre As Form, Optional Tercero As String = "") As Boolean

            Try
                If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "PEDV_LISTA", True) Then
                    Dim Clave As String = "PEDV"
                    If Not SW.Form.MDI.EstaCargado(VentanaPadre, Clave, True) Then
                        Dim f As New FAlbVLista
                        f.TCliente.Text = Tercero
                        f.Tag = Clave
                        _ST.Core.Empresa.PropiedadesControl.IniciarFormulario(f, VentanaPadre)
                    End If
                End If

            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Function

        ''' <summary>
        ''' Needs ACCESO_VENTAS. The editor is marked as an order through _EsPedido and prefilled
        ''' with party, centre and party type; no instance key is checked, so each call opens
        ''' another editor.
        ''' </summary>
        Public Shared Function PantallaNuevo(ByRef FormPadre As Form, Optional CodTercero As String = "", Optional codCentro As String = "", Optional tipoTercero As String = "") As Boolean
            Try
                ' Comprobamos permisos
                If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ACCESO_VENTAS", True) Then
                    Dim fp As New CalriRia.FAlbVEditar(_ST.Core)
                    fp._EsPedido = True
                    fp.TTercero.Text = CodTercero
                    fp.TCentro.Text = codCentro
                    fp.LTipoTercero.Text = tipoTercero

                    If FormPadre Is Nothing Then
                        fp.ShowDialog()
                    Else
                        fp.WindowState = FormWindowState.Maximized
                        fp.MdiParent = FormPadre
                        fp.Show()
                    End If
                End If

            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Function


    End Class

    ''' <summary>
    ''' Members take implicit values from 0 in declaration order, so PedV is 4 and Vales is 11;
    ''' inserting a member shifts every later value.
    ''' </summary>
    Public Enum TiposDocumentos
        OfeV
        OfeC
        DepCli_E
        DepCli_S
        PedV
        PedC
        AlbV
        AlbC
        FraV
        FraC
        CPV
        Vales
    End Enum

    ''' <summary>
    ''' Implicit values from 0: Provisional 0 through Servido 3.
    ''' </summary>
    Public Enum Estados
        Provisional
        Definitivo
        Aceptado
        Servido
    End Enum

    ''' <summary>
    ''' Implicit values from 0: Manual 0, Documento 1, Importacion 2.
    ''' </summary>
    Public Enum Origenes
        Manual
        Documento
        Importacion
    End Enum

    Public Class Elementos


        ''' <summary>
        ''' Every filter argument is copied into the form, empty ones included, so each field shows
        ''' exactly what the caller passed.
        ''' </summary>
        Public Shared Function PantallaLista(ByRef VentanaPadre As Form, tipoRegistro As FElementosLista.tiposRegistros,
                                 Optional Filtro As String = "", Optional FinalizarAlCerrar As Boolean = False, Optional Listado As String = "",
                                 Optional FechaRecIni As String = "", Optional FechaRecFin As String = "", Optional FechaProdIni As String = "", Optional FechaProdFin As String = "",
                                 Optional FechaEtIni As String = "", Optional FechaEtFin As String = "", Optional LoteOri As String = "", Optional LoteDes As String = "",
                                 Optional Lote2Ori As String = "", Optional Lote2Des As String = "", Optional OrdenMatanza As Integer = 0, Optional SerieOri As String = "", Optional SerieDes As String = "", Optional ParteOri As String = "", Optional ParteDes As String = "",
                                 Optional MatVId As Integer = 0, Optional MatVLinea As Integer = 0, Optional FechaCreaDesde As String = "", Optional FechaCreaHasta As String = "",
                                 Optional IdOrigen As String = "") As Boolean

            Try
                Dim TextoClave As String = "ROL"

                ' Key prefix: "MP" for Transformado, "PT" for Producido, "ROL" for every other
                ' type.
                Select Case tipoRegistro
                    Case FElementosLista.tiposRegistros.Recepcion

                    Case FElementosLista.tiposRegistros.Transformado
                        TextoClave = "MP"

                    Case FElementosLista.tiposRegistros.Producido
                        TextoClave = "PT"

                    Case FElementosLista.tiposRegistros.Almacen

                    Case FElementosLista.tiposRegistros.Vendido

                End Select
                Dim Clave As String = TextoClave

                ' With a parent, the first free suffix from 1 to 1000 is used, so with MP_1 and
                ' MP_2 open the new window is MP_3; if all are taken, the loop ends on _1000 and
                ' that key is used. Without a parent the bare prefix is kept.
                If VentanaPadre IsNot Nothing Then
                    ' Calculamos una clave para que se puedan abrir varias ventanas
                    For i As Integer = 1 To 1000
                        Clave = TextoClave + "_" + i.ToString
                        If SW.Form.MDI.EstaCargado(VentanaPadre, Clave, False) = False Then
                            Exit For
                        End If
                    Next
                End If

                Dim f As New FElementosLista

                Select Case tipoRegistro
                    Case FElementosLista.tiposRegistros.Recepcion
                        f.RaUbicaRecepcion.Checked = True

                    Case FElementosLista.tiposRegistros.Transformado
                        f.RaUbicaTransf.Checked = True

                        ' Destination transformation type and process come from the core settings;
                        ' once prefilled they cannot be edited, and the state group is always
                        ' disabled.
                        f.TDestinoTipoTransf.Text = _ST.Core.TipoTransformacion
                        f.TDestinoProceso.Text = _ST.Core.Proceso

                        ' Si hay proceso no se permite cambiar el estado
                        f.GrEstado.Enabled = False

                        ' Si hay tipo transformación no se permite cambiar
                        If f.TDestinoTipoTransf.Text <> "" Then f.TDestinoTipoTransf.Enabled = False

                        ' Si hay proceso no se permite cambiar
                        If f.TDestinoProceso.Text <> "" Then f.TDestinoProceso.Enabled = False

                        ' Fecha de entrada: hoy
                        f.TFechaEntradaDesde.Text = Format(_ST.Core.Fecha, "d")
                        f.TFechaEntradaHasta.Text = Format(_ST.Core.Fecha, "d")


                    ' Same presets as Transformado, applied to the origin fields.
                    Case FElementosLista.tiposRegistros.Producido
                        f.RaUbicaProducido.Checked = True

                        f.TOrigenTipoTransf.Text = _ST.Core.TipoTransformacion
                        f.TOrigenProceso.Text = _ST.Core.Proceso

                        ' Si hay proceso no se permite cambiar el estado
                        f.GrEstado.Enabled = False

                        ' Si hay tipo transformación no se permite cambiar
                        If f.TOrigenTipoTransf.Text <> "" Then f.TOrigenTipoTransf.Enabled = False

                        ' Si hay proceso no se permite cambiar
                        If f.TOrigenProceso.Text <> "" Then f.TOrigenProceso.Enabled = False

                        ' Fecha de produccion: hoy
                        f.TFechaProduccionDesde.Text = Format(_ST.Core.Fecha, "d")
                        f.TFechaProduccionHasta.Text = Format(_ST.Core.Fecha, "d")

                    Case FElementosLista.tiposRegistros.Almacen
                        f.RaUbicaAlmacen.Checked = True

                    Case FElementosLista.tiposRegistros.Vendido
                        f.RaUbicaVendido.Checked = True

                End Select

                ' EstaCargado finds open windows by this Tag.
                f.Tag = Clave
                f.WindowState = FormWindowState.Maximized
                f.FinalizarAlCerrar = FinalizarAlCerrar
                f.FiltroInicial = Filtro
                f.z_CodigoListado = Listado


                f.TFechaRecepcionDesde.Text = FechaRecIni
                f.TFechaRecepcionHasta.Text = FechaRecFin

                f.TFechaProduccionDesde.Text = FechaProdIni
                f.TFechaProduccionHasta.Text = FechaProdFin

                f.TIdOrigen.Text = IdOrigen

                f.TFechaCreacionDesde.Text = FechaCreaDesde
                f.TFechaCreacionHasta.Text = FechaCreaHasta

                f.TFechaEntradaDesde.Text = FechaEtIni
                f.TFechaEntradaHasta.Text = FechaEtFin

                f.TLoteOrigen.Text = LoteOri
                f.TLote2Origen.Text = Lote2Ori

                f.TLoteDestino.Text = LoteDes
                f.TLote2Destino.Text = Lote2Des

                f.TSeriePrOrigen.Text = SerieOri
                f.TSeriePrDestino.Text = SerieDes

                f.TParteOrigen.Text = ParteOri
                f.TParteDestino.Text = ParteDes

                ' A slaughter order or a MatVId ticks ChMatanza; MatVLinea is applied only
                ' together with a non-zero MatVId.
                If OrdenMatanza <> 0 Then
                    f.ChMatanza.Checked = True
                    f.TNumeroMatanza.Text = OrdenMatanza.ToString
                End If

                If MatVId <> 0 Then
                    f.ChMatanza.Checked = True
                    f.TMatVId.Text = MatVId.ToString
                    If MatVLinea <> 0 Then
                        f.TMatVLinea.Text = MatVLinea.ToString
                    End If
                End If

                If VentanaPadre Is Nothing Then
                    f.ShowDialog()
                Else
                    f.MdiParent = VentanaPadre
                    f.Show()
                End If

                ' Reached once the form is shown, modally or as an MDI child; only an exception
                ' gives False.
                Return True

            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Function
    End Class
#End Region

End Class

''' <summary>
''' Holds a deposit document type with its code and turns the type into a display label.
''' </summary>
Public Class Docu
    Public Enum Tipos
        DepCli_E
        DepCli_S
    End Enum

    ReadOnly Property Codigo As String
    ReadOnly Property Tipo As Tipos

    ''' <summary>
    ''' Types outside the two listed members, e.g. CType(5, Tipos), get "Doc?".
    ''' </summary>
    Public Shared ReadOnly Property NombreTipoDocumento(Tipo As Tipos) As String
        Get
            Select Case Tipo
                Case Tipos.DepCli_E
                    Return "Depósito de cliente: ENTRADA"

                Case Tipos.DepCli_S
                    Return "Depósito de cliente: SALIDA"

            End Select

            Return "Doc?"
        End Get
    End Property

    ''' <summary>
    ''' Delegates to the shared overload with this instance's Tipo.
    ''' </summary>
    Public ReadOnly Property NombreTipoDocumento As String
        Get
            Return NombreTipoDocumento(Tipo)
        End Get
    End Property


    ''' <summary>
    ''' Tipo is a read-only auto-property, so the constructor is where it gets its value.
    ''' </summary>
    Sub New(Tipo As Tipos)
        Me.Tipo = Tipo
    End Sub
End Class

End Namespace
