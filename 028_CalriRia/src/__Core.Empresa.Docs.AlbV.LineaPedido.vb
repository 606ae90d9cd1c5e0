' Adds order lines to the sales delivery-note tables and prints order sheets. GrabarLineaPedido
' builds one line from the order header, the article, the customer's tariff and the VAT tables,
' then inserts it with one SQL INSERT. Two private helpers draw a printed order. ImprimePedidoEnc
' puts the header and column titles on the "T" object. ImprimePedidoLinea pads each line's fields
' so they sit under those titles on the "N" object. All of them share the class's _core and _DB
' objects for lookups and SQL.
Imports SW
Imports System.Data
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting.Native.WebClientUIControl
Imports NorsaNia.NorsaNia
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraBars
Imports System.Drawing
Imports DevExpress.XtraGrid.Views.Grid
Imports StrPrint.StrPrint
Imports StrExtensiones.Extensiones
Imports SL
Imports SL.Datos
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Layout
Imports DevExpress.XtraLayout
Imports System.Security.Cryptography
Imports System.Runtime.InteropServices.WindowsRuntime
Imports CalriRia.__Core.__Empresa
Imports CalriRia.__Core.__Empresa.__Articulos
Imports CalriRia.__Core.__Empresa.__AlbACabE
Imports StrDibal.__Empresa.__Trazabilidad

