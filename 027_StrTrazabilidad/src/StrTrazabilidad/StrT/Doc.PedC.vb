' Extends the Doc document classes with routines for purchase delivery notes (AlbC), purchase
' orders (PedC) and sales orders (PedV), all working through direct SQL on Sesion.Db.
' IncrementarLinea adds received boxes and weight to a delivery-note line, creating the line when
' none matches, and then links the reception element to that line. The Linea helpers read single
' lines, and Informes builds purchase listings that XtraGridManager shows. PedC keeps few rules of
' its own: it checks permissions, fires the optional Doc_PedC event hooks around create and
' update, and reuses AlbC screens and e-mail with a purchase-order flag. PedV exports an order
' through sync templates, prints filtered orders in a loop and imports SAP files chosen by the
' user.
Imports System.IO
Imports SL.Datos
Imports SW.Util
Imports CalriRia.Extensiones

Imports DevExpress.Utils.Menu
Imports DorraLor
Imports NorsaNia
Imports DevExpress.XtraEditors
Imports System.Drawing.Printing
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Imports System.Windows.Forms
Imports StrPrint
Imports StrTrazabilidad.StrT

Namespace StrTrazabilidad.StrT

Partial Public Class Doc

    Partial Friend Class AlbC

        ''' <summary>
        ''' Adds Bultos and PesoNeto to a line of the delivery note CodPedidoCompra and returns the
        ''' line number used through RespLinea. It returns True only when the line insert or update
        ''' succeeds. An exception is shown by MostrarError and the function returns False.
        ''' </summary>
        Public Shared Function IncrementarLinea(CodPedidoCompra As String, Linea As Integer, CodArt As String, PesoNeto As Double, Optional ByRef Concepto As String = "",
                                                 Optional ByRef Bultos As Decimal = 0, Optional Id As String = "", Optional ByRef RespLinea As Integer = Nothing,
                                                 Optional PrecioDiv As Double = 0, Optional LineaSegunClasificacion As Boolean = False, Optional Clasificacion As String = "") As Boolean
            Try
                ' With no document code nothing is read or written, and the default False is
                ' returned.
                If CodPedidoCompra = "" Then Exit Function

                Dim UdsPedidas As Double
                Dim KgsPedidos As Double
                Dim PrecioDoc As Double
                Dim Resultado As Boolean

                ' DimeLinea finds the line when no line number is passed in. When a caller passes
                ' Linea, the stored units, kilos and price are read from that line, so the UPDATE
                ' below adds Bultos and PesoNeto to them.
                If Linea = 0 Then
                    ' DimeLinea also fills KgsPedidos, UdsPedidas and PrecioDoc through its
                    ' arguments. PrecioDoc is later copied both into a new line and into the
                    ' reception element.
                    Linea = Doc.AlbC.DimeLinea(CodPedidoCompra, CodArt, KgsPedidos, UdsPedidas, PrecioDoc, LineaSegunClasificacion, Clasificacion)
                Else
                    Dim rLin As DataRow = Doc.AlbC.Linea.Datarow(CodPedidoCompra, Linea, "UD_REAL,KG_REAL,PRECIO_EUR")
                    If rLin IsNot Nothing Then
                        UdsPedidas = rLin("UD_REAL").ToString.A_Double
                        KgsPedidos = rLin("KG_REAL").ToString.A_Double
                        PrecioDoc = rLin("PRECIO_EUR").ToString.A_Double
                    End If
                End If

                ' A line number of 0 at this point, whether passed in or returned by DimeLinea,
                ' means no existing line, so a new one is created with Bultos and PesoNeto as its
                ' starting real quantities.
                If Linea = 0 Then
                    Dim NumLinea As Integer
                    Dim Cla As String = ""
                    ' The classification is stored on the new line only when lines are told apart
                    ' by classification, and it is trimmed so the value written matches the one
                    ' used for matching.
                    If LineaSegunClasificacion Then Cla = Clasificacion.Trim
                    Resultado = ST.Core.Empresa.Docs.AlbC.Lineas.Nuevo(CodPedidoCompra, NumLinea, CodArt, Concepto, Cla, 0, 0, Bultos, PesoNeto, "", PrecioDiv, PrecioDoc)
                    RespLinea = NumLinea
                Else
                    RespLinea = Linea
                    'Actualizamos solo cajas y peso real
                    Dim PN As String = Format(PesoNeto, ST.Core.FormatoPeso)
                    Dim Sql_U As String = "UPDATE TB_ALBC_LIN SET UD_REAL=" & Sesion.Db.SQL.A_Numero(UdsPedidas + Bultos)
                    Sql_U = Sql_U & ",KG_REAL=" & Sesion.Db.SQL.A_Numero(Format(KgsPedidos + PN.A_Double, ST.Core.FormatoPeso))
                    Sql_U = Sql_U & " WHERE COD_PEDIDO=" & Sesion.Db.SQL.PonComillas(CodPedidoCompra) & " AND NUM_LINEA=" & RespLinea
                    If Sesion.Db.EjecutarSql(Sql_U) Then
                        Resultado = True
                    Else
                        ' A failed update leaves Resultado False, but the reception-element step
                        ' below still runs.
                        MsgBox("Error actualizando" & vbCrLf & Sql_U)
                    End If
                End If

                ' Id names an ELEM_RECEPCION row. Its update result is not checked, so the return
                ' value reflects only the line insert or update.
                If Id <> "" Then
                    Dim Campos_2 As String = ""

                    'Lote inc-línea
                    If ST.Core.ParametroConfiguracion("AlbCAsignarLote2").A_Integer <> 0 Then
                        'ASIGNAMOS LOTE POR LINEA
                        Dim L2 As String = CodPedidoCompra
                        ' The same string goes through VCad with "~" four times, and only what is
                        ' left in L2 afterwards is kept as the numeric part of the lot.
                        VCad(L2, "~")
                        VCad(L2, "~")
                        VCad(L2, "~")
                        VCad(L2, "~")
                        L2 = Format(L2.A_Double, "") & "-" & RespLinea
                        Campos_2 = ",LOTE2=" & Sesion.Db.SQL.PonComillas(L2)
                        'Ampliamos el sql con Lote2Origen
                        Campos_2 = Campos_2 & ",Lote2Origen=" & Sesion.Db.SQL.PonComillas(L2)
                    End If

                    Dim Sql As String = "UPDATE ELEM_RECEPCION SET LinPedidoCompra=" & RespLinea.ToString & Campos_2
                    Sql = Sql & ",PRECIO_COMPRA=" & Sesion.Db.SQL.A_Numero(PrecioDoc)
                    Sql = Sql & " WHERE ID=" & Sesion.Db.SQL.PonComillas(Id)
                    Sesion.Db.EjecutarSql(Sql)
                End If

                Return Resultado
            Catch ex As Exception
                MostrarError(ex)
            End Try
        End Function


        ''' <summary>
        ''' Reads single rows of TB_ALBC_LIN for one document. The campos argument is inserted
        ''' verbatim as the SELECT column list, so callers pass a comma-separated list of column
        ''' names.
        ''' </summary>
        Public Class Linea

            ''' <summary>
            ''' Throws, rather than returning an empty string, when the document has no such line
            ''' number, so callers can tell a missing line from a blank article code.
            ''' </summary>
            Public Shared Function DimeCodArticulo(codPedido As String, linea As Integer) As String
                Dim r As DataRow = Datarow(codPedido, linea, "COD_ARTICULO")
                If r Is Nothing Then
                    Throw New Exception("No existe la línea " & linea.ToString & " del pedido " & codPedido)
                Else
                    Return r(0).ToString
                End If
            End Function

            ''' <summary>
            ''' Returns whatever DimeDataRow gives for the document and line number. Callers in this
            ''' class treat Nothing as "line not found".
            ''' </summary>
            Public Shared Function Datarow(codPedido As String, linea As Integer, campos As String) As DataRow
                Dim Sql As String = "SELECT " & campos & " FROM TB_ALBC_LIN"
                Sql = Sql & " WHERE COD_PEDIDO=" & Sesion.Db.SQL.PonComillas(codPedido)
                Sql = Sql & " AND NUM_LINEA=" & linea.ToString
                Return Sesion.Db.DimeDataRow(Sql)
            End Function

            ''' <summary>
            ''' Looks a line up by article instead of number. It returns the row only when exactly
            ''' one line of the document carries the article and throws otherwise, giving the row
            ''' count when there are several.
            ''' </summary>
            Public Shared Function Datarow(codPedido As String, codArticulo As String, campos As String) As DataRow
                Dim Sql As String = "SELECT " & campos & " FROM TB_ALBC_LIN"
                Sql = Sql & " WHERE COD_PEDIDO=" & Sesion.Db.SQL.PonComillas(codPedido)
                Sql = Sql & " AND COD_ARTICULO=" & Sesion.Db.SQL.PonComillas(codArticulo)
                Dim dt As DataTable = Sesion.Db.DataTable(Sql)
                If dt.Rows.Count = 1 Then
                    Return dt.Rows(0)
                ElseIf dt.Rows.Count = 0 Then
                    Throw New Exception("No existe la línea del artículo " & codArticulo & " del pedido " & codPedido)
                Else
                    Throw New Exception("Existen " & dt.Rows.Count & " líneas del artículo " & codArticulo & " en el pedido " & codPedido)
                End If
            End Function

        End Class

        ''' <summary>
        ''' Builds purchase listings over delivery-note headers (C), their lines (L), the suppliers
        ''' and ARTICULOS, and hands the SQL to XtraGridManager for display.
        ''' </summary>
        Public Class Informes

            ''' <summary>
            ''' Lists every purchase line of one article, newest delivery first. When no article is
            ''' given, the user is asked for one, and the function stops if none is chosen.
            ''' </summary>
            Public Shared Function ComprasDeUnArticulo(Optional CodArticulo As String = "", Optional Filtro_CL As String = "", Optional NRegistros As Integer = 0,
                                                       Optional EsBackup As Boolean = False) As Boolean
                Try
                    If CodArticulo = "" Then CodArticulo = ST.Core.Empresa.Articulos.Preguntar

                    If CodArticulo = "" Then Exit Function

                    Dim VC As String = "BASE_EUR"

                    Dim Sql As String = "SELECT"
                    ' TOP combined with the ORDER BY below keeps only the NRegistros most recent
                    ' deliveries. A value of 0 or less lists them all.
                    If NRegistros > 0 Then Sql = Sql & " TOP " & NRegistros.ToString
                    Sql = Sql & " C.Cod_Pedido,C.Ejercicio,C.SERIE,CAST(C.NUMERO AS VARCHAR) AS Albarán,C.FECHA_ENTREGA AS FechaEntrega,C.FECHA_CIERRE FechaCierre"
                    Sql = Sql & ",L.COD_ARTICULO As Código,A.NOMBRE As Nombre,C.COD_TERCERO As CodTercero,T.NOMBRE As Tercero"
                    Sql = Sql & ",L.UD_REAL As Unidades,L.KG_REAL As Kg,L." & VC & " As Importe,L.[" & VC & "]/NULLIF(L.UD_REAL,0) As PrecioUd,L.[" & VC & "]/NULLIF(L.KG_REAL,0) As PrecioKg"
                    ' TIPO_PRECIO acts as a 1/0 switch that picks units or kilos. For example,
                    ' TIPO_PRECIO=1 with 10 units and 55 kg gives 10*1+55*0=10, so Precio is
                    ' BASE_EUR/10 per 'ud'. NULLIF turns a zero quantity into NULL so the division
                    ' yields NULL instead of failing.
                    Sql = Sql & ",(L.UD_REAL*L.TIPO_PRECIO+L.KG_REAL*(1-L.TIPO_PRECIO)) As Cantidad"
                    Sql = Sql & ",CASE L.TIPO_PRECIO WHEN 1 THEN 'ud' ELSE 'kg' END ud"
                    Sql = Sql & ",L.[" & VC & "]/NULLIF((L.UD_REAL*L.TIPO_PRECIO+L.KG_REAL*(1-L.TIPO_PRECIO)),0) As Precio"
                    'Años
                    Sql = Sql & ",YEAR(C.Fecha_Entrega) [Año(f.entrega)],YEAR(C.Fecha_Cierre) [Año(f.cierre)]"
                    'Meses
                    Sql = Sql & ",CAST(YEAR(C.Fecha_Entrega) As varchar(4))+'-'+RIGHT(CAST(MONTH(C.Fecha_entrega)+100 AS VARCHAR(3)),2)  [Mes(f.entrega)]"
                    ' Adding 100 to the month and keeping the last two characters zero-pads it.
                    ' Month 3 becomes 103, then "03", giving year-03 so the months sort as text.
                    Sql = Sql & ",CAST(YEAR(C.Fecha_cierre) as varchar(4))+'-'+RIGHT(CAST(MONTH(C.Fecha_cierre)+100 AS VARCHAR(3)),2)  [Mes(f.cierre)]"

                    ' The header and line tables come from Tabla with EsBackup, so the same report
                    ' runs on current or backup data.
                    Sql = Sql & " FROM " & Tabla("C", EsBackup) & " As C"
                    ' This is an inner join, so documents whose supplier is missing from the
                    ' third-party table are left out. The LEFT JOIN on ARTICULOS keeps lines of
                    ' unknown articles, with a NULL name.
                    Sql = Sql & " JOIN " & ST.Core.Empresa.TablaTerceros & " T On T.COD_TERCERO=C.COD_TERCERO"
                    Sql = Sql & " JOIN " & Tabla("L", EsBackup) & " As L On L.COD_PEDIDO=C.COD_PEDIDO"
                    Sql = Sql & " LEFT JOIN ARTICULOS As A On A.COD_ARTICULO=L.COD_ARTICULO "
                    ' The always-true condition lets every later filter be appended with " And"
                    ' whether or not an earlier one was added.
                    Sql = Sql & " WHERE 0<1"
                    If Filtro_CL <> "" Then Sql = Sql & " And " & Filtro_CL & " "
                    Sql = Sql & Sesion.Db.SQL.DimeFiltroSucesivo("L", "COD_ARTICULO", CodArticulo)
                    Sql = Sql & " ORDER BY L.COD_ARTICULO,C.FECHA_ENTREGA DESC,C.COD_TERCERO"

                    XtraGridManager.MostrarGrid_Listado("Compras de " & CodArticulo & "-" & ST.Core.Empresa.Articulos.DimeNombre(CodArticulo), Sql, "", Sesion.Db, , "StrT_AlbC_Informes", "ComprasUnArticulo")

                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' The member order matters: ComprasPorArticulos indexes its title array by this value
            ''' (0, 1, 2). The member name also becomes part of the grid key, so a new member needs
            ''' a title at the same position.
            ''' </summary>
            Public Enum Agrupacion
                Articulos
                ArticulosUdVenta
                ArticulosProveedores
            End Enum

            ''' <summary>
            ''' The purchases on the list's filter summed by article (or by article and supplier):
            ''' units, kg, amount and average prices. ArticulosUdVenta adds the quantity in the
            ''' article's sales unit: units named by UD_FACT when its TIPO_PRECIO is 1, else kg (as
            ''' the stock movements name its price unit), and the price by that unit.
            ''' </summary>
            Public Shared Function ComprasPorArticulos(Optional Filtro_CL As String = "", Optional Agrupar As Agrupacion = Agrupacion.Articulos,
                                                       Optional EsBackup As Boolean = False) As Boolean
                Try
                    Dim VC As String = "BASE_EUR"
                    ' Grupo serves as both GROUP BY and ORDER BY, so every non-aggregated column
                    ' added to the SELECT must also be added here.
                    Dim Grupo As String = "L.COD_ARTICULO,A.NOMBRE"
                    Dim Sql As String = "SELECT L.COD_ARTICULO As Código,A.NOMBRE As Nombre"
                    If Agrupar = Agrupacion.ArticulosProveedores Then
                        Grupo &= ",C.COD_TERCERO,T.NOMBRE"
                        Sql &= ",C.COD_TERCERO As CodTercero,T.NOMBRE As Tercero"
                    End If
                    Sql &= ",SUM(L.UD_REAL) As Unidades,SUM(L.KG_REAL) As Kg,SUM(L." & VC & ") As Importe"
                    Sql &= ",SUM(L." & VC & ")/NULLIF(SUM(L.UD_REAL),0) As PrecioUd,SUM(L." & VC & ")/NULLIF(SUM(L.KG_REAL),0) As PrecioKg"
                    If Agrupar = Agrupacion.ArticulosUdVenta Then
                        ' TIPO_PRECIO and UD_FACT are grouped because the CASE expressions read
                        ' them outside an aggregate.
                        Grupo &= ",A.TIPO_PRECIO,A.UD_FACT"
                        ' The unit choice here follows the article's TIPO_PRECIO, whereas
                        ' ComprasDeUnArticulo uses each line's TIPO_PRECIO.
                        Dim Cantidad As String = "SUM(CASE A.TIPO_PRECIO WHEN 1 THEN L.UD_REAL ELSE L.KG_REAL END)"
                        Sql &= "," & Cantidad & " As Cantidad,CASE A.TIPO_PRECIO WHEN 1 THEN A.UD_FACT ELSE 'kg' END As Ud"
                        Sql &= ",SUM(L." & VC & ")/NULLIF(" & Cantidad & ",0) As Precio"
                    End If
                    Sql &= " FROM " & Tabla("C", EsBackup) & " As C"
                    Sql &= " JOIN " & ST.Core.Empresa.TablaTerceros & " T On T.COD_TERCERO=C.COD_TERCERO"
                    Sql &= " JOIN " & Tabla("L", EsBackup) & " As L On L.COD_PEDIDO=C.COD_PEDIDO"
                    Sql &= " LEFT JOIN ARTICULOS As A On A.COD_ARTICULO=L.COD_ARTICULO "
                    Sql &= " WHERE 0<1"
                    ' Filtro_CL is appended as raw SQL, so it may use the aliases C, L, T and A.
                    If Filtro_CL <> "" Then Sql &= " And " & Filtro_CL & " "
                    Sql &= " GROUP BY " & Grupo & " ORDER BY " & Grupo

                    Dim Titulos() As String = {"Compras por artículos", "Compras por artículos por ud de venta", "Compras por artículos y proveedores"}
                    XtraGridManager.MostrarGrid_Listado(Titulos(Agrupar), Sql, "", Sesion.Db, , "StrT_AlbC_Informes", "ComprasPor" & Agrupar.ToString)

                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function

        End Class

    End Class

    ''' <summary>
    ''' Purchase order entry points. Most of them check a PEDC_ permission or fire a Doc_PedC event,
    ''' and the work is delegated to AlbC with a purchase-order marker.
    ''' </summary>
    Public Class PedC

        Public Shared Function EnviarPorEmail(pedidos() As String) As Boolean
            ' Reuses the delivery-note e-mail routine, with "PedC" telling it the documents are
            ' purchase orders.
            EnviarPorEmail = AlbC.EnviarPorEmail(pedidos, "PedC")
        End Function


        Public Shared Function IniciarNuevo() As Boolean
            ' The CrearAntes hook runs without a row, because the order does not exist yet.
            If (ST.Eventos.ExistenEventos("Doc_PedC", "CrearAntes")) Then ST.Eventos.EjecutarEvento("Doc_PedC", "CrearAntes")
        End Function

        Public Shared Function FinalizarNuevo(CodPedido As String) As Boolean
            If (ST.Eventos.ExistenEventos("Doc_PedC", "CrearDespues")) Then
                ' The full header row is read only when a CrearDespues handler exists, which
                ' spares the query otherwise.
                Dim r As DataRow = AlbC.DimeDataRow(CodPedido, "*")
                ST.Eventos.EjecutarEvento("Doc_PedC", "CrearDespues", r)
            End If
        End Function

        ''' <summary>
        ''' Documento holds fields separated by "~", taken in order as table code, document code,
        ''' concept, signature and approval flag.
        ''' </summary>
        Public Shared Function FirmarAprobacion__(Documento As String) As Boolean
            Dim d As String = Documento
            Dim CodTabla As String = VCad(d, "~")
            Dim CodDoc As String = VCad(d, "~")
            Dim Concepto As String = VCad(d, "~")
            Dim Firma As String = VCad(d, "~")
            Dim Aprobado As String = VCad(d, "~")

            If CodTabla <> "" And CodDoc <> "" And Aprobado <> "" Then
            End If

        End Function

        ''' <summary>
        ''' Checks every non-empty entry before anything is signed. A single malformed entry shows a
        ''' message and stops the whole batch before the PIN screen opens, while blank entries are
        ''' skipped.
        ''' </summary>
        Public Shared Function FirmarAprobacion__(Documentos() As String) As Boolean
            Try
                Dim Perfil As String = ST.Core.Identificacion.Perfil
                If Perfil = "" Then
                    MsgBox("Perfil de usuario no definido")
                    Exit Function
                End If

                Dim n As Integer = 0
                For Each d As String In Documentos
                    If d <> "" Then
                        Dim dd As String = d
                        Dim CodTabla As String = VCad(dd, "~")
                        Dim CodDoc As String = VCad(dd, "~")
                        Dim Concepto As String = VCad(dd, "~")
                        Dim Firma As String = VCad(dd, "~")
                        Dim Aprobado As String = VCad(dd, "~")
                        If CodTabla <> "" And CodDoc <> "" And Aprobado <> "" Then
                            n += 1
                        Else
                            MsgBox("Documento de firma incorrecto:" & d)
                            Exit Function
                        End If
                    End If
                Next

                If n > 0 Then
                    ' When ST.Core.Pin returns Nothing, nothing is signed and no message is shown.
                    Dim ClPin As NorsaNia.__PIN = ST.Core.Pin
                    If ClPin IsNot Nothing Then
                        Dim LV As New SW.FListaMensajes
                        ClPin.PantallaFirmarMediantePin("Aprobacion", "PedC", Documentos, Perfil, , LV)
                        Dim NF As Integer = 0
                        ' Each document is passed to the single-document overload, and only those
                        ' for which it returns True are counted in the summary shown in LV.
                        For Each d As String In Documentos
                            If FirmarAprobacion__(d) Then NF += 1
                        Next
                        LV.NuevaLinea(NF & " documentos aprobados")
                        LV.ShowDialog()
                    End If
                Else
                    MsgBox("No se han indicado las facturas a firmar")
                End If


            Catch ex As Exception
                MostrarError(ex)
            End Try
        End Function

        Public Shared Function IniciarActualizar(CodPedido As String) As Boolean
            If (ST.Eventos.ExistenEventos("Doc_PedC", "ActualizarAntes")) Then
                ' The handlers receive the header as stored before the update, while
                ' FinalizarActualizar re-reads it after the update.
                Dim r As DataRow = AlbC.DimeDataRow(CodPedido, "*")
                ST.Eventos.EjecutarEvento("Doc_PedC", "ActualizarAntes", r)
            End If
        End Function

        Public Shared Function FinalizarActualizar(CodPedido As String) As Boolean
            If (ST.Eventos.ExistenEventos("Doc_PedC", "ActualizarDespues")) Then
                Dim r As DataRow = AlbC.DimeDataRow(CodPedido, "*")
                ST.Eventos.EjecutarEvento("Doc_PedC", "ActualizarDespues", r)
            End If
        End Function

        Public Shared Function PantallaLista(ByRef VentanaPadre As Form, Optional CodTercero As String = "") As Boolean
            Try
                If ST.Core.Permisos.TienePermisos(ST.Core.Identificacion.Perfil, "PEDC_LISTA") Then
                    ' The "P" argument makes the shared delivery-note list show purchase orders.
                    ' Without permission the function returns False and shows no message.
                    PantallaLista = AlbC.PantallaLista(VentanaPadre, "P", CodTercero)
                End If
            Catch ex As Exception
                MostrarError(ex)
            End Try
        End Function

        Public Shared Function PantallaNuevo() As Boolean
            Try
                If ST.Core.Permisos.TienePermisos(ST.Core.Identificacion.Perfil, "PEDC_NUEVO") Then
                    ' An empty code opens the editor on a new, non-backup purchase order.
                    PantallaNuevo = PantallaEditar("", False)
                End If
            Catch ex As Exception
                MostrarError(ex)
            End Try
        End Function

        Public Shared Function PantallaEditar(CodPedido As String, EsBackup As Boolean) As Boolean
            Try
                If ST.Core.Permisos.TienePermisos(ST.Core.Identificacion.Perfil, "PEDC_EDITAR") Then
                    ' Purchase orders use the delivery-note editor form, with _EsPedido switching
                    ' it to order mode. True is returned once the dialog closes, whatever the user
                    ' did in it.
                    Dim P As New FAlbCEditar
                    P._EsBackup = EsBackup
                    P._EsPedido = True
                    P._CodigoPedido = CodPedido
                    P.ShowDialog()
                    Return True
                End If
            Catch ex As Exception
                MostrarError(ex)
            End Try
        End Function


    End Class

    Partial Public Class PedV

        ''' <summary>
        ''' Sends a sales order through up to two StrSincro templates (SGI and ROSS) and logs each
        ''' outcome to fLog. It returns True only if at least one template ran and none failed. An
        ''' empty code returns False and logs nothing.
        ''' </summary>
        Friend Shared Function ExportarSgiRoss(codPedido As String, fLog As SW.FListaMensajes) As Boolean
            If codPedido <> "" Then
                'Tipo de delegación
                Dim Sgi As String = ST.Core.ParametroConfiguracion("AlbVSincroSGI")
                Dim Ross As String = ST.Core.ParametroConfiguracion("AlbVSincroROSS")
                Dim Delegacion As String = Doc.AlbV.DimeValorCampo(codPedido, "SIGES_CDDELEGA")
                ' A template set for the order's delegation overrides the general one. For
                ' example, delegation "03" looks up AlbVSincroSGI03 first and falls back to
                ' AlbVSincroSGI when that is empty.
                Dim SgiDel As String = ST.Core.ParametroConfiguracion("AlbVSincroSGI" & Delegacion)
                If SgiDel = "" Then SgiDel = Sgi
                Dim RossDel As String = ST.Core.ParametroConfiguracion("AlbVSincroROSS" & Delegacion)
                If RossDel = "" Then RossDel = Ross
                If SgiDel = "" And RossDel = "" Then
                    fLog.NuevaLinea("No se ha definido la plantilla:  AlbVSincroSGI" & Delegacion & "/AlbVSincroROSS" & Delegacion & " para el pedido: " & codPedido)
                Else

                    Dim OK As Boolean = False
                    Dim HayError As Boolean = False

                    'Sincronizamos con la plantilla de SGI
                    If SgiDel <> "" Then
                        Dim LDir As New StrSincro.ClSincro
                        ' The filter uses the alias C, so each template's query must name the
                        ' order header as C.
                        If LDir.EjecutarPlantilla(Sesion.Db, Sesion.Db, SgiDel, "C.COD_PEDIDO=" & Sesion.Db.SQL.PonComillas(codPedido), "", "") Then
                            fLog.NuevaLinea("OK: " & codPedido & " - Plantilla:" & SgiDel)
                            OK = True
                        Else
                            fLog.NuevaLinea("*** ERROR: " & codPedido & " - Plantilla:" & SgiDel)
                            HayError = True
                        End If
                    End If

                    'Sincronizamos con la plantilla de ROSS
                    If RossDel <> "" Then
                        Dim LDir As New StrSincro.ClSincro
                        ' The ROSS template runs even when SGI failed, so one order can log both
                        ' an error and an OK.
                        If LDir.EjecutarPlantilla(Sesion.Db, Sesion.Db, RossDel, "C.COD_PEDIDO=" & Sesion.Db.SQL.PonComillas(codPedido), "", "") Then
                            fLog.NuevaLinea("OK: " & codPedido & " - Plantilla:" & RossDel)
                            OK = True
                        Else
                            fLog.NuevaLinea("*** ERROR: " & codPedido & " - Plantilla:" & RossDel)
                            HayError = True
                        End If
                    End If

                    If OK And Not HayError Then
                        Return True
                    End If
                End If
            End If
        End Function

        ''' <summary>
        ''' Prints each sales order matched by Filtro, in route order by default, and returns how
        ''' many printed successfully. It returns 0 when nothing matches.
        ''' </summary>
        Public Shared Function ImprimirPendientes(Filtro As String, Optional Orden As String = "C.COD_RUTA,C.ORDEN_RUTA", Optional ByRef PB As ToolStripProgressBar = Nothing) As Integer
            Dim NumPedidos As Integer
            Try
                If PB IsNot Nothing Then PB.Visible = True

                Dim Sql As String = "SELECT C.COD_PEDIDO"
                Sql = Sql & " FROM " & ST.Core.Empresa.Docs.TablaAlbVCab & " C"
                ' The lines table is joined only when the filter names an L. or A. column, and
                ' articles only through the lines, so an A. filter brings in both joins.
                If InStr(Filtro, "L.") > 0 Or InStr(Filtro, "A.") > 0 Then
                    Sql = Sql & " JOIN " & ST.Core.Empresa.Docs.TablaAlbVLin & " L ON C.COD_PEDIDO=L.COD_PEDIDO"
                    If InStr(Filtro, "A.") > 0 Then
                        Sql = Sql & " JOIN ARTICULOS A ON A.COD_ARTICULO=L.COD_ARTICULO"
                    End If
                End If
                If Filtro <> "" Then Sql = Sql & " WHERE " & Filtro
                If Orden = "" Then Orden = "C.COD_RUTA,C.ORDEN_RUTA"
                ' The trailing C.COD_PEDIDO keeps the repeated rows of one order, which the line
                ' join produces, next to each other when Orden names header columns.
                Sql = Sql & " ORDER BY " & Orden & ",C.COD_PEDIDO"

                Dim dt As DataTable = Sesion.Db.DataTable(Sql)
                If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                    'No hay datos
                    Exit Function
                End If

                Dim Cod0 As String = ""


                If PB IsNot Nothing Then PB.Maximum = dt.Rows.Count
                Dim NReg As Integer = 0
                For Each r As DataRow In dt.Rows
                    NReg += 1
                    If PB IsNot Nothing Then PB.Value = NReg
                    Dim Cod As String = r(0).ToString
                    ' Only consecutive repeats of the same code are skipped, so each order prints
                    ' once per run of identical rows.
                    If Cod = Cod0 Then
                        'Duplicado
                    Else
                        If ST.Core.Empresa.Docs.AlbV.ImprimirPedido(Cod) Then
                            NumPedidos += 1
                        End If
                    End If
                    Cod0 = Cod
                Next
                Return NumPedidos
            Catch ex As Exception
                MostrarError(ex)
            Finally
                ' Runs on every path, including the early exit when no rows match, so the progress
                ' bar is always hidden again.
                If PB IsNot Nothing Then PB.Visible = False
            End Try
        End Function

        ''' <summary>
        ''' Imports one or more user-chosen files through ImportarArchivoSAP and shows a summary
        ''' with the total number of orders imported.
        ''' </summary>
        Public Shared Function ImportarSAP() As Boolean
            Try
                Dim LV As New SW.FListaMensajes
                Dim NPed As Integer = 0
                Dim dialogo As New OpenFileDialog With {.Title = "Archivos a importar", .FileName = "*.*", .Filter = "*.*|*.*", .Multiselect = True}
                If dialogo.ShowDialog() = DialogResult.OK Then
                    'Lectura del archivo
                    For Each Archivo As String In dialogo.FileNames
                        Dim NReg As Integer
                        If ImportarArchivoSAP(Archivo, LV, NReg) Then
                            LV.NuevaLinea("Archivo importado: " & Archivo)
                            NPed += NReg
                            ' An imported file is renamed with the user and a yyyyMMddHHmmss
                            ' stamp, so it no longer has its original name. Files that fail keep
                            ' their name and can be imported again.
                            IO.File.Move(Archivo, Archivo & "-" & ST.Usuario & "-" & Format(Now, "yyyyMMddHHmmss"))
                        Else
                            LV.NuevaLinea("Error importando: " & Archivo)
                        End If
                    Next
                End If
                ' The summary is shown even when the dialog is cancelled, in which case it reports
                ' 0 orders.
                LV.NuevaLinea("")
                LV.NuevaLinea(NPed & " pedidos importados")
                LV.ShowDialog()

                Return True

            Catch ex As Exception
                MostrarError(ex)
            End Try
        End Function


    End Class

End Class

End Namespace
