' Builds two fixed-width text exports for one delivery note, identified by CodPedido. Each record
' is built by joining padded fields, records are joined with vbCrLf, and the whole text is written
' in one call at the end. InflueGenerarDesadv reads the note header and lines and writes a '0'
' header record and one '3' record per article line. It then writes '4' records that split each
' article's quantity across the centres of a breakdown third party, plus a '4' record for any
' quantity left over. MandarAvisoDeExpedicion reads palet data keyed by SSCC and writes a '00'
' header, a '01' record per palet and a '02' record per palet line. Both functions need the
' current delegation's EAN data, stop with False when required data or a file name is missing, and
' pass exceptions to SW.Util.MostrarError before returning False.
Option Strict Off
Option Explicit On
Imports StrExtensiones
Imports SL


Namespace StrTrazabilidad.StrT
Partial Public Class Doc

    Partial Friend Class Edi

        ''' <summary>
        ''' Returns True only after the file is written. Archivo is ByRef, so the path that gets
        ''' chosen flows back to the caller. When the caller already passes a path, no prompt or
        ''' existence check is done. If the header row is not found, control reaches End Function
        ''' and the result is False.
        ''' </summary>
        Public Shared Function InflueGenerarDesadv(ByVal CodPedido As String, ByRef Archivo As String) As Boolean
            Try
                ' The file name is resolved in order: the caller's value, then the
                ' "EdiDesadvArchivo" configuration parameter, then the result of
                ' SW.Util.FormGuardarArchivo. An empty result after all three is treated as a
                ' cancellation.
                If Archivo = "" Then
                    Archivo = ModGlobal._ST.Core.ParametroConfiguracion("EdiDesadvArchivo")
                    If Archivo = "" Then Archivo = SW.Util.FormGuardarArchivo("Archivo DESADV a generar", "Desadv.asc", "Archivos DESADV|*.asc")
                    If Archivo = "" Then
                        MsgBox("operación cancelada")
                        Return False
                    End If

                    ' An existing file needs the user's consent to append. Answering No clears
                    ' Archivo, so the caller does not get back a path that was never written.
                    If IO.File.Exists(Archivo) Then
                        If MsgBox("El archivo ya existe. Añadiré los datos al final de los datos existentes.", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                            MsgBox("Operación cancelada")
                            Archivo = ""
                            Return False
                        End If
                    End If
                End If

                Dim SeparadorDecimal As String = ModGlobal._ST.Core.SeparadorDecimal
                Dim GLN As String = ""
                Dim AlbV() As Object
                Dim Sql As String = ""

                Dim Contador As Integer = 0


                Dim DelegacionEan As String = ""
                Dim DelegacionEan2 As String = ""
                Dim DelegacionEan3 As String = ""
                Dim DelegacionEan4 As String = ""
                Dim DelegacionEan5 As String = ""
                Dim DelegacionEan6 As String = ""
                ' The delegation's GLN later fills both sender slots of the header. The
                ' DelegacionEan variables only serve as output slots here and are cleared before
                ' they are reused.
                Datos.Delegaciones.DimeDatosEan(GLN, DelegacionEan, DelegacionEan2, DelegacionEan3, DelegacionEan4, DelegacionEan5, DelegacionEan6)
                If GLN = "" Then
                    MsgBox("Debe definir el EAN en la delegación actual")
                    Return False
                End If
                ' AjustaLongitud(13, False) brings each EAN to the 13-character slot the header
                ' gives it. The same call is applied to every party EAN below.
                GLN = GLN.AjustaLongitud(13, False)
                Sql = "SELECT COD_TERCERO,COD_CENTRO,TIPO_TERCERO,SIGES_CDNUMERO"
                ' The order of the selected columns fixes the AlbV indexes read below. Adding or
                ' reordering columns means shifting every index.
                Sql = Sql + ",FECHA_ENTREGA,FECHA_PEDIDO,EDI_ORDER,REF_PED_CLIENTE,NC_SECCION FROM " + ModGlobal._ST.Core.Empresa.Docs.TablaAlbVCab + " WHERE COD_PEDIDO=" + ModGlobal._Sesion.Db.SQL.PonComillas(CodPedido)
                AlbV = ModGlobal._Sesion.Db.DimeValorCampos(Sql)
                ' When no header row is found, nothing is built or written.
                If AlbV IsNot Nothing Then

                    Dim CodTercero As String = AlbV(0).ToString
                    Dim CodCentro As String = AlbV(1).ToString
                    Dim TipoTercero As String = AlbV(2).ToString
                    Dim Pedido As String = AlbV(3).ToString
                    Dim FechaEntrega As DateTime
                    Dim FechaPedido As DateTime
                    ' A missing or non-date value falls back to the current time, so the date
                    ' fields are never blank.
                    If IsDate(AlbV(4)) Then FechaEntrega = AlbV(4) Else FechaEntrega = Now
                    If IsDate(AlbV(5)) Then FechaPedido = AlbV(5) Else FechaPedido = Now
                    Dim NumeroPedidoCliente As String = AlbV(6).ToString
                    ' EDI_ORDER is preferred and REF_PED_CLIENTE is the fallback. The result also
                    ' filters the optional breakdown query further down.
                    If NumeroPedidoCliente = "" Then NumeroPedidoCliente = AlbV(7).ToString
                    Dim SeccionEntrega As String = AlbV(8).ToString
                    Dim EanTercero As String = ""
                    Dim EanProveedor As String = ""
                    Dim EanEntrega As String = ""
                    Dim EanMercancia As String = ""
                    ' These are cleared because the same variables are passed as outputs to
                    ' Datos.Terceros.DimeDatosEan, where they hold different data than in the
                    ' delegation call.
                    DelegacionEan6 = ""
                    DelegacionEan5 = ""
                    DelegacionEan4 = ""
                    DelegacionEan3 = ""
                    DelegacionEan2 = ""
                    DelegacionEan = ""

                    Dim bEncontrado As Boolean = False
                    Dim NombreTercero As String = ""
                    Dim NombreTerceroEspecial As String = ""
                    Dim NombreDesglose As String = ""
                    Dim NombreMercancia As String = ""
                    Dim DireccionTercero As String = ""
                    Dim DireccionTerceroEspecial As String = ""
                    Dim DireccionDesglose As String = ""
                    Dim DireccionMercancia As String = ""
                    Dim MunicipioTercero As String = ""
                    Dim MunicipioTerceroEspecial As String = ""
                    ' The Boolean result gates the whole export: if the customer's EAN data is not
                    ' found, the function returns False before anything is written. The delivery
                    ' EAN is also reused as the goods EAN.
                    bEncontrado = Datos.Terceros.DimeDatosEan(CodTercero, CodCentro, TipoTercero, EanTercero, DelegacionEan6, DelegacionEan5, DelegacionEan4, DelegacionEan3, DelegacionEan2, EanProveedor, EanEntrega, DelegacionEan, NombreTercero, NombreTerceroEspecial, NombreDesglose, NombreMercancia, DireccionTercero, DireccionTerceroEspecial, DireccionDesglose, DireccionMercancia, MunicipioTercero, MunicipioTerceroEspecial)
                    If bEncontrado Then
                        EanTercero = EanTercero.AjustaLongitud(13, False)
                        EanProveedor = EanProveedor.AjustaLongitud(13, False)
                        EanEntrega = EanEntrega.AjustaLongitud(13, False)
                        EanMercancia = EanEntrega
                    Else
                        Return False
                    End If


                    ' A non-empty EDI_TerceroDesglose value names another third party whose closed
                    ' delivery notes split each article line into '4' records. When it is empty,
                    ' only remainder records follow each line.
                    Dim CodigoTercero As String = Datos.Terceros.DimeDato(CodTercero, "EDI_TerceroDesglose")
                    ' The header record widths are 1+13+35+6+3×12+35+35+12+5×13+13+10+51, which is
                    ' 312 characters when each field fills its width.
                    Dim LineaPlana As String = "0"
                    LineaPlana = LineaPlana + EanTercero

                    LineaPlana = LineaPlana + STR_PonEspacios(Pedido, 35, False)

                    ' This fixed literal sits between the note number and the date slots. The
                    ' delivery date fills all three 12-character date slots.
                    LineaPlana = LineaPlana + "3519  "
                    Dim Fecha As String = Format(FechaEntrega, "yyyyMMdd")
                    LineaPlana = LineaPlana + STR_PonEspacios(Fecha, 12, False)
                    LineaPlana = LineaPlana + STR_PonEspacios(Fecha, 12, False)
                    LineaPlana = LineaPlana + STR_PonEspacios(Fecha, 12, False)

                    LineaPlana = LineaPlana + STR_PonEspacios(Pedido, 35, False)
                    LineaPlana = LineaPlana + STR_PonEspacios(NumeroPedidoCliente, 35, False)
                    Fecha = Format(FechaPedido, "yyyyMMdd")
                    LineaPlana = LineaPlana + STR_PonEspacios(Fecha, 12, False)
                    LineaPlana = LineaPlana + GLN
                    LineaPlana = LineaPlana + GLN
                    LineaPlana = LineaPlana + EanEntrega
                    LineaPlana = LineaPlana + EanMercancia
                    LineaPlana = LineaPlana + EanProveedor
                    LineaPlana = LineaPlana + Space(13)
                    LineaPlana = LineaPlana + STR_PonEspacios(SeccionEntrega, 10, False)
                    LineaPlana = LineaPlana + Space(51)
                    Dim Contenido As String = LineaPlana
                    ' Ordering by SIGES_NMLINEA makes the '3' record numbers follow the order of
                    ' the note's lines. With no lines, the file holds only the header.
                    Sql = "SELECT COD_ARTICULO,CONCEPTO,UD_REAL,KG_REAL,UDS,TIPO_PRECIO FROM " & ModGlobal._ST.Core.Empresa.Docs.TablaAlbVLin & " WHERE COD_PEDIDO=" & ModGlobal._Sesion.Db.SQL.PonComillas(CodPedido) & " ORDER BY SIGES_NMLINEA"
                    Dim Dt As DataTable = ModGlobal._Sesion.Db.DataTable(Sql)
                    If Dt IsNot Nothing AndAlso Dt.Rows.Count > 0 Then
                        For Each R As DataRow In Dt.Rows
                            Contador = Contador + 1
                            ' Contador numbers the '3' records from 1, runs across the whole note
                            ' and is padded to 4 characters.
                            LineaPlana = "3" + STR_PonEspacios(Format(Contador, ""), 4, False)
                            Dim CodArticulo As String = R(0).ToString
                            Dim NumeroEnvases As Integer = 0
                            Dim CodArticuloCliente As String = ""
                            Dim EanArticuloCliente As String = ""
                            ' The call fills CodArticuloCliente, EanArticuloCliente and
                            ' NumeroEnvases through its arguments. A zero NumeroEnvases is raised
                            ' to 1 so the multiplications below do not wipe out quantities.
                            Dim NombreArticuloCliente As String = ModGlobal._ST.Core.Empresa.Articulos.DimeNombreArticuloCliente(CodArticulo, CodTercero, CodCentro, CodArticuloCliente, EanArticuloCliente, "", NumeroEnvases)
                            If NumeroEnvases = 0 Then NumeroEnvases = 1
                            Dim EanDefinido As String = EanArticuloCliente
                            ' The EAN is resolved in order: the customer-specific code, then the
                            ' article's COD_EAN, then a typed answer requested for this article
                            ' line. A blank answer is written as blanks.
                            If EanDefinido = "" Then
                                EanDefinido = ModGlobal._ST.Core.Empresa.Articulos.ValorCampo(CodArticulo, "COD_EAN").ToString
                                If EanDefinido = "" Then EanDefinido = InputBox("No se ha definido el EAN del artículo: " + CodArticulo + vbCrLf + "¿EAN?")
                            End If
                            ' A 12-digit code is completed with the check digit from __DigitoEan,
                            ' giving 13 digits. Codes of other lengths are left untouched.
                            If Len(EanDefinido) = 12 Then EanDefinido = EanDefinido + SL.Datos.__CodigosBarras.__DigitoEan(EanDefinido, 0)
                            Dim NombreArticulo As String
                            If NombreArticuloCliente <> "" Then NombreArticulo = NombreArticuloCliente Else NombreArticulo = R(1).ToString

                            ' The '3' record widths are 1+4+17+35+35+35+3+15+15+60, which is 220
                            ' characters.
                            LineaPlana = LineaPlana + AjustaLongitud(EanDefinido, 17, False)
                            LineaPlana = LineaPlana + AjustaLongitud(CodArticuloCliente, 35, False)
                            LineaPlana = LineaPlana + AjustaLongitud(CodArticulo, 35, False)
                            LineaPlana = LineaPlana + AjustaLongitud(NombreArticulo, 35, False)
                            LineaPlana = LineaPlana + Space(3)
                            ' Example: UD_REAL 2 with NumeroEnvases 6 gives "12". With TipoPrecio
                            ' 1, the weight field copies this text, and the copy happens before
                            ' the fallbacks. So if UD_REAL is 0, the weight stays "0" while the
                            ' units fall back to the UDS column (read into Precio) times the
                            ' envases, and then to the envases alone, e.g. "6".
                            Dim CantidadUds As String = Format(ModGlobal._Sesion.Db.A_Double(R(2)) * NumeroEnvases, "")
                            Dim CantidadPeso As String = R(3).ToString
                            Dim Precio As Double = ModGlobal._Sesion.Db.A_Double(R(4))
                            Dim TipoPrecio As Integer = ModGlobal._Sesion.Db.A_Integer(R(5))
                            If TipoPrecio = 1 Then CantidadPeso = CantidadUds
                            If CantidadUds.A_Double = 0 Then CantidadUds = Format(Precio * NumeroEnvases, "")
                            If CantidadUds.A_Double = 0 Then CantidadUds = Format(NumeroEnvases, "")

                            ' These start at the full line quantities and are reduced by each
                            ' breakdown record. Whatever is left becomes the remainder '4' record.
                            Dim BaseImponibleReal As Double = CantidadUds.A_Double
                            Dim BaseImponibleRealKg As Double = CantidadPeso.A_Double
                            Dim bDesglosado As Boolean = False
                            ' The numeric values are taken first, so A_Double still parses the
                            ' local separator. Only the written text switches to "." as its
                            ' decimal mark.
                            If SeparadorDecimal <> "." Then
                                CantidadUds = CantidadUds.Replace(SeparadorDecimal, ".")
                                CantidadPeso = CantidadPeso.Replace(SeparadorDecimal, ".")
                            End If

                            LineaPlana = LineaPlana + STR_PonEspacios(CantidadPeso, 15, False)
                            LineaPlana = LineaPlana + STR_PonEspacios(CantidadUds, 15, False)
                            LineaPlana = LineaPlana + Space(60)
                            Contenido = Contenido + vbCrLf + LineaPlana
                            If CodigoTercero <> "" Then

                                ' The query sums, per centre and type of the breakdown third
                                ' party, the lines of the same article delivered on the same date.
                                ' It only counts notes with no FECHA_ANULACION and a set
                                ' FECHA_CIERRE. Columns 0 to 4 are read by position below.
                                Sql = "SELECT C.COD_CENTRO,C.TIPO_TERCERO,SUM(L.UD_REAL),SUM(L.KG_REAL),SUM(L.UDS),SUM(L.TIPO_PRECIO) "
                                Sql = Sql & " FROM " & ModGlobal._ST.Core.Empresa.Docs.TablaAlbVCab & " AS C," & ModGlobal._ST.Core.Empresa.Docs.TablaAlbVLin & " AS L "
                                Sql = Sql & " WHERE C.COD_PEDIDO=L.COD_PEDIDO AND C.COD_TERCERO=" & ModGlobal._Sesion.Db.SQL.PonComillas(CodigoTercero) & " "
                                Sql = Sql & " AND C.FECHA_ENTREGA=" & ModGlobal._Sesion.Db.SQL.A_Fecha(FechaEntrega, False)
                                Sql = Sql & " AND C.FECHA_ANULACION IS NULL "
                                Sql = Sql & " AND C.FECHA_CIERRE IS NOT NULL "
                                Sql = Sql & " AND L.COD_ARTICULO=" & ModGlobal._Sesion.Db.SQL.PonComillas(CodArticulo)
                                If NumeroPedidoCliente <> "" Then
                                    ' The question is asked again for every article line. Yes
                                    ' restricts the sums to notes whose EDI_ORDER or
                                    ' REF_PED_CLIENTE equals the customer order number.
                                    If MsgBox("¿Comprobar los números de pedido en el desglose?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                        Sql = Sql & " AND (C.EDI_ORDER=" & ModGlobal._Sesion.Db.SQL.PonComillas(NumeroPedidoCliente) & " OR C.REF_PED_CLIENTE=" & ModGlobal._Sesion.Db.SQL.PonComillas(NumeroPedidoCliente) & ")"
                                    End If
                                End If
                                Sql = Sql & " GROUP BY C.COD_CENTRO,C.TIPO_TERCERO"
                                Sql = Sql & " ORDER BY C.TIPO_TERCERO,C.COD_CENTRO"

                                Dim DtDesglose As DataTable = ModGlobal._Sesion.Db.DataTable(Sql)
                                If DtDesglose IsNot Nothing AndAlso DtDesglose.Rows.Count > 0 Then
                                    For Each RDesglose As DataRow In DtDesglose.Rows
                                        Dim CodCentroDesglose As String = RDesglose(0).ToString
                                        Dim TipoTerceroDesglose As String = RDesglose(1).ToString
                                        ' These are cleared before each lookup so values from the
                                        ' previous centre do not carry over into the variables the
                                        ' call fills.
                                        MunicipioTerceroEspecial = ""
                                        MunicipioTercero = ""
                                        DireccionMercancia = ""
                                        DireccionDesglose = ""
                                        DireccionTerceroEspecial = ""
                                        DireccionTercero = ""
                                        NombreMercancia = ""
                                        NombreDesglose = ""
                                        NombreTerceroEspecial = ""
                                        NombreTercero = ""
                                        DelegacionEan = ""
                                        DelegacionEan2 = ""
                                        DelegacionEan3 = ""
                                        DelegacionEan4 = ""
                                        DelegacionEan5 = ""
                                        DelegacionEan6 = ""
                                        Dim EanEntregaDesglose As String = ""
                                        ' The call overwrites EanTercero and EanProveedor, which
                                        ' are no longer needed once the header is built.
                                        ' EanEntregaDesglose receives the centre's delivery EAN,
                                        ' in the same argument slot that gave EanEntrega for the
                                        ' customer.
                                        bEncontrado = Datos.Terceros.DimeDatosEan(CodigoTercero, CodCentroDesglose, TipoTerceroDesglose, EanTercero, MunicipioTerceroEspecial, MunicipioTercero, DireccionMercancia, DireccionDesglose, DireccionTerceroEspecial, EanProveedor, EanEntregaDesglose, DireccionTercero, NombreMercancia, NombreDesglose, NombreTerceroEspecial, NombreTercero, DelegacionEan, DelegacionEan2, DelegacionEan3, DelegacionEan4, DelegacionEan5, DelegacionEan6)
                                        If bEncontrado Then


                                            EanTercero = EanTercero.AjustaLongitud(13, False)
                                            EanProveedor = EanProveedor.AjustaLongitud(13, False)
                                            EanEntregaDesglose = EanEntregaDesglose.AjustaLongitud(13, False)
                                            Dim EanMercanciaDesglose As String = EanEntregaDesglose
                                            Dim CantidadUdsDesglose As Double = ModGlobal._Sesion.Db.A_Double(RDesglose(2))
                                            Dim CantidadPesoDesglose As Double = ModGlobal._Sesion.Db.A_Double(RDesglose(3))
                                            ' With TipoPrecio 0, units come from UD_REAL with UDS
                                            ' as the fallback, and the weight stays as KG_REAL.
                                            ' With any other TipoPrecio, the weight is replaced by
                                            ' the units. A record is written only if the quantity
                                            ' that matters for the price type is non-zero.
                                            If TipoPrecio = 0 Then
                                                If CantidadUdsDesglose = 0 Then CantidadUdsDesglose = ModGlobal._Sesion.Db.A_Double(RDesglose(4))
                                            Else
                                                CantidadPesoDesglose = CantidadUdsDesglose
                                            End If
                                            If (TipoPrecio = 0 And CantidadPesoDesglose <> 0) Or (TipoPrecio <> 0 And CantidadUdsDesglose <> 0) Then
                                                Dim CantidadKg As String = Format(CantidadPesoDesglose, "")
                                                ' Pieces are multiplied by NumeroEnvases but
                                                ' kilograms are not. The separator is replaced
                                                ' unconditionally; when it is already "." this
                                                ' changes nothing.
                                                Dim CantidadPiezas As String = Format(CantidadUdsDesglose * NumeroEnvases, "")
                                                CantidadPiezas = CantidadPiezas.Replace(SeparadorDecimal, ".")
                                                CantidadKg = CantidadKg.Replace(SeparadorDecimal, ".")
                                                ' The '4' record widths are 1+25+51+15+15+18, which
                                                ' is 125 characters.
                                                LineaPlana = "4"
                                                ' The code typed here is used only for this
                                                ' breakdown record.
                                                If EanMercanciaDesglose = "" Then EanMercanciaDesglose = InputBox("Ean entrega:" & CodigoTercero & "-" & CodCentroDesglose)
                                                LineaPlana = LineaPlana + STR_PonEspacios(EanMercanciaDesglose, 25, False)
                                                LineaPlana = LineaPlana + Space(51)

                                                LineaPlana = LineaPlana + STR_PonEspacios(CantidadKg, 15, False)
                                                LineaPlana = LineaPlana + STR_PonEspacios(CantidadPiezas, 15, False)
                                                LineaPlana = LineaPlana + Space(18)
                                                Contenido = Contenido + vbCrLf + LineaPlana
                                                ' The subtraction mirrors how the line quantities
                                                ' were built. Units are always taken times the
                                                ' envases. Weight is taken times the envases only
                                                ' for TipoPrecio 1, where it was copied from the
                                                ' already multiplied units.
                                                BaseImponibleRealKg -= If(TipoPrecio = 1, CantidadPesoDesglose * NumeroEnvases, CantidadPesoDesglose)
                                                BaseImponibleReal -= CantidadUdsDesglose * NumeroEnvases
                                                bDesglosado = True
                                            End If
                                        Else
                                            ' A centre without EAN data only raises this message.
                                            ' The loop goes on, and that centre's quantity stays
                                            ' in the remainder.
                                            MsgBox("NO TENGO LOS DATOS EAN DE:  " & CodigoTercero & "-" & CodCentroDesglose & "-" & TipoTerceroDesglose)
                                        End If

                                    Next
                                End If
                            End If
                            ' After a breakdown, a remainder below 1 in absolute value is treated
                            ' as zero. Example: 12 − 6 − 5.4 = 0.6, which becomes 0, so no
                            ' remainder record is written. Without a breakdown, small quantities
                            ' are kept.
                            If bDesglosado AndAlso Math.Abs(BaseImponibleRealKg) < 1 Then BaseImponibleRealKg = 0
                            If bDesglosado AndAlso Math.Abs(BaseImponibleReal) < 1 Then BaseImponibleReal = 0
                            ' The remainder record uses the same layout as a breakdown record but
                            ' carries the customer's own EanMercancia.
                            If (TipoPrecio = 0 And BaseImponibleRealKg <> 0) Or (TipoPrecio <> 0 And BaseImponibleReal <> 0) Then
                                Dim CantidadKg As String = Format(BaseImponibleRealKg, "")
                                Dim CantidadPiezas As String = Format(BaseImponibleReal, "")
                                CantidadPiezas = CantidadPiezas.Replace(SeparadorDecimal, ".")
                                CantidadKg = CantidadKg.Replace(SeparadorDecimal, ".")
                                LineaPlana = "4"
                                LineaPlana = LineaPlana + STR_PonEspacios(EanMercancia, 25, False)
                                LineaPlana = LineaPlana + Space(51)

                                LineaPlana = LineaPlana + STR_PonEspacios(CantidadKg, 15, False)
                                LineaPlana = LineaPlana + STR_PonEspacios(CantidadPiezas, 15, False)
                                LineaPlana = LineaPlana + Space(18)
                                Contenido = Contenido + vbCrLf + LineaPlana
                            End If
                        Next
                    End If

                    ' All records are written in one call, only after every line has been
                    ' processed. The True argument pairs with the earlier notice that data is
                    ' appended to an existing file.
                    SL.Sistema.Archivo.GrabarTexto(Archivo, Contenido, True)
                    Return True
                End If
            Catch ex As Exception
                SW.Util.MostrarError(ex)
            End Try
        End Function

        ''' <summary>
        ''' Returns True after writing. Archivo is passed by value, so a path chosen here is not
        ''' returned to the caller.
        ''' </summary>
        Public Shared Function MandarAvisoDeExpedicion(Archivo As String, CodPedido As String) As Boolean

            Try


                Dim SeparadorDecimal As String = ModGlobal._ST.Core.SeparadorDecimal
                Dim Sql As String = ""
                If Archivo = "" Then
                    ' An empty result from SW.Util.FormGuardarArchivo ends with "CANCELADO" and
                    ' False. No existence check is made before writing.
                    Archivo = SW.Util.FormGuardarArchivo("AVISO DE EXPEDICION", "DESADV.ASC", "*.ASC|*.ASC|")
                    If Archivo = "" Then
                        SW.Util.DarMensaje("CANCELADO")
                        Return False
                    End If
                End If

                Dim CodigoEmpresa As String = ""
                Dim EmpresaDescripcion As String = ""
                Dim DelegacionEan As String = ""
                Dim Ean7 As String = ""
                Dim DelegacionEan3 As String = ""
                Dim DelegacionEan4 As String = ""
                Dim DelegacionTpv As String = ""
                ' The Boolean result gates the export. CodigoEmpresa, the first output, is written
                ' twice in the header as the sender code.
                If Datos.Delegaciones.DimeDatosEan(CodigoEmpresa, EmpresaDescripcion, DelegacionEan, Ean7, DelegacionEan3, DelegacionEan4, DelegacionTpv) = False Then
                    MsgBox("Debe definir el EAN emisor en los datos de delegación")
                    Return False
                End If
                ' The order of the requested field list fixes the AlbV indexes read below.
                Dim AlbV() As Object = Doc.AlbV.DimeValorCampos(CodPedido, "SIGES_CDNUMERO,COD_TERCERO,COD_CENTRO,TIPO_TERCERO,FECHA_ENTREGA,EDI_ORDER,EDI_DESADV")
                If AlbV Is Nothing Then
                    MsgBox("Albarán no encontrado " + CodPedido)
                    Return False
                End If
                Dim Pedido As String = AlbV(0).ToString
                Dim CodTercero As String = AlbV(1).ToString
                Dim CodCentro As String = AlbV(2).ToString
                Dim TipoTercero As String = AlbV(3).ToString
                Dim Fecha As DateTime
                ' A missing or non-date value falls back to the current time.
                If IsDate(AlbV(4)) Then Fecha = AlbV(4) Else Fecha = Now
                Dim PedidoCliente As String = AlbV(5).ToString
                ' The customer EAN comes from the third party's "EAN" field, not from
                ' Datos.Terceros.DimeDatosEan as in InflueGenerarDesadv.
                Dim EanTercero As String = Datos.Terceros.DimeDato(CodTercero, "EAN")
                Dim Linea As String = ""

                ' The '00' header widths are 2+12+8+13+13+13+13+12+12+4+3, which is 105
                ' characters.
                Linea = "00"

                Linea += STR_PonEspacios(Pedido, 12, False)
                Linea += Format(Fecha, "yyyyMMdd")
                Linea += STR_PonEspacios(CodigoEmpresa, 13, False)
                Linea += STR_PonEspacios(EanTercero, 13, False)
                ' The receiver EAN is requested on every run and is not stored. A blank answer is
                ' written as blanks.
                Dim EanRecepcion As String = InputBox("EAN RECEPTOR DEL DOCUMENTO")
                Linea += STR_PonEspacios(EanRecepcion, 13, False)
                Linea += STR_PonEspacios(CodigoEmpresa, 13, False)
                ' The user is asked only when the note has no EDI_ORDER, and the prompt is
                ' pre-filled with the current value.
                If Trim(PedidoCliente) = "" Then PedidoCliente = InputBox("NUMERO DE PEDIDO DEL CLIENTE:", , PedidoCliente)
                Linea += STR_PonEspacios(PedidoCliente, 12, False)
                Linea += STR_PonEspacios(Pedido, 12, False)
                ' Palets are counted from TB_PALET_EAN. A count of zero aborts before any file is
                ' written.
                Dim Palets As Integer = A_Integer(ModGlobal._Sesion.Db.DimeValorCampo("SELECT COUNT(SSCC) FROM TB_PALET_EAN WHERE COD_PEDIDO=" + ModGlobal._Sesion.Db.SQL.PonComillas(CodPedido)))
                If Palets = 0 Then
                    MsgBox("CERO PALETS EN " + CodPedido)
                    Return False
                End If
                Dim NumeroBultos As Double = 0
                Dim Tipo As String = "0"
                Select Case (Tipo)
                    Case "0"
                        ' The palet count fills a 4-character field, followed by the literal
                        ' "201".
                        Linea = Linea + STR_PonEspacios(Format(Palets, ""), 4, False)
                        Linea = Linea + STR_PonEspacios("201", 3, False)
                    Case "1"
                        Linea = Linea + STR_PonEspacios(Format(NumeroBultos, ""), 4, False)
                        Linea = Linea + STR_PonEspacios("CT", 3, False)
                        Dim Peso As String = "0"
                        While Not SW.Util.StrInputBox("Peso neto caja", Peso)
                        End While
                        Dim Cantidad As String = Format(CDbl(Peso), "000.000")
                        Cantidad = Cantidad.Replace(SeparadorDecimal, "")
                        Linea = Linea + STR_PonEspacios(Cantidad, 6, False)
                        While Not SW.Util.StrInputBox("Peso bruto caja", Peso)
                        End While
                        Cantidad = Format(CDbl(Peso), "000.000")
                        Cantidad = Cantidad.Replace(SeparadorDecimal, "")
                        Linea = Linea + STR_PonEspacios(Cantidad, 6, False)

                End Select

                Dim Contenido As String = Linea
                Linea = ""
                ' Ordering by SSCC, then LINEA keeps each palet's lines consecutive, which the
                ' control break below relies on. Example: rows A, A, B produce 01 A, 02, 02, 01 B,
                ' 02. With no rows, only the header is written.
                Sql = "SELECT * FROM TB_PALET_EAN_LIN WHERE COD_PEDIDO=" + ModGlobal._Sesion.Db.SQL.PonComillas(CodPedido) + " ORDER BY SSCC,LINEA"
                Dim Dt As DataTable = ModGlobal._Sesion.Db.DataTable(Sql)
                If Dt IsNot Nothing AndAlso Dt.Rows.Count > 0 Then
                    Dim NumeroPalet As Integer = 0
                    Dim PaletAnterior As String = ""
                    For Each R As DataRow In Dt.Rows
                        Dim SSCC As String = R("SSCC").ToString
                        ' A new '01' record starts whenever the SSCC differs from the previous
                        ' row's SSCC.
                        If SSCC <> PaletAnterior Then
                            NumeroPalet = NumeroPalet + 1
                            ' The '01' record is "01", the literal "1   ", "201" and the SSCC
                            ' padded to 35 characters.
                            Linea = "01"
                            Linea = Linea + "1   "

                            Select Case (Tipo)
                                Case "0"
                                    Linea = Linea + "201"
                                    Linea = Linea + STR_PonEspacios(SSCC, 35, False)

                                Case "1"
                                    Linea = Linea + "CT "
                                    Linea = Linea + Space(35)
                            End Select

                            Contenido = Contenido + vbCrLf + Linea
                        End If
                        Dim Articulo As String = R("COD_ARTICULO").ToString
                        Dim Ean As String = R("EAN").ToString
                        NumeroBultos = ModGlobal._Sesion.Db.A_Double(R("N_BULTOS"))
                        Dim Cantidad As String
                        Dim PesoBruto As Double = ModGlobal._Sesion.Db.A_Double(R("PESO_BRUTO"))
                        Dim PesoNeto As Double = ModGlobal._Sesion.Db.A_Double(R("PESO_NETO"))

                        ' The '02' record widths are 2+16+6+6+30+30+9+6, which is 105 characters.
                        Linea = "02"
                        Linea = Linea + STR_PonEspacios(Ean, 16, False)
                        ' The package count is zero-filled to six digits, e.g. 3 becomes "000003".
                        Linea = Linea + Format(NumeroBultos, "000000")
                        ' Weights are formatted with three decimals and then the separator is
                        ' removed. Example: 12.5 gives "012.500" and then "012500", leaving three
                        ' implied decimals in six characters.
                        Cantidad = Format(PesoBruto, "000.000")
                        Cantidad = Cantidad.Replace(SeparadorDecimal, "")
                        Linea = Linea + STR_PonEspacios(Cantidad, 6, False)
                        Linea = Linea + Space(30)
                        ' Cantidad is reused to hold the article name, which is cut by
                        ' AjustaLongitud(30, True) and padded to 30 characters.
                        Cantidad = ModGlobal._ST.Core.Empresa.Articulos.DimeNombre(Articulo)
                        Cantidad = Cantidad.AjustaLongitud(30, True)
                        Linea = Linea + STR_PonEspacios(Cantidad, 30, False)
                        Linea = Linea + Space(9)
                        Cantidad = Format(PesoNeto, "000.000")
                        Cantidad = Cantidad.Replace(SeparadorDecimal, "")
                        Linea = Linea + STR_PonEspacios(Cantidad, 6, False)
                        Contenido = Contenido + vbCrLf + Linea
                        ' PaletAnterior is updated after the row is written, so the next row
                        ' compares against this palet.
                        PaletAnterior = SSCC
                    Next
                End If
                ' All records are written in one call at the end, with False as the third argument
                ' where InflueGenerarDesadv passes True.
                SL.Sistema.Archivo.GrabarTexto(Archivo, Contenido, False)
                Return True
            Catch ex As Exception
                SW.Util.MostrarError(ex)
            End Try

        End Function

    End Class

End Class
End Namespace