Partial Public Class __Core

    Partial Public Class __Empresa
        Partial Public Class __Docs
            Partial Public Class __AlbV
                Inherits NorsaNia.__Maestro

                ''' <summary>
                ''' Returns the number of the inserted line, or 0 on any failure. When the header is
                ''' read, the ByRef CodTercero, CodCentro, TipoTercero, RegIva and moneda are
                ''' overwritten, so the caller gets the header's values back.
                ''' </summary>
                Public Function GrabarLineaPedido(ByVal CodPedido As String, Optional ByVal Fecha As Date = Nothing,
                                                   Optional ByVal CodArt As String = "", Optional ByRef CodTercero As String = "", Optional ByRef CodCentro As String = "", Optional ByRef TipoTercero As String = "",
                                                   Optional ByVal UdsPedido As Double = 0,
                                                   Optional ByVal KgsPedido As Double = 0,
                                                   Optional ByVal Precio As Double = 0, Optional ByRef RegIva As String = "",
                                                   Optional ByVal UdReal As Double = 0, Optional KgReal As Double = 0,
                                                   Optional ByVal UdServidas As Double = 0,
                                                   Optional ByVal KgServidos As Double = 0,
                                                   Optional ByVal IdPt As String = "",
                                                   Optional ByVal Descripcion As String = "", Optional ByVal ConceptoPredefinido As String = "",
                                                   Optional ByVal EsIvaIncluido As Boolean = False, Optional NumeroLineaForzado As Integer = 0, Optional ByVal PorcDescuento1 As Double = 0,
                                                   Optional ByRef moneda As String = "") As Integer
                    Try
                        Dim NumLinea As Integer
                        If NumeroLineaForzado > 0 Then
                            NumLinea = NumeroLineaForzado
                        Else
                            Dim OrderDesc As String = "SELECT SIGES_NMLINEA FROM " & _core.Empresa.Docs.TablaAlbVLin & " WHERE COD_PEDIDO=" & CodPedido.SQL_EntreComillas & " ORDER BY SIGES_NMLINEA DESC"
                            Dim A As Object() = _DB.DimeValorCampos(OrderDesc)
                            ' A Nothing result is treated as an order with no lines yet, so
                            ' numbering starts at 1.
                            If A Is Nothing Then
                                NumLinea = 1
                            Else
                                NumLinea = _DB.A_Integer(A(0)) + 1
                            End If
                        End If

                        ' The display order starts equal to the line number.
                        Dim Orden As Integer = NumLinea
                        ' The header is read if either the customer or the currency is missing.
                        ' When it is read, all five header values replace what was passed, not
                        ' only the empty ones.
                        If CodTercero = "" Or moneda = "" Then
                            Dim Q As String = "SELECT COD_TERCERO,RegIva,COD_CENTRO,TIPO_TERCERO,FECHA_ENTREGA,DIVISA FROM " & _core.Empresa.Docs.TablaAlbVCab & " WHERE COD_PEDIDO=" & CodPedido.SQL_EntreComillas
                            Dim A As Object() = _DB.DimeValorCampos(Q)
                            If Not A Is Nothing Then
                                CodTercero = A(0).ToString
                                RegIva = A(1).ToString
                                CodCentro = A(2).ToString
                                TipoTercero = A(3).ToString
                                ' An empty VAT regime on the header falls back to the regime
                                ' stored for the customer and centre.
                                If RegIva = "" Then RegIva = _core.Empresa.Terceros.DimeRegIva(False, CodTercero, CodCentro, TipoTercero)
                                ' A Date left at its default Nothing has year 1, so it passes this
                                ' test and the header's delivery date is used instead.
                                If Fecha.Year < 1900 Then Fecha = CDate(A(4))
                                moneda = A(5).ToString
                            End If
                        End If
                        Dim IdTipoPrecio As Integer
                        Dim PrecioRef As Double
                        ' IdTipoPrecio and PrecioRef start at 0. They are handed to the name
                        ' lookup and are later stored as TIPO_PRECIO and PRECIO_REF.
                        Dim NombreArti As String = _core.Empresa.Articulos.DimeNombreArti(CodArt, CodTercero, CodCentro, IdTipoPrecio, , , , , , PrecioRef)
                        If NombreArti <> "" Then
                            ' A predefined concept replaces the article name. If none was given,
                            ' it takes the name instead.
                            If ConceptoPredefinido <> "" Then NombreArti = ConceptoPredefinido Else ConceptoPredefinido = NombreArti
                        Else
                            ' Without a fallback article that has a name, 0 is returned and no line
                            ' is inserted. Otherwise the line takes the fallback article and the
                            ' unknown code as its concept.
                            Dim vieja As String = CodArt
                            CodArt = _core.ParametroConfiguracion("AlbVArticuloFalloImp")
                            If CodArt = "" Then
                                MsgBox("ARTICULO MAL DEFINIDO " & vieja)
                                Return 0
                            End If
                            NombreArti = _core.Empresa.Articulos.DimeNombreArti(CodArt, CodTercero, CodCentro, IdTipoPrecio)
                            If NombreArti = "" Then
                                MsgBox("ARTICU. MAL DEFINIDO: " & vieja)
                                Return 0
                            End If
                            NombreArti = vieja
                        End If
                        ' The article's state is used both by the tariff price lookup and in the
                        ' ESTADO column.
                        Dim Estado As String = _core.Empresa.Articulos.ValorCampo(CodArt, "Estado").ToString

                        Dim SiIncidencia12 As Boolean = False
                        Dim RegImpuestos As String = _core.Empresa.Articulos.DimeTipoIva(False, CodArt)
                        ' "TASAS" must match exactly; it forces price type 1 and is stored
                        ' unchanged. Any other description has its %GR and %PQ markers expanded,
                        ' so "Lomo %GR" becomes "Lomo -Grande". A %PF marker stays in the text and
                        ' triggers the extra incidence row after the insert.
                        If Descripcion <> "" Then
                            If Descripcion = "TASAS" Then
                                IdTipoPrecio = 1
                            Else
                                Descripcion = Descripcion.Replace("%GR", "-Grande")
                                Descripcion = Descripcion.Replace("%PQ", "-Pequeño")
                                If InStr(Descripcion, "%PF") > 0 Then SiIncidencia12 = True
                            End If
                        End If

                        ' A zero price means it is taken from the tariff of the customer's centre.
                        ' With no tariff found, the line is stored at price 0.
                        If Precio = 0 Then
                            Dim Tarifa As Object() = _core.Empresa.Centros.DimeDatosTerceroC(TipoTercero, CodTercero, CodCentro, , , "TARIFA")
                            If Not Tarifa Is Nothing Then
                                Dim CodTarifa As String = Tarifa(0).ToString
                                Dim FechaPedido As String = ""
                                Dim FechaEntrega As String = ""
                                Dim Q As String = "SELECT FECHA_PEDIDO,FECHA_ENTREGA"
                                Q &= " FROM " & _core.Empresa.Docs.TablaAlbVCab
                                Q &= " WHERE COD_PEDIDO=" & _DB.SQL.PonComillas(CodPedido)
                                Dim A As Object() = _DB.DimeValorCampos(Q)
                                ' If the header row is not found, both dates stay empty strings
                                ' when the calculation date is chosen.
                                If Not A Is Nothing Then
                                    FechaPedido = Format(A(0), "d")
                                    FechaEntrega = Format(A(1), "d")
                                End If
                                Dim FechaCalculo As String = _core.Empresa.Tarifas.DimeFechaCalculo(False, FechaEntrega, FechaPedido)
                                ' The tariff price is computed from the real units and kilos, not
                                ' from the ordered quantities.
                                Precio = _core.Empresa.Tarifas.DimePrecio(False, CodTarifa, CodArt, UdReal, KgReal, moneda, FechaCalculo, , Estado)
                            End If
                        End If
                        Dim porc_iva As Double
                        Dim POrc_recargo As Double
                        ' The VAT and surcharge percentages depend on the line date, the
                        ' customer's VAT regime and the article's tax code.
                        _core.Sistema.TiposOperacion.DimeTipos(Fecha, RegIva, RegImpuestos, porc_iva, POrc_recargo)
                        Dim PrecioConIVA As Double
                        ' Both the net and the gross price are kept. With 21% VAT and 0 surcharge,
                        ' an included price of 121 gives a net of 100, and a net of 100 gives 121.
                        ' With 21 + 5.2 the factor is 1.262.
                        If EsIvaIncluido Then
                            PrecioConIVA = Precio
                            Precio = PrecioConIVA / (1 + (porc_iva + POrc_recargo) / 100)
                        Else
                            PrecioConIVA = Precio * (1 + (porc_iva + POrc_recargo) / 100)
                        End If
                        Dim AUdsPedido As Boolean = False
                        Dim AKgsPedido As Boolean = False
                        ' Only articles of unit type "C" convert between units and kilos. The
                        ' flags record which quantity was derived, for the UdSonCalculadas and
                        ' kgSonCalculados columns.
                        Dim Valores As Object() = _core.Empresa.Articulos.ValorCampos(CodArt, "TIPO_UD,PESO_MEDIO,FactorCalculoUd")
                        If Not Valores Is Nothing Then
                            Dim TipoUd As String = Valores(0).ToString
                            If TipoUd = "C" Then
                                Dim PesoMedio As Double = _DB.A_Double(Valores(1))
                                ' With only kilos given, units are derived. With factor 0 and an
                                ' average weight of 1.5, 12 kg gives 8 units; with factor 2, 12 kg
                                ' gives 24 units. When factor and weight are both 0, the units
                                ' stay 0 and no flag is set.
                                If UdsPedido = 0 And KgsPedido <> 0 Then
                                    Dim FactorCalculoUd As Double = _DB.A_Double(Valores(2))
                                    If FactorCalculoUd = 0 Then
                                        If PesoMedio <> 0 Then
                                            UdsPedido = KgsPedido / PesoMedio
                                            AUdsPedido = True
                                        End If
                                    Else
                                        UdsPedido = KgsPedido * FactorCalculoUd
                                        AUdsPedido = True
                                    End If
                                ElseIf UdsPedido <> 0 And (KgsPedido = 0 OrElse (Math.Abs(KgsPedido - (UdsPedido * PesoMedio)) <= 1 / 100)) Then
                                    KgsPedido = UdsPedido * PesoMedio
                                    AKgsPedido = True
                                End If
                            End If
                        End If
                        ' The INSERT starts with empty column and value lists, and each call adds
                        ' one column. The last argument is True for the columns passed as text and
                        ' False for numeric ones.
                        Dim Q1 As String = "INSERT INTO " & _core.Empresa.Docs.TablaAlbVLin & " () VALUES ()"
                        Q1 = _DB.SQL.ColocarCampoINSERT(Q1, "COD_PEDIDO", CodPedido, True)
                        Q1 = _DB.SQL.ColocarCampoINSERT(Q1, "SIGES_NMLINEA", Format(NumLinea), False)
                        Q1 = _DB.SQL.ColocarCampoINSERT(Q1, "Orden", Format(Orden), False)
                        Q1 = _DB.SQL.ColocarCampoINSERT(Q1, "COD_ARTICULO", CodArt, True)
                        ' At creation the current quantities (UDS, PESO) and the initial ones
                        ' (UD_INI, KG_INI) get the same values.
                        Q1 = _DB.SQL.ColocarCampoINSERT(Q1, "UDS", _DB.SQL.A_Numero(UdsPedido), False)
                        Q1 = _DB.SQL.ColocarCampoINSERT(Q1, "PESO", _DB.SQL.A_Numero(KgsPedido), False)
                        Q1 = _DB.SQL.ColocarCampoINSERT(Q1, "UD_INI", _DB.SQL.A_Numero(UdsPedido), False)
                        Q1 = _DB.SQL.ColocarCampoINSERT(Q1, "KG_INI", _DB.SQL.A_Numero(KgsPedido), False)
                        ' CInt(True) is -1 in Visual Basic, so Math.Abs turns the flags into 1 or
                        ' 0.
                        Q1 = _DB.SQL.ColocarCampoINSERT(Q1, "UdSonCalculadas", Math.Abs(CInt(AUdsPedido)).ToString, False)
                        Q1 = _DB.SQL.ColocarCampoINSERT(Q1, "kgSonCalculados", Math.Abs(CInt(AKgsPedido)).ToString, False)

                        ' "0.0####" keeps at least one and at most five decimals, so 12.3456789 is
                        ' stored as 12.34568 and 7 as 7.0.
                        Q1 = _DB.SQL.ColocarCampoINSERT(Q1, "PRECIO", _DB.SQL.A_Numero(Format(Precio, "0.0####")), False)

                        Q1 = _DB.SQL.ColocarCampoINSERT(Q1, "DESC1", _DB.SQL.A_Numero(Format(PorcDescuento1, "0.0####")), False)

                        Q1 = _DB.SQL.ColocarCampoINSERT(Q1, "TIPO_PRECIO", Format(IdTipoPrecio), False)
                        Q1 = _DB.SQL.ColocarCampoINSERT(Q1, "CodIva", RegImpuestos, True)
                        Q1 = _DB.SQL.ColocarCampoINSERT(Q1, "CONCEPTO", NombreArti, True)
                        Q1 = _DB.SQL.ColocarCampoINSERT(Q1, "DESCRIPCION", Descripcion, True)
                        Q1 = _DB.SQL.ColocarCampoINSERT(Q1, "PORC_IVA", _DB.SQL.A_Numero(porc_iva), False)
                        Q1 = _DB.SQL.ColocarCampoINSERT(Q1, "PORC_RECARGO", _DB.SQL.A_Numero(POrc_recargo), False)
                        Q1 = _DB.SQL.ColocarCampoINSERT(Q1, "PRECIO_IVA_INCLUIDO", _DB.SQL.A_Numero(Format(PrecioConIVA, "0.0####")), False)


                        Q1 = _DB.SQL.ColocarCampoINSERT(Q1, "UD_REAL", _DB.SQL.A_Numero(UdReal), False)
                        Q1 = _DB.SQL.ColocarCampoINSERT(Q1, "KG_REAL", _DB.SQL.A_Numero(KgReal), False)
                        Q1 = _DB.SQL.ColocarCampoINSERT(Q1, "UD_SERV", _DB.SQL.A_Numero(UdServidas), False)
                        Q1 = _DB.SQL.ColocarCampoINSERT(Q1, "KG_SERV", _DB.SQL.A_Numero(KgServidos), False)
                        Q1 = _DB.SQL.ColocarCampoINSERT(Q1, "TOTAL_PIEZAS", "0", False)
                        Q1 = _DB.SQL.ColocarCampoINSERT(Q1, "PRECIO_REF", _DB.SQL.A_Numero(PrecioRef), False)
                        Q1 = _DB.SQL.ColocarCampoINSERT(Q1, "ID_PT", IdPt, True)
                        Q1 = _DB.SQL.ColocarCampoINSERT(Q1, "ESTADO", Estado, True)

                        ' A zero result from EjecutarSql is treated as a failed insert. The line
                        ' number is then not returned and the incidence row is not written.
                        If _DB.EjecutarSql(Q1) = 0 Then
                            Util.DarMensaje("Fallo al grabar linea " & NumLinea)
                            Return 0
                        End If

                        ' The incidence row uses code 12 and is tied to the order and the new line
                        ' number. Its insert result is not checked, so NumLinea is returned either
                        ' way.
                        If SiIncidencia12 Then
                            Q1 = "INSERT INTO TB_INCIDENCIAS () VALUES ()"
                            Q1 = _DB.SQL.ColocarCampoINSERT(Q1, "COD_PEDIDO", CodPedido, True)
                            Q1 = _DB.SQL.ColocarCampoINSERT(Q1, "LINEA", Format(NumLinea), False)
                            Q1 = _DB.SQL.ColocarCampoINSERT(Q1, "COD_INCIDENCIA", "12", True)
                            Q1 = _DB.SQL.ColocarCampoINSERT(Q1, "NUM_INCIDENCIA", "1", False)
                            Q1 = _DB.SQL.ColocarCampoINSERT(Q1, "INCIDENCIA", "Precio fijo PocketPC", True)
                            _DB.EjecutarSql(Q1)
                        End If
                        Return NumLinea
                    Catch ex As Exception
                        Util.MostrarError(ex)
                        Return 0
                    End Try
                End Function

                '---------------------------------------------------------------------------------------------------
                '
                ' pedidos
                '
                '---------------------------------------------------------------------------------------------------

                Private Function ImprimePedidoEnc(ByRef StrP As StrPrint.StrPrint, ByVal CodPedido As String,
                                               ByRef RespTipoTercero As String, ByRef RespCodTercero As String,
                                               ByRef RespCentro As String, ByRef RespObservacion As String,
                                               ByVal Comentario As String) As Boolean
                    ' Reads the order header row and draws the delegation, the delivery details,
                    ' the barcode, the customer, the address and the route. It then draws the
                    ' column titles. It returns the customer type, code and centre and the header
                    ' observations through its ByRef parameters. It returns False only when the
                    ' order is missing or an exception occurs.
                    Try

                        Dim NombreDelegacion As String = ""
                        Dim DireccionDelegacion As String = ""
                        Dim Direccion2Delegacion As String = ""
                        Dim PoblacionDelegacion As String = ""
                        Dim CPDelegacion As String = ""
                        Dim ProvinciaDelegacion As String = ""
                        Dim TlfDelegacion As String = ""
                        ' The current company's delegation fills the name and address parts that
                        ' are drawn at the top left.
                        Dim DelegCompleta As String = _core.Empresa.Delegaciones.DimeNombre_Y_Mas(_core.Sistema.Empresa.Delegacion, NombreDelegacion, DireccionDelegacion, Direccion2Delegacion, PoblacionDelegacion, CPDelegacion, ProvinciaDelegacion, TlfDelegacion)

                        Dim Qry2 As String = "SELECT * FROM " & _core.Empresa.Docs.TablaAlbVCab & " WHERE COD_PEDIDO=" & _DB.SQL.PonComillas(CodPedido)
                        Dim TPed As DataTable = _DB.DataTable(Qry2)
                        If TPed Is Nothing OrElse TPed.Rows.Count = 0 Then
                            MsgBox("Pedido " & CodPedido & " no encontrado")
                            Return False
                        End If
                        Dim R As DataRow = TPed.Rows(0)
                        RespTipoTercero = R("TIPO_TERCERO").ToString
                        Dim FechaEntrega As Date
                        ' A missing delivery date or customer only shows a message. Printing goes
                        ' on, and FechaEntrega keeps its default value.
                        If IsDate(R("FECHA_ENTREGA")) Then FechaEntrega = R("FECHA_ENTREGA") Else MsgBox("FECHA DE ENTREGA SIN DEFINIR")
                        ' The customer code is read from the second column of SELECT * by
                        ' position, not by name.
                        RespCodTercero = R(1).ToString
                        If RespCodTercero = "" Then MsgBox("Cliente sin definir")

                        Dim MyFont14G As New Font("Times New Roman", 14)
                        ' This 34-point font is used only for the day code at the top right.
                        Dim MyFont20G As New Font("Times New Roman", 34)
                        StrP.DibujaTexto("T", NombreDelegacion, 20, 1, MyFont14G)
                        Dim CodigoDia As String = R("CODIGO_DIA").ToString
                        StrP.DibujaTexto("T", CodigoDia, 180, 12, MyFont20G)

                        Dim TituloHoraReparto As String
                        ' Delivery time 1 prints "Normal" and 2 prints "1ªHora". Any other value
                        ' prints both options, each preceded by ChrW(141).
                        Select Case _DB.A_Integer(R("HORA_REPARTO"))
                            Case 1 : TituloHoraReparto = "Normal"
                            Case 2 : TituloHoraReparto = "1ªHora"
                            Case Else : TituloHoraReparto = ChrW(141) & "Normal  " & ChrW(141) & "1ªhora"
                        End Select
                        Dim MyFont8GB As New Font("Courier New", 8, FontStyle.Bold)
                        If IsDate(R("FECHA_PEDIDO")) Then StrP.DibujaTexto("T", "FECHA PEDIDO: " & Format(R("FECHA_PEDIDO"), "dd/MM/yyyy HH:mm"), 100, 1, MyFont8GB)
                        StrP.DibujaTexto("T", "Servir el " & Format(FechaEntrega, "dddd") & "  " & Format(FechaEntrega, "d") & " " & TituloHoraReparto, 100, 5, MyFont14G)

                        StrP.DibujaTexto("T", "Nº PEDIDO: " & CodPedido, 100, 10, MyFont8GB)
                        ' An empty FuenteCodigoBarras setting falls back to the built-in font
                        ' name.
                        Dim FontCodigoBarras As String = _core.ParametroConfiguracion("FuenteCodigoBarras")
                        If FontCodigoBarras = "" Then FontCodigoBarras = "HardSoft Code 39 OCR"
                        Dim MyFontBarras14 As New Font(FontCodigoBarras, 14)
                        ' Every 0 becomes C and every 5 becomes S. The result is wrapped in
                        ' asterisks, which Code 39 fonts use as start and stop marks, and a 0 is
                        ' appended: "A105" becomes "*A1CS*0".
                        Dim CB As String = "*" & CodPedido.Replace("0", "C").Replace("5", "S") & "*0"
                        StrP.DibujaTexto("T", CB, 120, 13, MyFontBarras14)


                        Dim MyFont10G As New Font("Times New Roman", 10)

                        StrP.DibujaTexto("T", Trim(DireccionDelegacion & " " & Direccion2Delegacion), 20, 6, MyFont10G)
                        StrP.DibujaTexto("T", PoblacionDelegacion & " " & CPDelegacion & "-" & ProvinciaDelegacion, 20, 10, MyFont10G)


                        Dim NombreTercero As String = _core.Empresa.Terceros.DimeNombre(RespCodTercero)
                        Dim OtroNombre As String = _core.Empresa.Terceros.ValorCampo_s(RespCodTercero, "OTRO_NOMBRE")
                        StrP.DibujaTexto("T", "CLIENTE:" & RespCodTercero.STR_PonEspacios(9) & NombreTercero, 100, 22, MyFont8GB)

                        If OtroNombre <> "" Then StrP.DibujaTexto("T", OtroNombre, 100, 25, MyFont8GB)

                        ' The centre name is printed only when the header has a centre. The code
                        ' is first resolved through the customer type and code.
                        RespCentro = R("COD_CENTRO").ToString
                        If RespCentro <> "" Then
                            Dim CodCentro As String = _core.Empresa.Centros.DimeCodigoCentro(RespTipoTercero, RespCodTercero, RespCentro)
                            StrP.DibujaTexto("T", "CENTRO: " & RespCentro.STR_PonEspacios(9) & _core.Empresa.Centros.DimeNombre(CodCentro), 100, 28, MyFont8GB)
                        End If
                        StrP.DibujaTexto("T", "DIRECCION: " & R("SIGLA").ToString & " " & R("DIRECCION").ToString, 100, 31, MyFont8GB)
                        StrP.DibujaTexto("T", R("CDPOSTAL").ToString & " " & R("POBLACION").ToString & " - " & R("PROVINCIA").ToString, 110, 34, MyFont8GB)

                        StrP.DibujaTexto("T", "REPART.: " & R("REPARTIDOR").ToString, 20, 30, MyFont14G)
                        StrP.DibujaTexto("T", "RUTA: " & R("COD_RUTA").ToString & " Orden " & R("ORDEN_RUTA").ToString, 20, 35, MyFont14G)

                        ' The observations are handed back to the caller and not drawn here. The
                        ' comment is drawn indented by five spaces, with no coordinates given.
                        RespObservacion = R("OBSERVACIONES").ToString
                        Dim Comenta As String = Space(5) & Comentario
                        StrP.DibujaTexto("T", Comenta, MyFont14G)

                        ' This band at height 42, 5 units tall, holds the column titles drawn at
                        ' height 43.
                        StrP.DibujaRectanguloR("T", 15, 42, 180, 5, StrPrint.DialogPrint.eConBorde.NO)

                        StrP.DibujaTexto("T", "   Uds    Kg    Codigo  Artículo                      Precio  Est-Marca Uds.real  Peso real", 20, 43, MyFont8GB)

                        'linea en blanco de menos de 4 mm
                        StrP.DibujaTexto("T", ".", 0, 48)

                        Return True
                    Catch ex As Exception
                        Util.MostrarError(ex)
                        Return False
                    End Try

                End Function


                ''' <summary>
                ''' Draws one order line as a fixed-width row on the "N" object, followed by
                ''' optional rows for the concept's second part, the incidence, the observation and
                ''' the VAT-included price, and a separator. The widths match the header's column
                ''' titles. Returns False only when an exception occurs.
                ''' </summary>
                Private Function ImprimePedidoLinea(ByVal StrP As StrPrint.StrPrint, ByVal Uds As Double,
                                                    ByVal Kgs As Double,
                                                    ByVal Codigo As String,
                                                    ByVal Concepto As String, ByVal Precio As Double,
                                                    ByVal Estado As String, ByVal Observacion As String,
                                                    ByVal UdsReal As Double, ByVal KgReal As Double,
                                                    ByVal Incidencia As String, ByVal PrecioConIva As Double,
                                                    ByVal Marca As String) As Boolean
                    Try
                        Dim Cad As String
                        Dim Concepto2 As String = ""
                        Dim PosibleMarca As String = ""
                        StrP.NuevoObjeto("N", "CS")
                        ' When the concept holds a line feed, the text returned by VCad is printed
                        ' in brackets on its own row, under the article column.
                        If InStr(Concepto, Chr(10)) <> 0 Then
                            Concepto2 = VCad(Concepto, Chr(10))
                        End If
                        ' Zero quantities are replaced by the same number of blanks as the printed
                        ' field: 13 + 5 + 1 = 19 for units and 7 + 1 = 8 for kilos. This keeps
                        ' every later column aligned.
                        If Uds <> 0 Then
                            Cad = Space(13) & Format(Uds).STR_PonEspacios(5, True) & " "
                        Else
                            Cad = Space(19)
                        End If
                        If Kgs <> 0 Then
                            Cad &= Format(Kgs, _core.FormatoPeso).STR_PonEspacios(7, True) & " "
                        Else
                            Cad &= Space(8)
                        End If
                        ' The code is padded to 7 characters and the concept is fitted to 30
                        ' characters, matching the Codigo and Artículo titles.
                        Cad &= Codigo.STR_PonEspacios(7) & " "
                        Cad &= Concepto.AjustaLongitud(30)
                        ' Any non-zero PedVOcultarPrecio setting hides the price and leaves 8
                        ' blanks in its place.
                        If _core.ParametroConfiguracion("PedVOcultarPrecio").A_Integer Then
                            Cad &= Space(8)
                        Else
                            Cad &= Format(Precio).STR_PonEspacios(7, True) & " "
                        End If
                        ' A lowercase "f" or "c" state is uppercased and other states are kept.
                        ' The state is joined to the brand and cut to 10 characters: state "c"
                        ' with brand "ACME123456" prints as "C-ACME1234".
                        If Estado <> "" Or Marca <> "" Then
                            If UCase(Estado) = "F" Then Estado = "F" Else If UCase(Estado) = "C" Then Estado = "C"
                            PosibleMarca = Estado & "-" & Marca
                        End If
                        If Len(PosibleMarca) > 10 Then PosibleMarca = Strings.Left(PosibleMarca, 10)
                        Cad &= PosibleMarca.STR_PonEspacios(10)
                        ' Real units and kilos are printed only when positive. Otherwise the
                        ' columns are filled with 8 and 11 blanks.
                        If UdsReal > 0 Then
                            Cad &= Format(UdsReal).STR_PonEspacios(8, True)
                        Else
                            Cad &= Space(8)
                        End If
                        If KgReal > 0 Then
                            Cad &= Format(KgReal, _core.FormatoPeso).STR_PonEspacios(11, True)
                        Else
                            Cad &= Space(11)
                        End If
                        StrP.DibujaTexto("N", Cad)
                        If Concepto2 <> "" Then StrP.DibujaTexto("N", Space(41) & "(" & Concepto2 & ")")
                        If Incidencia <> "" Then StrP.DibujaTexto("N", Space(41) & Incidencia)
                        If Observacion <> "" Then StrP.DibujaTexto("N", Space(1) & Observacion)
                        ' A non-zero VAT-included price gets its own row in the euro format. Every
                        ' line ends with a row of 90 em dashes (ChrW(8212)), indented 13 spaces.
                        If PrecioConIva <> 0 Then StrP.DibujaTexto("N", Format(PrecioConIva, _core.FormatoEur))
                        StrP.DibujaTexto("N", Space(13) & StrDup(90, ChrW(8212)))
                        Return True
                    Catch ex As Exception
                        Util.MostrarError(ex)
                        Return False
                    End Try
                End Function

            End Class

            Partial Public Class __LineasAlbV
                Inherits NorsaNia.__Maestro

                Private _core As __Core

            End Class


        End Class

    End Class

End Class
